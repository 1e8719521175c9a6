' Describes one policy variant with its name, premium, sales tax, premium splits, itemized Fee
' charges and a quote flag. These are the same members TitlePolicy has, minus its two nested
' details, so this type does not nest further. Every value-type member here (Premium, SalesTax and
' CallForQuote) has a Specified flag, so XmlSerializer writes each only when its flag is True and
' sets the flag for each element it reads.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
    <System.Diagnostics.DebuggerStepThroughAttribute>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class TitlePolicyDetail

        Private nameField As String
        ''' <summary>
        ''' Name of the policy
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' With Premium = 1,000.00 and SalesTax = 70.00, both flags must be True for both amounts
        ''' to appear, and nothing here derives one amount from the other.
        ''' </summary>
        Private premiumField As Decimal
        Private premiumFieldSpecified As Boolean
        ''' <summary>
        ''' Total premium for the policy
        ''' </summary>
        Public Property Premium() As Decimal
            Get
                Return Me.premiumField
            End Get
            Set(value As Decimal)
                Me.premiumField = value
            End Set
        End Property
        <XmlIgnoreAttribute>
        Public Property PremiumSpecified() As Boolean
            Get
                Return Me.premiumFieldSpecified
            End Get
            Set(value As Boolean)
                Me.premiumFieldSpecified = value
            End Set
        End Property

        Private salesTaxField As Decimal
        Private salesTaxFieldSpecified As Boolean
        ''' <summary>
        ''' Total sales tax amount
        ''' </summary>
        Public Property SalesTax() As Decimal
            Get
                Return Me.salesTaxField
            End Get
            Set(value As Decimal)
                Me.salesTaxField = value
            End Set
        End Property
        <XmlIgnoreAttribute>
        Public Property SalesTaxSpecified() As Boolean
            Get
                Return Me.salesTaxFieldSpecified
            End Get
            Set(value As Boolean)
                Me.salesTaxFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a Splits wrapper of Split elements; a null array omits it, and an empty array
        ''' writes an empty Splits element.
        ''' </summary>
        Private splitsField() As SplitsSplit
        ''' <summary>
        ''' Contains splitting details of premium between stakeholders
        ''' </summary>
        <XmlArrayItem("Split", IsNullable:=False)>
        Public Property Splits() As SplitsSplit()
            Get
                Return Me.splitsField
            End Get
            Set(value As SplitsSplit())
                Me.splitsField = value
            End Set
        End Property

        ''' <summary>
        ''' Each Fee becomes a Charge element under ItemizedCharges; the Fee amounts are not summed
        ''' into Premium or SalesTax here.
        ''' </summary>
        Private itemizedChargesField() As Fee
        ''' <summary>
        ''' Contains itemized charges
        ''' </summary>
        <XmlArrayItem("Charge", IsNullable:=False)>
        Public Property ItemizedCharges() As Fee()
            Get
                Return Me.itemizedChargesField
            End Get
            Set(value As Fee())
                Me.itemizedChargesField = value
            End Set
        End Property


        ''' <summary>
        ''' Unlike TitlePolicy.CallForQuote, this one is optional: left False with
        ''' CallForQuoteSpecified False, no element is written at all.
        ''' </summary>
        Private callForQuoteField As Boolean
        Private callForQuoteFieldSpecified As Boolean
        Public Property CallForQuote() As Boolean
            Get
                Return Me.callForQuoteField
            End Get
            Set(value As Boolean)
                Me.callForQuoteField = value
            End Set
        End Property
        <XmlIgnoreAttribute>
        Public Property CallForQuoteSpecified() As Boolean
            Get
                Return Me.callForQuoteFieldSpecified
            End Get
            Set(value As Boolean)
                Me.callForQuoteFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
