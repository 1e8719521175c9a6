' Models the tax section of a response for XmlSerializer. It holds one record of tax totals split
' among buyer, seller and lender, plus an array of per-entity records with the same amount and
' split fields. The serializer creates these objects and assigns each public property from the
' child element of the same name, and it writes them back the same way, so renaming a property
' changes which XML element it matches. Every property is a plain field-backed getter and setter
' with no checks, so amounts stay as the text received and any arithmetic needs an explicit parse
' first.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CFPB2015CFPBTax

    ''' <summary>
    ''' Typed as a separate class rather than as text; it stays Nothing when the element is absent
    ''' from the XML.
    ''' </summary>
    Private taxTypeField As CFPB2015CFPBTaxTaxType
    ''' <summary>
    ''' Totals are kept as strings, so "1,250.00" and "1250" are both stored unchanged. Nothing here
    ''' checks that the three splits add up to the total, or that the totals match the amounts in
    ''' TaxingEntities.
    ''' </summary>
    Private totalTaxAmountField As String
    Private totalBuyerSplitField As String
    Private totalSellerSplitField As String
    Private totalLenderSplitField As String
    ''' <summary>
    ''' Serialized as a TaxingEntities wrapper that holds one TaxingEntity element per array item.
    ''' Because IsNullable is False, a Nothing entry is skipped rather than written as a nil
    ''' element. A missing wrapper leaves the array Nothing, so callers check it before looping.
    ''' </summary>
    Private taxingEntitiesField() As CFPB2015CFPBTaxTaxingEntity
    ''' <remarks/>
    Public Property TaxType() As CFPB2015CFPBTaxTaxType
        Get
            Return Me.taxTypeField
        End Get
        Set(value As CFPB2015CFPBTaxTaxType)
            Me.taxTypeField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TotalTaxAmount() As String
        Get
            Return Me.totalTaxAmountField
        End Get
        Set(value As String)
            Me.totalTaxAmountField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TotalBuyerSplit() As String
        Get
            Return Me.totalBuyerSplitField
        End Get
        Set(value As String)
            Me.totalBuyerSplitField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TotalSellerSplit() As String
        Get
            Return Me.totalSellerSplitField
        End Get
        Set(value As String)
            Me.totalSellerSplitField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TotalLenderSplit() As String
        Get
            Return Me.totalLenderSplitField
        End Get
        Set(value As String)
            Me.totalLenderSplitField = value
        End Set
    End Property
    ''' <remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("TaxingEntity", IsNullable:=False)> _
    Public Property TaxingEntities() As CFPB2015CFPBTaxTaxingEntity()
        Get
            ' Returns the stored array itself, not a copy, so changes a caller makes to its items
            ' show in later reads and in serialized output.
            Return Me.taxingEntitiesField
        End Get
        Set(value As CFPB2015CFPBTaxTaxingEntity())
            Me.taxingEntitiesField = value
        End Set
    End Property

End Class
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CFPB2015CFPBTaxTaxingEntity

    ''' <summary>
    ''' One taxing entity's share of the tax: its jurisdiction, name, amount and buyer, seller and
    ''' lender splits, all but the jurisdiction held as raw text.
    ''' </summary>
    Private taxingEntityJurisdictionField As CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction
    Private taxingEntityNameField As String
    Private taxAmountField As String
    Private buyerSplitField As String
    Private sellerSplitField As String
    Private lenderSplitField As String

    ''' <remarks/>
    Public Property TaxingEntityJurisdiction() As CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction
        Get
            Return Me.taxingEntityJurisdictionField
        End Get
        Set(value As CFPB2015CFPBTaxTaxingEntityTaxingEntityJurisdiction)
            Me.taxingEntityJurisdictionField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TaxingEntityName() As String
        Get
            Return Me.taxingEntityNameField
        End Get
        Set(value As String)
            Me.taxingEntityNameField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property TaxAmount() As String
        Get
            ' TaxAmount is per entity; this class has no reference back to the parent record, so
            ' nothing relates it to TotalTaxAmount.
            Return Me.taxAmountField
        End Get
        Set(value As String)
            Me.taxAmountField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property BuyerSplit() As String
        Get
            Return Me.buyerSplitField
        End Get
        Set(value As String)
            Me.buyerSplitField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property SellerSplit() As String
        Get
            Return Me.sellerSplitField
        End Get
        Set(value As String)
            Me.sellerSplitField = value
        End Set
    End Property
    ''' <remarks/>
    Public Property LenderSplit() As String
        Get
            Return Me.lenderSplitField
        End Get
        Set(value As String)
            Me.lenderSplitField = value
        End Set
    End Property

End Class

End Namespace
