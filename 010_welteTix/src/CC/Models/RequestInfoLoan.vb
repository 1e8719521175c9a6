' Holds the loan section of a request as a data shape that XmlSerializer writes to and reads from
' XML. Each public property only reads or writes its own private field, with no checks. On write,
' the serializer emits each value property and consults its XmlIgnore-marked Specified twin to
' decide whether to include it. On read, it fills the values and sets those twins. With no
' constructor, a new instance has every flag False and every count Nothing, so it serializes with
' no child elements. Callers set a value and its flag together, and check the flag before trusting
' a value read back.
Namespace CC.Models

<System.Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestInfoLoan
    
    ''' <summary>
    ''' Every Boolean, enum and Date member below is paired with a Specified flag, because value
    ''' types cannot be Nothing. Each indicator therefore has three outcomes. With the flag False
    ''' the element is omitted. With the flag True, the value writes true or false. Setting only the
    ''' value property never changes the XML.
    ''' </summary>
    Private applicationDateField As Date
    
    ''' <summary>
    ''' Starts False, so ApplicationDate is left out of a new instance's XML even though
    ''' applicationDateField already holds Date's default.
    ''' </summary>
    Private applicationDateFieldSpecified As Boolean
    
    Private firstTimeHomeBuyerField As Boolean
    
    Private firstTimeHomeBuyerFieldSpecified As Boolean
    
    Private texas50a6ApplicabilityIndicatorField As Boolean
    
    Private texas50a6ApplicabilityIndicatorFieldSpecified As Boolean
    
    Private hELOCField As Boolean
    
    Private hELOCFieldSpecified As Boolean
    
    Private loanPurposeField As RequestInfoLoanLoanPurpose
    
    Private loanPurposeFieldSpecified As Boolean
    
    Private rateTypeField As RequestInfoLoanRateType
    
    Private rateTypeFieldSpecified As Boolean
    
    Private mortgageTypeField As RequestInfoLoanMortgageType
    
    Private mortgageTypeFieldSpecified As Boolean
    
    Private refinanceSameLenderField As Boolean
    
    Private refinanceSameLenderFieldSpecified As Boolean
    
    Private loanPayoffIndicatorField As Boolean
    
    Private loanPayoffIndicatorFieldSpecified As Boolean
    
    ''' <summary>
    ''' Starts as Nothing, which keeps LoanPayoffCount out of the XML until a caller assigns text.
    ''' </summary>
    Private loanPayoffCountField As String
    
    Private numberOfSubordinationsField As String
    
    Private subordination1SameLenderField As Boolean
    
    Private subordination1SameLenderFieldSpecified As Boolean
    
    Private cEMAIndicatorField As Boolean
    
    Private cEMAIndicatorFieldSpecified As Boolean
    
    Private registeredLandIndicatorField As Boolean
    
    Private registeredLandIndicatorFieldSpecified As Boolean
    
    Private borrowerCountField As String
    
    Private borrower1NonBorrowingSpouseField As Boolean
    
    Private borrower1NonBorrowingSpouseFieldSpecified As Boolean
    
    Private borrower2NonBorrowingSpouseField As Boolean
    
    Private borrower2NonBorrowingSpouseFieldSpecified As Boolean
    
    Private trustIndicatorField As Boolean
    
    Private trustIndicatorFieldSpecified As Boolean
    
    Private projectQuestionnaireIndicatorField As Boolean
    
    Private projectQuestionnaireIndicatorFieldSpecified As Boolean
    
    Private vestingChangeIndicatorField As Boolean
    
    Private vestingChangeIndicatorFieldSpecified As Boolean
    
    Private trustCountField As String
    
    Private balloonIndicatorField As Boolean
    
    Private balloonIndicatorFieldSpecified As Boolean
    
    Private constructionLoanIndicatorField As Boolean
    
    Private constructionLoanIndicatorFieldSpecified As Boolean
    
    ''' <summary>
    ''' Stays at the enum's zero member after a read in which LienPriorityType was absent; only
    ''' lienPriorityTypeFieldSpecified tells that case apart.
    ''' </summary>
    Private lienPriorityTypeField As RequestInfoLoanLienPriorityType
    
    Private lienPriorityTypeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Only the calendar date is written; any time of day on the value is discarded.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property ApplicationDate() As Date
        Get
            ' Returns the stored value as is, including any time of day. The time is dropped only
            ' when the serializer writes it, so a value that goes through XML and back comes back
            ' at midnight.
            Return Me.applicationDateField
        End Get
        Set
            ' Assigning does not set ApplicationDateSpecified, and without that flag the new date
            ' is not written.
            Me.applicationDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Reading XML sets this True when ApplicationDate is present. After deserialization, a False
    ''' flag tells an absent date apart from one that merely equals the default.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ApplicationDateSpecified() As Boolean
        Get
            ' The serializer reads this getter while writing to decide whether ApplicationDate is
            ' emitted.
            Return Me.applicationDateFieldSpecified
        End Get
        Set
            ' Clearing the flag leaves the stored date in place, so setting the flag True again
            ' later writes that earlier date.
            Me.applicationDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting FirstTimeHomeBuyer to True without also setting FirstTimeHomeBuyerSpecified to True
    ''' sends nothing, so set both.
    ''' </summary>
    Public Property FirstTimeHomeBuyer() As Boolean
        Get
            Return Me.firstTimeHomeBuyerField
        End Get
        Set
            ' After a read in which the element was absent, this stays False, the same as an
            ' element that said false. FirstTimeHomeBuyerSpecified must be checked to tell them
            ' apart.
            Me.firstTimeHomeBuyerField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML, while XmlSerializer still links it to
    ''' FirstTimeHomeBuyer through the name ending in Specified.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FirstTimeHomeBuyerSpecified() As Boolean
        Get
            Return Me.firstTimeHomeBuyerFieldSpecified
        End Get
        Set
            Me.firstTimeHomeBuyerFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Texas50a6ApplicabilityIndicator is stored as given. Nothing here ties it to any other
    ''' member, so it can be sent with any LoanPurpose.
    ''' </summary>
    Public Property Texas50a6ApplicabilityIndicator() As Boolean
        Get
            Return Me.texas50a6ApplicabilityIndicatorField
        End Get
        Set
            Me.texas50a6ApplicabilityIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Texas50a6ApplicabilityIndicatorSpecified() As Boolean
        Get
            Return Me.texas50a6ApplicabilityIndicatorFieldSpecified
        End Get
        Set
            Me.texas50a6ApplicabilityIndicatorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The property is HELOC but the backing field is hELOCField. The element name comes from the
    ''' property, so renaming the field changes no XML.
    ''' </summary>
    Public Property HELOC() As Boolean
        Get
            Return Me.hELOCField
        End Get
        Set
            Me.hELOCField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property HELOCSpecified() As Boolean
        Get
            Return Me.hELOCFieldSpecified
        End Get
        Set
            Me.hELOCFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' An enum that was never assigned holds its first member. Because of LoanPurposeSpecified,
    ''' that default is never sent by accident. The text written is the enum member's serialized
    ''' name, not its numeric value.
    ''' </summary>
    Public Property LoanPurpose() As RequestInfoLoanLoanPurpose
        Get
            ' Returns the zero member after a read in which LoanPurpose was absent, so check
            ' LoanPurposeSpecified first.
            Return Me.loanPurposeField
        End Get
        Set
            ' Any integer can be cast into the enum. A value that matches no member makes
            ' XmlSerializer throw when it tries to write it.
            Me.loanPurposeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanPurposeSpecified() As Boolean
        Get
            Return Me.loanPurposeFieldSpecified
        End Get
        Set
            Me.loanPurposeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' RateType follows the LoanPurpose pattern: it is written as the member's serialized name, and
    ''' only while RateTypeSpecified is True.
    ''' </summary>
    Public Property RateType() As RequestInfoLoanRateType
        Get
            Return Me.rateTypeField
        End Get
        Set
            Me.rateTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RateTypeSpecified() As Boolean
        Get
            Return Me.rateTypeFieldSpecified
        End Get
        Set
            Me.rateTypeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Reading text that names no RequestInfoLoanMortgageType member makes deserialization throw
    ''' rather than leaving the default.
    ''' </summary>
    Public Property MortgageType() As RequestInfoLoanMortgageType
        Get
            Return Me.mortgageTypeField
        End Get
        Set
            Me.mortgageTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MortgageTypeSpecified() As Boolean
        Get
            Return Me.mortgageTypeFieldSpecified
        End Get
        Set
            Me.mortgageTypeFieldSpecified = value
        End Set
    End Property
    
    Public Property RefinanceSameLender() As Boolean
        Get
            Return Me.refinanceSameLenderField
        End Get
        Set
            Me.refinanceSameLenderField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RefinanceSameLenderSpecified() As Boolean
        Get
            Return Me.refinanceSameLenderFieldSpecified
        End Get
        Set
            Me.refinanceSameLenderFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' LoanPayoffIndicator and LoanPayoffCount are separate. The indicator needs its flag, while
    ''' the count is written whenever it is not Nothing, so a count can go out with no indicator.
    ''' </summary>
    Public Property LoanPayoffIndicator() As Boolean
        Get
            Return Me.loanPayoffIndicatorField
        End Get
        Set
            Me.loanPayoffIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LoanPayoffIndicatorSpecified() As Boolean
        Get
            Return Me.loanPayoffIndicatorFieldSpecified
        End Get
        Set
            Me.loanPayoffIndicatorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Counts use String with DataType integer because xs:integer has no size limit. The text is
    ''' written as assigned, and nothing here checks that it is a whole number. These members have
    ''' no Specified flag; Nothing omits the element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property LoanPayoffCount() As String
        Get
            Return Me.loanPayoffCountField
        End Get
        Set
            ' For example, assigning "2" writes that text unchanged as the LoanPayoffCount
            ' element, and assigning Nothing again removes the element.
            Me.loanPayoffCountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class ties this count to Subordination1SameLender, so the caller keeps the
    ''' two consistent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property NumberOfSubordinations() As String
        Get
            Return Me.numberOfSubordinationsField
        End Get
        Set
            Me.numberOfSubordinationsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The 1 marks a single fixed slot; there is no member for any further subordination.
    ''' </summary>
    Public Property Subordination1SameLender() As Boolean
        Get
            ' Written only while Subordination1SameLenderSpecified is True, whatever
            ' NumberOfSubordinations holds.
            Return Me.subordination1SameLenderField
        End Get
        Set
            Me.subordination1SameLenderField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Subordination1SameLenderSpecified() As Boolean
        Get
            Return Me.subordination1SameLenderFieldSpecified
        End Get
        Set
            Me.subordination1SameLenderFieldSpecified = value
        End Set
    End Property
    
    Public Property CEMAIndicator() As Boolean
        Get
            ' CEMAIndicator reads back as False both when its element was absent and when it said
            ' false; only CEMAIndicatorSpecified separates the two.
            Return Me.cEMAIndicatorField
        End Get
        Set
            Me.cEMAIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CEMAIndicatorSpecified() As Boolean
        Get
            Return Me.cEMAIndicatorFieldSpecified
        End Get
        Set
            Me.cEMAIndicatorFieldSpecified = value
        End Set
    End Property
    
    Public Property RegisteredLandIndicator() As Boolean
        Get
            Return Me.registeredLandIndicatorField
        End Get
        Set
            Me.registeredLandIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegisteredLandIndicatorSpecified() As Boolean
        Get
            Return Me.registeredLandIndicatorFieldSpecified
        End Get
        Set
            Me.registeredLandIndicatorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Only two borrowers can carry the non-borrowing-spouse flag, through the fixed Borrower1 and
    ''' Borrower2 members below. Nothing links those members to this count. For example, a count of
    ''' "3" still has no third flag.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property BorrowerCount() As String
        Get
            ' Returned as text, so a caller comparing it to a number must parse it; Nothing means
            ' the count was not given.
            Return Me.borrowerCountField
        End Get
        Set
            Me.borrowerCountField = value
        End Set
    End Property
    
    Public Property Borrower1NonBorrowingSpouse() As Boolean
        Get
            Return Me.borrower1NonBorrowingSpouseField
        End Get
        Set
            ' Borrower1NonBorrowingSpouse is written whenever its flag is True, even if
            ' BorrowerCount is Nothing or "0".
            Me.borrower1NonBorrowingSpouseField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Borrower1NonBorrowingSpouseSpecified() As Boolean
        Get
            Return Me.borrower1NonBorrowingSpouseFieldSpecified
        End Get
        Set
            Me.borrower1NonBorrowingSpouseFieldSpecified = value
        End Set
    End Property
    
    Public Property Borrower2NonBorrowingSpouse() As Boolean
        Get
            Return Me.borrower2NonBorrowingSpouseField
        End Get
        Set
            ' Borrower2 is likewise not checked against BorrowerCount: a count of "1" with this
            ' flag True still writes it.
            Me.borrower2NonBorrowingSpouseField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property Borrower2NonBorrowingSpouseSpecified() As Boolean
        Get
            Return Me.borrower2NonBorrowingSpouseFieldSpecified
        End Get
        Set
            Me.borrower2NonBorrowingSpouseFieldSpecified = value
        End Set
    End Property
    
    Public Property TrustIndicator() As Boolean
        Get
            Return Me.trustIndicatorField
        End Get
        Set
            Me.trustIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TrustIndicatorSpecified() As Boolean
        Get
            Return Me.trustIndicatorFieldSpecified
        End Get
        Set
            Me.trustIndicatorFieldSpecified = value
        End Set
    End Property
    
    Public Property ProjectQuestionnaireIndicator() As Boolean
        Get
            Return Me.projectQuestionnaireIndicatorField
        End Get
        Set
            ' Each indicator is written or omitted according to its own flag, so
            ' ProjectQuestionnaireIndicator can be sent while VestingChangeIndicator is left out.
            Me.projectQuestionnaireIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ProjectQuestionnaireIndicatorSpecified() As Boolean
        Get
            Return Me.projectQuestionnaireIndicatorFieldSpecified
        End Get
        Set
            Me.projectQuestionnaireIndicatorFieldSpecified = value
        End Set
    End Property
    
    Public Property VestingChangeIndicator() As Boolean
        Get
            Return Me.vestingChangeIndicatorField
        End Get
        Set
            Me.vestingChangeIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VestingChangeIndicatorSpecified() As Boolean
        Get
            Return Me.vestingChangeIndicatorFieldSpecified
        End Get
        Set
            Me.vestingChangeIndicatorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same String-for-integer rule as LoanPayoffCount. TrustIndicator and TrustCount are set
    ''' independently.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property TrustCount() As String
        Get
            ' Returns the stored text without parsing it, so code that needs a number must convert
            ' it and handle Nothing.
            Return Me.trustCountField
        End Get
        Set
            Me.trustCountField = value
        End Set
    End Property
    
    Public Property BalloonIndicator() As Boolean
        Get
            Return Me.balloonIndicatorField
        End Get
        Set
            ' The balloon and construction indicators are not tied to RateType or MortgageType, so
            ' any combination is written as set.
            Me.balloonIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property BalloonIndicatorSpecified() As Boolean
        Get
            Return Me.balloonIndicatorFieldSpecified
        End Get
        Set
            Me.balloonIndicatorFieldSpecified = value
        End Set
    End Property
    
    Public Property ConstructionLoanIndicator() As Boolean
        Get
            Return Me.constructionLoanIndicatorField
        End Get
        Set
            ' Assigning does not touch ConstructionLoanIndicatorSpecified; the new value is
            ' written only once that flag is True.
            Me.constructionLoanIndicatorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ConstructionLoanIndicatorSpecified() As Boolean
        Get
            Return Me.constructionLoanIndicatorFieldSpecified
        End Get
        Set
            Me.constructionLoanIndicatorFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other enum members, this is written only while LienPriorityTypeSpecified is True.
    ''' </summary>
    Public Property LienPriorityType() As RequestInfoLoanLienPriorityType
        Get
            ' Returns the enum's zero member when LienPriorityType was never set or was absent on
            ' read.
            Return Me.lienPriorityTypeField
        End Get
        Set
            Me.lienPriorityTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property LienPriorityTypeSpecified() As Boolean
        Get
            Return Me.lienPriorityTypeFieldSpecified
        End Get
        Set
            ' Setting this True makes the serializer write LienPriorityType even if it was never
            ' assigned, sending the zero member as if it had been chosen.
            Me.lienPriorityTypeFieldSpecified = value
        End Set
    End Property
    
End Class
End Namespace
