' Defines the XML shapes for a request document: ErnstRequest is the root element and [Property]
' is its nested property description. Both go through System.Xml.Serialization.XmlSerializer via
' their public read/write properties, each of which only passes a value to or from a private
' backing field. The serializer turns each public property into a child element with the same
' name. It skips references that are Nothing, and it checks a Specified flag before writing the
' value-typed closing date. Callers build the object graph, set any flag they need, then
' serialize. Deserializing fills the same fields and flags.
Imports System.Xml.Serialization

Namespace CC.Models

<System.Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Partial Public Class ErnstRequest
    
    ''' <summary>
    ''' Starts at 1, so a new request carries version 1 without the caller setting it. Nothing here
    ''' suppresses a default, so the Version element is written even when it still holds 1.
    ''' </summary>
    Private versionField As Decimal = 1
    
    ''' <summary>
    ''' Nothing by default, and then the Options wrapper element is left out entirely. An empty
    ''' array instead writes an empty Options element.
    ''' </summary>
    Private optionsField() As OptionsOption
    
    Private transactionCodeField As String
    
    ''' <summary>
    ''' Date is a value type and cannot be Nothing. When never set it holds Date.MinValue, so only
    ''' the Specified flag shows whether a real date was given.
    ''' </summary>
    Private estimatedClosingDateField As Date
    
    Private estimatedClosingDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' This and each section object below is written only when assigned. Left as Nothing, it
    ''' produces no element, and reading a document without that element leaves it Nothing.
    ''' </summary>
    Private propertyField As [Property]
    
    Private numberOfPagesField As ErnstRequestNumberOfPages
    
    Private mortgageField As ErnstRequestMortgage
    
    Private deedField As ErnstRequestDeed
    
    Private assignmentField As ErnstRequestAssignment
    
    Private releaseField As ErnstRequestRelease
    
    Private subordinationField As ErnstRequestSubordination
    
    Private pOAField As ErnstRequestPOA
    
    Public Property Version() As Decimal
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an Options element that wraps one Option element per entry. Because IsNullable is
    ''' False, a Nothing entry produces no element rather than a nil one, so the XML can hold fewer
    ''' items than the array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=False)> _
    Public Property Options() As OptionsOption()
        Get
            Return Me.optionsField
        End Get
        Set
            Me.optionsField = value
        End Set
    End Property

    Public Property TransactionCode() As String
        Get
            Return Me.transactionCodeField
        End Get
        Set
            Me.transactionCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType date writes only the calendar day in xs:date form, so any time of day is dropped.
    ''' For example, a value at 14:30 reads back as midnight of the same day.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property EstimatedClosingDate() As Date
        Get
            Return Me.estimatedClosingDateField
        End Get
        Set
            Me.estimatedClosingDateField = value
        End Set
    End Property

    ''' <summary>
    ''' The serializer writes EstimatedClosingDate only when this is True, and sets it True when
    ''' reading finds the element. Assigning a date without also setting this to True sends no date.
    ''' XmlIgnore keeps the flag itself out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstimatedClosingDateSpecified() As Boolean
        Get
            Return Me.estimatedClosingDateFieldSpecified
        End Get
        Set
            Me.estimatedClosingDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Property is a Visual Basic keyword; the element name is still Property.
    ''' </summary>
    Public Property [Property]() As [Property]
        Get
            Return Me.propertyField
        End Get
        Set
            Me.propertyField = value
        End Set
    End Property

    Public Property NumberOfPages() As ErnstRequestNumberOfPages
        Get
            Return Me.numberOfPagesField
        End Get
        Set
            Me.numberOfPagesField = value
        End Set
    End Property

    Public Property Mortgage() As ErnstRequestMortgage
        Get
            Return Me.mortgageField
        End Get
        Set
            Me.mortgageField = value
        End Set
    End Property

    Public Property Deed() As ErnstRequestDeed
        Get
            Return Me.deedField
        End Get
        Set
            Me.deedField = value
        End Set
    End Property

    Public Property Assignment() As ErnstRequestAssignment
        Get
            Return Me.assignmentField
        End Get
        Set
            Me.assignmentField = value
        End Set
    End Property

    Public Property Release() As ErnstRequestRelease
        Get
            Return Me.releaseField
        End Get
        Set
            Me.releaseField = value
        End Set
    End Property

    Public Property Subordination() As ErnstRequestSubordination
        Get
            Return Me.subordinationField
        End Get
        Set
            Me.subordinationField = value
        End Set
    End Property

    Public Property POA() As ErnstRequestPOA
        Get
            Return Me.pOAField
        End Get
        Set
            Me.pOAField = value
        End Set
    End Property
