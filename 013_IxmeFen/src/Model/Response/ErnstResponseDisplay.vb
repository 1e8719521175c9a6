' Groups a Calculation, a RecordingWorksheet, a list of document links and an Error into one
' response object, each held by a plain property with no logic. XmlSerializer fills it from nested
' elements. Like Calculation's HUD and Assumptions, the link list can mix Link items with Error
' items.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Model.Response



''' <summary>
''' With no XmlRoot attribute, unlike Calculation, the element name as a document root comes from
''' the class name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class ErnstResponseDisplay
    Inherits Object
    
    Private calculationField As Calculation
    
    Private recordingWorksheetField As RecordingWorksheet
    
    Private documentLinksField As Object()
    
    Private errorField As [Error]
    
    Public Property Calculation() As Calculation
        Get
            Return Me.calculationField
        End Get
        Set
            Me.calculationField = value
        End Set
    End Property
    
    Public Property RecordingWorksheet() As RecordingWorksheet
        Get
            Return Me.recordingWorksheetField
        End Get
        Set
            Me.recordingWorksheetField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Link elements become DocumentLinksLink and Error elements become Error objects, in document
    ''' order in one Object() array; check each item's type before casting.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Link", GetType(DocumentLinksLink), IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayItemAttribute(GetType([Error]), IsNullable:=false)>  _
    Public Property DocumentLinks() As Object()
        Get
            Return Me.documentLinksField
        End Get
        Set
            Me.documentLinksField = value
        End Set
    End Property
    
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
End Class


End Namespace
