' Models the deed calculation section of a response for XmlSerializer as a flat set of text
' fields. These cover fees, a total tax, tax broken down by state, county and city, buyer and
' seller splits at each level, rounded amounts, a note and an optional Error element. Each
' property maps to the child element with its own name and is a plain field-backed getter and
' setter, so no value is parsed, rounded or checked here. A Nothing value means the XML did not
' contain that element.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CalculationDeed

    ''' <summary>
    ''' Fee amounts are raw text; a fee element missing from the XML leaves its field Nothing, which
    ''' differs from a present zero amount such as "0.00".
    ''' </summary>
    Private indexFeeField As String
    Private feeField As String
    Private formFeeField As String
    Private taxField As String
    Private conservationFundField As String
    Private certnaFeeField As String
    Private notorialArchiveField As String
    ''' <summary>
    ''' The rounded amount is stored beside the other figures rather than computed from them, so it
    ''' reflects whatever rounding was applied before the XML was produced.
    ''' </summary>
    Private roundedDeedField As String
    ''' <summary>
    ''' State-level tax; StateMansionTax and StateNonMansionTax below are separate elements, and
    ''' nothing here requires them to add up to this value.
    ''' </summary>
    Private stateTaxField As String
    ''' <summary>
    ''' Deed recordation tax has its own buyer and seller split fields further down, separate from
    ''' the state, county and city splits.
    ''' </summary>
    Private deedRecordationTaxField As String
    Private stateMansionTaxField As String
    Private stateNonMansionTaxField As String
    ''' <summary>
    ''' Per-level splits pair up as buyer and seller for state, deed recordation tax, county and
    ''' city. Each pair is independent text, so a split can be present for one level and Nothing for
    ''' another.
    ''' </summary>
    Private buyerSplitStateField As String
    Private sellerSplitStateField As String
    Private buyerSplitDeedRecordationTaxField As String
    Private sellerSplitDeedRecordationTaxField As String
    Private countyTaxField As String
    Private buyerSplitCountyField As String
    Private sellerSplitCountyField As String
    Private cityTaxField As String
    Private buyerSplitCityField As String
    Private sellerSplitCityField As String
    ''' <summary>
    ''' Overall splits with their rates. Amount and rate are separate strings and no code here
    ''' derives one from the other, so updating one leaves the other as it was.
    ''' </summary>
    Private buyerSplitField As String
    Private buyerSplitRateField As String
    Private sellerSplitField As String
    Private sellerSplitRateField As String
    ''' <summary>
    ''' Free-text note about the buyer and seller split, kept as received.
    ''' </summary>
    Private buyerSellerNoteField As String
    ''' <summary>
    ''' Rounded amounts per level, kept apart from RoundedDeed; the class does not keep them in step
    ''' with StateTax, CountyTax or CityTax.
    ''' </summary>
    Private roundedDeedStateField As String
    Private roundedDeedCountyField As String
    Private roundedDeedCityField As String
    Private amendmentModificationFeeField As String

    ''' <summary>
    ''' Error element of the response. It stays Nothing when the XML has no Error child, so a
    ''' Nothing check tells whether an error was reported with the figures.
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

    ''' <remarks/>
    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property FormFee() As String
        Get
            Return Me.formFeeField
        End Get
        Set(value As String)
            Me.formFeeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property Tax() As String
        Get
            Return Me.taxField
        End Get
        Set(value As String)
            Me.taxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property ConservationFund() As String
        Get
            Return Me.conservationFundField
        End Get
        Set(value As String)
            Me.conservationFundField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property CertnaFee() As String
        Get
            ' CertnaFee matches its element by this exact spelling; renaming the property would
            ' stop it from reading that element.
            Return Me.certnaFeeField
        End Get
        Set(value As String)
            Me.certnaFeeField = value
        End Set
    End Property

    ''' <remarks/>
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

    ''' <remarks/>
    Public Property RoundedDeed() As String
        Get
            Return Me.roundedDeedField
        End Get
        Set(value As String)
            Me.roundedDeedField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property StateTax() As String
        Get
            Return Me.stateTaxField
        End Get
        Set(value As String)
            Me.stateTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property DeedRecordationTax() As String
        Get
            Return Me.deedRecordationTaxField
        End Get
        Set(value As String)
            Me.deedRecordationTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property StateMansionTax() As String
        Get
            Return Me.stateMansionTaxField
        End Get
        Set(value As String)
            Me.stateMansionTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property StateNonMansionTax() As String
        Get
            Return Me.stateNonMansionTaxField
        End Get
        Set(value As String)
            Me.stateNonMansionTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property BuyerSplitState() As String
        Get
            Return Me.buyerSplitStateField
        End Get
        Set(value As String)
            Me.buyerSplitStateField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property SellerSplitState() As String
        Get
            Return Me.sellerSplitStateField
        End Get
        Set(value As String)
            Me.sellerSplitStateField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property BuyerSplitDeedRecordationTax() As String
        Get
            Return Me.buyerSplitDeedRecordationTaxField
        End Get
        Set(value As String)
            Me.buyerSplitDeedRecordationTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property SellerSplitDeedRecordationTax() As String
        Get
            Return Me.sellerSplitDeedRecordationTaxField
        End Get
        Set(value As String)
            Me.sellerSplitDeedRecordationTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property CountyTax() As String
        Get
            Return Me.countyTaxField
        End Get
        Set(value As String)
            Me.countyTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property BuyerSplitCounty() As String
        Get
            Return Me.buyerSplitCountyField
        End Get
        Set(value As String)
            Me.buyerSplitCountyField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property SellerSplitCounty() As String
        Get
            Return Me.sellerSplitCountyField
        End Get
        Set(value As String)
            Me.sellerSplitCountyField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property CityTax() As String
        Get
            Return Me.cityTaxField
        End Get
        Set(value As String)
            Me.cityTaxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property BuyerSplitCity() As String
        Get
            Return Me.buyerSplitCityField
        End Get
        Set(value As String)
            Me.buyerSplitCityField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property SellerSplitCity() As String
        Get
            Return Me.sellerSplitCityField
        End Get
        Set(value As String)
            Me.sellerSplitCityField = value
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
    Public Property BuyerSplitRate() As String
        Get
            ' A rate such as "50" or "0.5" is stored exactly as given; the class cannot tell which
            ' scale is meant.
            Return Me.buyerSplitRateField
        End Get
        Set(value As String)
            Me.buyerSplitRateField = value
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
    Public Property SellerSplitRate() As String
        Get
            Return Me.sellerSplitRateField
        End Get
        Set(value As String)
            Me.sellerSplitRateField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property BuyerSellerNote() As String
        Get
            Return Me.buyerSellerNoteField
        End Get
        Set(value As String)
            Me.buyerSellerNoteField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property RoundedDeedState() As String
        Get
            Return Me.roundedDeedStateField
        End Get
        Set(value As String)
            Me.roundedDeedStateField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property RoundedDeedCounty() As String
        Get
            Return Me.roundedDeedCountyField
        End Get
        Set(value As String)
            Me.roundedDeedCountyField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property RoundedDeedCity() As String
        Get
            Return Me.roundedDeedCityField
        End Get
        Set(value As String)
            Me.roundedDeedCityField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property AmendmentModificationFee() As String
        Get
            Return Me.amendmentModificationFeeField
        End Get
        Set(value As String)
            Me.amendmentModificationFeeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property [Error]() As [Error]
        Get
            ' Error is bracketed because it is a Visual Basic keyword; the brackets only escape
            ' the name, so the property and its element are still called Error.
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property

End Class

End Namespace