End Class

<System.Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Partial Public Class [Property]
    
    ''' <summary>
    ''' Every field here is a String, so element text is copied as is, with no parsing, range check
    ''' or format check. A field left Nothing produces no element. The XmlRoot attribute also lets
    ''' this class be serialized on its own as a Property root.
    ''' </summary>
    Private pageField As String
    
    Private cityField As String
    
    Private countyField As String
    
    Private stateField As String
    
    Private fullAddressField As String
    
    ''' <summary>
    ''' The amounts are text, not numbers, so the caller must format them and a reader must parse
    ''' them. A value such as "250000.00" round-trips unchanged, and badly formed text also passes
    ''' through the serializer without error.
    ''' </summary>
    Private estimatedValueField As String
    
    Private mortgageAmountField As String
    
    Private originalDebtAmountField As String
    
    Private unpaidPrincipalBalanceField As String
    
    Private titleField As String
    
    Private titleAmountField As String
    
    Private ownersTitleAmountField As String
    
    Private originalTitleAmountField As String
    
    ''' <summary>
    ''' Unlike the Date-typed closing date on ErnstRequest, this date is plain text with no
    ''' Specified flag, so its format is whatever the caller puts in.
    ''' </summary>
    Private originalMortgageDateField As String
    
    Private stateQuestionsField As PropertyStateQuestions
    
    Private geocodeField As PropertyGeocode
    
    Public Property Page() As String
        Get
            Return Me.pageField
        End Get
        Set
            Me.pageField = value
        End Set
    End Property

    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property

    Public Property County() As String
        Get
            Return Me.countyField
        End Get
        Set
            Me.countyField = value
        End Set
    End Property

    Public Property State() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property

    Public Property FullAddress() As String
        Get
            Return Me.fullAddressField
        End Get
        Set
            Me.fullAddressField = value
        End Set
    End Property

    Public Property EstimatedValue() As String
        Get
            Return Me.estimatedValueField
        End Get
        Set
            Me.estimatedValueField = value
        End Set
    End Property

    Public Property MortgageAmount() As String
        Get
            Return Me.mortgageAmountField
        End Get
        Set
            Me.mortgageAmountField = value
        End Set
    End Property

    Public Property OriginalDebtAmount() As String
        Get
            Return Me.originalDebtAmountField
        End Get
        Set
            Me.originalDebtAmountField = value
        End Set
    End Property

    Public Property UnpaidPrincipalBalance() As String
        Get
            Return Me.unpaidPrincipalBalanceField
        End Get
        Set
            Me.unpaidPrincipalBalanceField = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property

    Public Property TitleAmount() As String
        Get
            Return Me.titleAmountField
        End Get
        Set
            Me.titleAmountField = value
        End Set
    End Property

    Public Property OwnersTitleAmount() As String
        Get
            Return Me.ownersTitleAmountField
        End Get
        Set
            Me.ownersTitleAmountField = value
        End Set
    End Property

    Public Property OriginalTitleAmount() As String
        Get
            Return Me.originalTitleAmountField
        End Get
        Set
            Me.originalTitleAmountField = value
        End Set
    End Property

    Public Property OriginalMortgageDate() As String
        Get
            Return Me.originalMortgageDateField
        End Get
        Set
            Me.originalMortgageDateField = value
        End Set
    End Property

    Public Property StateQuestions() As PropertyStateQuestions
        Get
            Return Me.stateQuestionsField
        End Get
        Set
            Me.stateQuestionsField = value
        End Set
    End Property

    Public Property Geocode() As PropertyGeocode
        Get
            Return Me.geocodeField
        End Get
        Set
            Me.geocodeField = value
        End Set
    End Property
End Class
End Namespace
