' Models a root element for XmlSerializer as an ordered list of items, each a HUD line of one of
' three classes or an Error. Many element names share one class, so the parallel ItemsElementName
' array records which name each item came from, and the serializer reads it again to choose the
' name when writing. Callers walk Items and ItemsElementName together by index and cast each item
' according to its element name.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class HUDRESPA2010

    ''' <summary>
    ''' Items are in document order. An item's runtime type alone cannot say whether a BasicHUDLine
    ''' came from HUDLine1101 or HUDLine1203, which is why the name array exists.
    ''' </summary>
    Private itemsField() As Object

    ''' <summary>
    ''' Must have the same length as Items, with entry i naming Items(i). Writing fails if a chosen
    ''' name does not match its item's type.
    ''' </summary>
    Private itemsElementNameField() As IxmeFen.Model.Response.ItemsChoiceType

    ''' <summary>
    ''' Maps element names to classes: 1202, 1204 and 1205 use ExtendedHUDLine, 1206 has its own
    ''' class, Error uses the Error class, and the rest use BasicHUDLine. An element not listed here
    ''' is not read into Items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ComparisonOfGFEandHUD1Charges_1201", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("ComparisonOfGFEandHUD1Charges_1203", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("Error", GetType([Error])), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1101", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1103", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1104", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1105", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1106", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1201", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1202", GetType(ExtendedHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1203", GetType(BasicHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1204", GetType(ExtendedHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1205", GetType(ExtendedHUDLine)), _
     System.Xml.Serialization.XmlElementAttribute("HUDLine1206", GetType(HUDRESPA2010HUDLine1206)), _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")> _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(value As Object())
            Me.itemsField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this array out of the XML; it is filled from element names on reading and
    ''' consulted to pick names when writing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), _
     System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ItemsElementName() As ItemsChoiceType()
        Get
            Return Me.itemsElementNameField
        End Get
        Set(value As ItemsChoiceType())
            Me.itemsElementNameField = value
        End Set
    End Property

End Class

End Namespace
