' Describes one fee for XML serialization: its identifying codes and names, money amounts, flags
' and an optional split of its revenue. Each value-type member (Amount, SalesTax, CallForQuote and
' PrepaidFinanceCharge) has a Specified flag that XmlSerializer checks when writing and sets when
' reading. The flag is needed because a Decimal or Boolean cannot be Nothing, so zero or False
' would otherwise look the same as absent. Callers must set the flag along with the value, or the
' element is dropped.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class Fee

        Private codeField As String
        ''' <summary>
        ''' Fee Code
        ''' </summary>
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set(value As String)
                Me.codeField = value
            End Set
        End Property

        Private nameField As String
        ''' <summary>
        ''' The name of the fee
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property


        Private mismoFeeTypeField As String
        ''' <summary>
        ''' Mismo FeeType uniqueID
        ''' </summary>
        Public Property MismoFeeType() As String
            Get
                Return Me.mismoFeeTypeField
            End Get
            Set(value As String)
                Me.mismoFeeTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' A string, so leading zeros or letters in a line number survive a round trip unchanged.
        ''' </summary>
        Private hUDLineNumberField As String
        ''' <summary>
        ''' HUDLineNumber uniqieID
        ''' </summary>
        Public Property HUDLineNumber() As String
            Get
                Return Me.hUDLineNumberField
            End Get
            Set(value As String)
                Me.hUDLineNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to 0 on a new instance. On its own it cannot show whether the XML carried an
        ''' Amount element; amountFieldSpecified records that.
        ''' </summary>
        Private amountField As Decimal
        Private amountFieldSpecified As Boolean
        ''' <summary>
        ''' The amount of the fee
        ''' </summary>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set(value As Decimal)
                Me.amountField = value
            End Set
        End Property
        ''' <summary>
        ''' Excluded from the XML itself but read by XmlSerializer through the naming convention.
        ''' With Amount = 25.00 and AmountSpecified False, no Amount element is written; after
        ''' reading a document that contains Amount, this flag becomes True.
        ''' </summary>
        <XmlIgnoreAttribute()>
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.amountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same pairing as Amount: SalesTax = 0 with SalesTaxSpecified True writes an explicit
        ''' zero, while SalesTaxSpecified False leaves the element out.
        ''' </summary>
        Private salesTaxField As Decimal
        Private salesTaxFieldSpecified As Boolean
        ''' <summary>
        ''' The Sales/Use Tax amount of the fee
        ''' </summary>
        Public Property SalesTax() As Decimal
            Get
                Return Me.salesTaxField
            End Get
            Set(value As Decimal)
                Me.salesTaxField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property SalesTaxSpecified() As Boolean
            Get
                Return Me.salesTaxFieldSpecified
            End Get
            Set(value As Boolean)
                Me.salesTaxFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a Splits wrapper holding one Split element per entry. A null array omits
        ''' the wrapper, an empty array writes an empty one, and IsNullable False skips null entries
        ''' instead of writing them as nil.
        ''' </summary>
        Private splitsField() As SplitsSplit
        ''' <summary>
        ''' Contains splitting details of fee revenue between stakeholders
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
        ''' False by default and written only when CallForQuoteSpecified is True, so a fee that must
        ''' be quoted needs both set.
        ''' </summary>
        Private callForQuoteField As Boolean
        Private callForQuoteFieldSpecified As Boolean
        ''' <summary>
        ''' Fee amount must be quoted
        ''' </summary>
        Public Property CallForQuote() As Boolean
            Get
                Return Me.callForQuoteField
            End Get
            Set(value As Boolean)
                Me.callForQuoteField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property CallForQuoteSpecified() As Boolean
            Get
                Return Me.callForQuoteFieldSpecified
            End Get
            Set(value As Boolean)
                Me.callForQuoteFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same Specified rule as CallForQuote; a reader that finds no
        ''' PrepaidFinanceCharge element leaves both fields False.
        ''' </summary>
        Private prepaidFinanceChargeField As Boolean
        Private prepaidFinanceChargeFieldSpecified As Boolean
        ''' <summary>
        ''' Is prepaid finance charge
        ''' </summary>
        Public Property PrepaidFinanceCharge() As Boolean
            Get
                Return Me.prepaidFinanceChargeField
            End Get
            Set(value As Boolean)
                Me.prepaidFinanceChargeField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property PrepaidFinanceChargeSpecified() As Boolean
            Get
                Return Me.prepaidFinanceChargeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.prepaidFinanceChargeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Held as a String but typed as xsd:integer in the XML, so integer text such as 75 is
        ''' carried without conversion to a .NET number.
        ''' </summary>
        Private lenderPercentPaidField As String
        ''' <summary>
        ''' Max is 100
        ''' </summary>
        <XmlElement(DataType:="integer")>
        Public Property LenderPercentPaid() As String
            Get
                Return Me.lenderPercentPaidField
            End Get
            Set(value As String)
                Me.lenderPercentPaidField = value
            End Set
        End Property
    End Class
End Namespace
