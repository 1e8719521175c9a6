' Holds one fee line of a response as plain strings, so XmlSerializer can read it from XML or
' write it back. Each public property wraps a private field with no checks, and since no element
' attributes are set, each property maps to an element of the same name. The type is anonymous in
' the schema, so it has no named XML type of its own and appears only inline inside its parent.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class HUDRESPA2010HUDLine1206

    ''' <summary>
    ''' Fields start as Nothing, and any field whose element is missing from the input keeps that
    ''' value.
    ''' </summary>
    Private lineDescriptionField As String
    Private notorialArchiveField As String
    Private residentialMortgageFeeField As String
    ''' <summary>
    ''' Amounts keep the text as read, unparsed, so "1,250.00" passes through unchanged and a
    ''' non-numeric value is accepted without error.
    ''' </summary>
    Private deedAmountField As String
    Private mortgageAmountField As String
    Private intangibleTaxField As String
    ''' <summary>
    ''' The three splits sit side by side. Nothing here makes them add up to DeedAmount,
    ''' MortgageAmount or IntangibleTax, and any split whose element is absent stays Nothing.
    ''' </summary>
    Private buyerSplitField As String
    Private sellerSplitField As String
    Private lenderSplitField As String

    ''' <summary>
    ''' The property name, not the field name, becomes the XML element name.
    ''' </summary>
    Public Property LineDescription() As String
        Get
            Return Me.lineDescriptionField
        End Get
        Set(value As String)
            Me.lineDescriptionField = value
        End Set
    End Property
    Public Property NotorialArchive() As String
        Get
            Return Me.notorialArchiveField
        End Get
        Set(value As String)
            Me.notorialArchiveField = value
        End Set
    End Property
    Public Property ResidentialMortgageFee() As String
        Get
            Return Me.residentialMortgageFeeField
        End Get
        Set(value As String)
            Me.residentialMortgageFeeField = value
        End Set
    End Property
    Public Property DeedAmount() As String
        Get
            Return Me.deedAmountField
        End Get
        Set(value As String)
            Me.deedAmountField = value
        End Set
    End Property
    Public Property MortgageAmount() As String
        Get
            Return Me.mortgageAmountField
        End Get
        Set(value As String)
            Me.mortgageAmountField = value
        End Set
    End Property
    ''' <summary>
    ''' Because every amount is text, any arithmetic must first parse it and handle Nothing or empty
    ''' values.
    ''' </summary>
    Public Property IntangibleTax() As String
        Get
            Return Me.intangibleTaxField
        End Get
        Set(value As String)
            Me.intangibleTaxField = value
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

    Public Property SellerSplit() As String
        Get
            Return Me.sellerSplitField
        End Get
        Set(value As String)
            Me.sellerSplitField = value
        End Set
    End Property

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
