' Models the mortgage calculation section of a response for XmlSerializer, in the same style as
' the deed calculation. It holds fees and taxes, state, county and city tax, a rounded amount,
' buyer and lender splits, a recordation tax and an optional Error element. Every property is a
' field-backed getter and setter matched to the child element of the same name, so all amounts
' pass through as unparsed text.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CalculationMortgage

    ''' <summary>
    ''' Fee fields are raw text; a missing element leaves its field Nothing rather than an empty or
    ''' zero value.
    ''' </summary>
    Private indexFeeField As String
    Private feeField As String
    Private taxField As String
    Private conservationFundField As String
    Private notorialArchiveField As String
    Private residentialMortgageFeeField As String
    Private certnaFeeField As String
    ''' <summary>
    ''' Intangible tax is held separately from Tax and from the state, county and city figures; the
    ''' class does not relate them.
    ''' </summary>
    Private intangibleTaxField As String
    ''' <summary>
    ''' Rounded total stored as received; nothing here rounds or recomputes it.
    ''' </summary>
    Private roundedMortgageField As String
    Private stateTaxField As String
    Private countyTaxField As String
    Private cityTaxField As String
    Private amendmentModificationFeeField As String
    ''' <summary>
    ''' Splits here are buyer and lender, not buyer and seller as in the deed calculation. There is
    ''' no seller split field, so a SellerSplit element in the XML is not read into this class.
    ''' </summary>
    Private buyerSplitField As String
    Private lenderSplitField As String
    ''' <summary>
    ''' The mortgage recordation tax has no split fields of its own, unlike the deed recordation
    ''' tax.
    ''' </summary>
    Private mortgageRecordationTaxField As String

    ''' <summary>
    ''' Set only when the XML holds an Error child; Nothing otherwise.
    ''' </summary>
    Private errorField As [Error]


    ''' <remarks/>
    Public Property IndexFee() As String
        Get
            Return Me.indexFeeField
        End Get
        Set(value As String)
            Me.indexFeeField = value
        End Set
    End Property

    ''' <summary>
    ''' Fee and the properties after it map to elements of their own names, exactly like IndexFee
    ''' above.
    ''' </summary>
    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    Public Property Tax() As String
        Get
            Return Me.taxField
        End Get
        Set(value As String)
            Me.taxField = value
        End Set
    End Property

    Public Property ConservationFund() As String
        Get
            Return Me.conservationFundField
        End Get
        Set(value As String)
            Me.conservationFundField = value
        End Set
    End Property

    Public Property NotorialArchive() As String
        Get
            ' NotorialArchive keeps its element's spelling; renaming the property would break the
            ' match with that element.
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

    Public Property CertnaFee() As String
        Get
            Return Me.certnaFeeField
        End Get
        Set(value As String)
            Me.certnaFeeField = value
        End Set
    End Property

    Public Property IntangibleTax() As String
        Get
            Return Me.intangibleTaxField
        End Get
        Set(value As String)
            Me.intangibleTaxField = value
        End Set
    End Property

    Public Property RoundedMortgage() As String
        Get
            Return Me.roundedMortgageField
        End Get
        Set(value As String)
            Me.roundedMortgageField = value
        End Set
    End Property

    Public Property StateTax() As String
        Get
            Return Me.stateTaxField
        End Get
        Set(value As String)
            Me.stateTaxField = value
        End Set
    End Property

    Public Property CountyTax() As String
        Get
            Return Me.countyTaxField
        End Get
        Set(value As String)
            Me.countyTaxField = value
        End Set
    End Property

    Public Property CityTax() As String
        Get
            Return Me.cityTaxField
        End Get
        Set(value As String)
            Me.cityTaxField = value
        End Set
    End Property

    Public Property AmendmentModificationFee() As String
        Get
            Return Me.amendmentModificationFeeField
        End Get
        Set(value As String)
            Me.amendmentModificationFeeField = value
        End Set
    End Property

    Public Property BuyerSplit() As String
        Get
            Return Me.buyerSplitField
        End Get
        Set(value As String)
            Me.buyerSplitField = value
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

    Public Property MortgageRecordationTax() As String
        Get
            Return Me.mortgageRecordationTaxField
        End Get
        Set(value As String)
            Me.mortgageRecordationTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property [Error]() As [Error]
        Get
            ' Bracketed because Error is a Visual Basic keyword; it still maps to an element named
            ' Error.
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property

End Class

End Namespace
