' Carries one order record between this program and a service that exchanges
' DataContractSerializer XML, and lets bound screens follow edits to that record. Each value lives
' in a private OptionalField field and is exposed through a DataMember property whose name is the
' wire element name; elements are written in ordinal order of those names. Each setter compares
' the incoming value with the field, stores it only when it differs, and then calls
' RaisePropertyChanged, which raises PropertyChanged. Elements the class has no member for are
' held in ExtensionData on read and are written back out when the same instance is serialized
' again.
Namespace ccLink
    
    ''' <summary>
    ''' Wire contract for one order. The DataContract Name and Namespace identify this type on the
    ''' wire, not the VB class name, and both must match what the service uses or the members are
    ''' not matched. No member sets an Order, so DataContractSerializer writes members in ordinal
    ''' alphabetical order of their names and expects them in that order when reading.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblOrderMakerOrder", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblOrderMakerOrder
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the service sends that this class has no member for, so they are written
        ''' back unchanged when the same object is sent again. NonSerialized keeps the field out of
        ''' BinaryFormatter streams only. DataContractSerializer reaches it through
        ''' IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets BinaryFormatter read a stream that lacks this field and leave it at
        ''' its default. The same applies to every field below. Field names are the binary member
        ''' names, so renaming a field breaks reading streams written before the rename.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AcceptedOrderFileNoField As String
        
        ''' <summary>
        ''' An absent element and an explicit False both read as False, and False is always sent.
        ''' RefinanceField follows the same rule.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' First of six string fields for one party: City, Name, Notes, State, Street and Zipcode.
        ''' FloodInsurance, HOALetter, HazardInsurance, LenderPayoff, PestInspection, SearchRequest
        ''' and SurveyRequest repeat the same six, and SecondPayoff uses LenderName in place of
        ''' Name. Nothing in the class ties the six together, so any one of them can be set, or left
        ''' Nothing, without the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageCityField As String
        
        ''' <summary>
        ''' String fields start as Nothing. An absent element leaves Nothing, while an element that
        ''' is present but empty reads as an empty string. Callers that need to tell the two cases
        ''' apart must test for Nothing before testing the length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageNameField As String
        
        ''' <summary>
        ''' Notes fields hold free text of any length. Nothing here limits, trims or checks the
        ''' text, so whatever is assigned is passed along unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageNotesField As String
        
        ''' <summary>
        ''' State is stored as text with no check of its form. A two-letter code and a spelled-out
        ''' name are both accepted and sent exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageStateField As String
        
        ''' <summary>
        ''' Street holds the whole street line as one string. No address block in this class has a
        ''' separate unit or second-line field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageStreetField As String
        
        ''' <summary>
        ''' Zipcode is text, so leading zeros survive a round trip: "01234" is stored and sent as
        ''' five characters, where an Integer field would hold 1234. A nine-digit form such as
        ''' "12345-6789" is also accepted, because nothing checks the format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AssumptionPackageZipcodeField As String
        
        ''' <summary>
        ''' First of ten string fields for the B1 party: City, Email, FirstName, FullName, LastName,
        ''' MiddleName, Phone, State, Street and Zipcode. B2, S1 and S2 use the same ten names with
        ''' their own prefix. Each prefix group is independent, so setting a B1 value leaves the
        ''' matching B2, S1 and S2 values unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1CityField As String
        
        ''' <summary>
        ''' Email addresses are plain text. The class does not check for an @ sign or any other
        ''' form, so whatever is assigned is sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1EmailField As String
        
        ''' <summary>
        ''' FirstName, MiddleName and LastName are stored separately from FullName, and no code here
        ''' builds one from the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1FirstNameField As String
        
        ''' <summary>
        ''' Because FullName is independent, it can disagree with the three name parts. Setting
        ''' B1FirstName leaves B1FullName as it was and raises no PropertyChanged for B1FullName.
        ''' Code that shows or sends both must keep them in step itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1FullNameField As String
        
        ''' <summary>
        ''' Name parts accept any text, including spaces and hyphens. No casing or trimming is
        ''' applied before a value is stored or sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1LastNameField As String
        
        ''' <summary>
        ''' A missing middle name can be either Nothing or an empty string, depending on how the
        ''' value was produced. The two are written differently: Nothing as a nil element, and an
        ''' empty string as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1MiddleNameField As String
        
        ''' <summary>
        ''' Phone numbers are text, so punctuation, leading zeros and extensions pass through as
        ''' typed. No digits are extracted or checked.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1PhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B1ZipcodeField As String
        
        ''' <summary>
        ''' The B2 fields mirror the B1 set one for one. On the wire every B1 element comes before
        ''' every B2 element, because the character 1 sorts before 2; for example, B1Zipcode is
        ''' written ahead of B2City.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2FullNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2PhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private B2ZipcodeField As String
        
        ''' <summary>
        ''' Not nullable, so an absent element and an explicit 0 both read as 0. DataMember keeps
        ''' EmitDefaultValue on, so 0 is always sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        ''' <summary>
        ''' Nothing when the element is absent or marked nil. Nothing is written back as a nil
        ''' element, not omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosingDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' CreatedBy is a plain string set by whoever fills the object. Nothing in the class stamps
        ''' it or CreatedDateTime automatically, and the two are not tied together.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String
        
        ''' <summary>
        ''' Not nullable, so an absent element leaves Date.MinValue rather than Nothing; callers
        ''' cannot tell "not sent" from that value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        ''' <summary>
        ''' FileNo and AcceptedOrderFileNo are separate strings with no link in code. Assigning one
        ''' never changes or notifies the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNoField As String
        
        ''' <summary>
        ''' FloodInsurance starts another six-field party block. Its elements fall between FileNo
        ''' and HOALetterCity on the wire, because FileNo sorts first at the second letter, where i
        ''' comes before l.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FloodInsuranceZipcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOALetterZipcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HazardInsuranceZipcodeField As String
        
        ''' <summary>
        ''' Lender, ListingBroker and SellingBroker share an eight-field shape with no Notes field:
        ''' City, Contact, Email, Name, Phone, State, Street and Zipcode. The LenderPayoff fields
        ''' form a separate six-field block, even though their names share the Lender prefix.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderCityField As String
        
        ''' <summary>
        ''' Contact is one string. Unlike the B1, B2, S1 and S2 parties, the broker and lender
        ''' blocks keep no separate first, middle and last names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderContactField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderNameField As String
        
        ''' <summary>
        ''' LenderPayoff fields are independent of the Lender fields: setting LenderPayoffName never
        ''' changes or notifies LenderName, and the reverse holds as well.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPayoffZipcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LenderZipcodeField As String
        
        ''' <summary>
        ''' ListingBroker has the same eight-field shape as Lender and SellingBroker. Its Contact,
        ''' Email and Phone fields are separate strings with no check of form.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerContactField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListingBrokerZipcodeField As String
        
        ''' <summary>
        ''' Whole numbers only, up to Integer.MaxValue (2,147,483,647). A larger or fractional value
        ''' in the message makes deserialization of the whole object fail rather than being clamped.
        ''' Nothing means the element was absent or nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoanAmountField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' MakerDescription is free text with no link to any other field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MakerDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OtherNotesField As String
        
        ''' <summary>
        ''' ParcelID is text, so identifiers with dashes, dots or leading zeros keep their exact
        ''' form.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParcelIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PestInspectionZipcodeField As String
        
        ''' <summary>
        ''' The Property address block holds City, County, LegalDescription, State, Street and
        ''' Zipcode. County and LegalDescription exist only in this block.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyCountyField As String
        
        ''' <summary>
        ''' The legal description is kept as one string of any length. Nothing here splits, trims or
        ''' checks it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyLegalDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyZipcodeField As String
        
        ''' <summary>
        ''' Refinance is a Boolean stored beside SalesType. Nothing in the class makes the two
        ''' agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RefinanceField As Boolean
        
        ''' <summary>
        ''' RejectionReason is stored independently of Active. Setting or clearing one never touches
        ''' the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RejectionReasonField As String
        
        ''' <summary>
        ''' The S1 and S2 fields mirror the B1 set name for name, and each group is independent of
        ''' the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1FullNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1PhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1ZipcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2FullNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2PhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2StreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2ZipcodeField As String
        
        ''' <summary>
        ''' Same range and Nothing rules as LoanAmountField: whole numbers up to Integer.MaxValue,
        ''' and Nothing for an absent or nil element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SalesPriceField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' SalesType is free text, not an enumeration, so any string is accepted and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SalesTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SearchRequestZipcodeField As String
        
        ''' <summary>
        ''' SecondPayoff follows the six-field block shape but names its party field
        ''' SecondPayoffLenderName instead of SecondPayoffName. Code that builds member names from a
        ''' prefix plus Name will not find it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffLenderNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecondPayoffZipcodeField As String
        
        ''' <summary>
        ''' SellingBroker repeats the ListingBroker shape. The two blocks are independent, and
        ''' setting one never copies into the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerContactField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerEmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerPhoneField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SellingBrokerZipcodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestCityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestStateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestStreetField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveyRequestZipcodeField As String
        
        ''' <summary>
        ''' No setter in this class touches UpdateDateTime. Changing another property does not stamp
        ''' a new time, so the caller must set it when it wants one sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateDateTimeField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' UserID is a String, while ClientID and id are Integer. Their setters therefore compare
        ''' differently: UserID by reference, the other two by value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ancillaryUserCompanyNameField As String
        
        ''' <summary>
        ''' Not nullable: 0 when the element is absent, the same as an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids. It has no DataMember because
        ''' the serializer fills it through IExtensibleDataObject. Unlike every other member,
        ''' setting it raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns whatever the last read stored. An instance created with New and never
                ' deserialized returns Nothing here, and then no extra elements are written.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards the unknown elements kept from a previous read, so
                ' they are no longer sent back. Copying the public properties of a received order
                ' into a new instance also leaves them behind, unless this value is copied across
                ' as well.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Name argument is given, so the property name is the wire element name. Renaming any
        ''' DataMember property changes the contract and also moves the element in the alphabetical
        ''' order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AcceptedOrderFileNo() As String
            Get
                ' Getters return the field as it is, with no conversion and no substitute default.
                ' Strings cannot be changed in place, so a caller holding the returned value
                ' cannot alter the stored text through it.
                Return Me.AcceptedOrderFileNoField
            End Get
            Set
                ' The test compares references, not text. Assigning the same instance, or Nothing
                ' over Nothing, raises nothing. Equal text held in a different String instance is
                ' still stored and still raises PropertyChanged, so handlers must tolerate
                ' repeated notifications. Every String property in this class uses the same test.
                If (Object.ReferenceEquals(Me.AcceptedOrderFileNoField, value) <> true) Then
                    Me.AcceptedOrderFileNoField = value
                    ' The field is stored before the event is raised, so a handler that reads the
                    ' property sees the new value. Every setter in this class keeps that order.
                    Me.RaisePropertyChanged("AcceptedOrderFileNo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Active is written after AcceptedOrderFileNo, because the two names first differ at the
        ''' third letter and c (Acc) sorts before t (Act).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value comparison: setting the current value again raises nothing. Refinance,
                ' ClientID and id use the same test.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AssumptionPackage elements follow Active on the wire, because c sorts before s at the
        ''' second letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageCity() As String
            Get
                Return Me.AssumptionPackageCityField
            End Get
            Set
                ' Setting an empty string while the field holds Nothing counts as a change.
                ' ReferenceEquals(Nothing, "") is False, so the empty string is stored and
                ' AssumptionPackageCity is announced, even though the VB = operator treats Nothing
                ' and "" as equal.
                If (Object.ReferenceEquals(Me.AssumptionPackageCityField, value) <> true) Then
                    Me.AssumptionPackageCityField = value
                    Me.RaisePropertyChanged("AssumptionPackageCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageName() As String
            Get
                Return Me.AssumptionPackageNameField
            End Get
            Set
                ' Assigning the same string literal twice raises nothing the second time, because
                ' identical literals share one interned instance. The same text built at run time,
                ' for example by joining two non-empty strings, is a new instance and is announced
                ' again.
                If (Object.ReferenceEquals(Me.AssumptionPackageNameField, value) <> true) Then
                    Me.AssumptionPackageNameField = value
                    Me.RaisePropertyChanged("AssumptionPackageName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageNotes() As String
            Get
                Return Me.AssumptionPackageNotesField
            End Get
            Set
                ' The reference test never reads the characters, so its cost does not grow with
                ' the length of the notes. Restoring the earlier text as a new instance still
                ' counts as a change.
                If (Object.ReferenceEquals(Me.AssumptionPackageNotesField, value) <> true) Then
                    Me.AssumptionPackageNotesField = value
                    Me.RaisePropertyChanged("AssumptionPackageNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageState() As String
            Get
                Return Me.AssumptionPackageStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssumptionPackageStateField, value) <> true) Then
                    Me.AssumptionPackageStateField = value
                    Me.RaisePropertyChanged("AssumptionPackageState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageStreet() As String
            Get
                Return Me.AssumptionPackageStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AssumptionPackageStreetField, value) <> true) Then
                    Me.AssumptionPackageStreetField = value
                    Me.RaisePropertyChanged("AssumptionPackageStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AssumptionPackageZipcode() As String
            Get
                Return Me.AssumptionPackageZipcodeField
            End Get
            Set
                ' No trimming or formatting happens before the test, so " 01234" and "01234" are
                ' different values, and each is stored exactly as given.
                If (Object.ReferenceEquals(Me.AssumptionPackageZipcodeField, value) <> true) Then
                    Me.AssumptionPackageZipcodeField = value
                    Me.RaisePropertyChanged("AssumptionPackageZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' B1 elements follow the AssumptionPackage elements, because A sorts before B, and they
        ''' appear in the same order as the properties here. FirstName precedes FullName because i
        ''' sorts before u at the second letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1City() As String
            Get
                Return Me.B1CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1CityField, value) <> true) Then
                    Me.B1CityField = value
                    Me.RaisePropertyChanged("B1City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1Email() As String
            Get
                Return Me.B1EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1EmailField, value) <> true) Then
                    Me.B1EmailField = value
                    Me.RaisePropertyChanged("B1Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1FirstName() As String
            Get
                Return Me.B1FirstNameField
            End Get
            Set
                ' Raises PropertyChanged for B1FirstName only. A screen that shows B1FullName is
                ' not told to refresh, because the class computes nothing from the name parts.
                If (Object.ReferenceEquals(Me.B1FirstNameField, value) <> true) Then
                    Me.B1FirstNameField = value
                    Me.RaisePropertyChanged("B1FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1FullName() As String
            Get
                Return Me.B1FullNameField
            End Get
            Set
                ' The event carries only the name B1FullName, not the value. Handlers must read
                ' the property to get the new text.
                If (Object.ReferenceEquals(Me.B1FullNameField, value) <> true) Then
                    Me.B1FullNameField = value
                    Me.RaisePropertyChanged("B1FullName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1LastName() As String
            Get
                Return Me.B1LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1LastNameField, value) <> true) Then
                    Me.B1LastNameField = value
                    Me.RaisePropertyChanged("B1LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1MiddleName() As String
            Get
                Return Me.B1MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1MiddleNameField, value) <> true) Then
                    Me.B1MiddleNameField = value
                    Me.RaisePropertyChanged("B1MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1Phone() As String
            Get
                Return Me.B1PhoneField
            End Get
            Set
                ' A value with spaces or dashes is stored exactly as passed. Two spellings of the
                ' same number, such as with and without dashes, are different strings, and
                ' switching between them raises PropertyChanged each time.
                If (Object.ReferenceEquals(Me.B1PhoneField, value) <> true) Then
                    Me.B1PhoneField = value
                    Me.RaisePropertyChanged("B1Phone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1State() As String
            Get
                Return Me.B1StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1StateField, value) <> true) Then
                    Me.B1StateField = value
                    Me.RaisePropertyChanged("B1State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1Street() As String
            Get
                Return Me.B1StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1StreetField, value) <> true) Then
                    Me.B1StreetField = value
                    Me.RaisePropertyChanged("B1Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B1Zipcode() As String
            Get
                Return Me.B1ZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B1ZipcodeField, value) <> true) Then
                    Me.B1ZipcodeField = value
                    Me.RaisePropertyChanged("B1Zipcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2City() As String
            Get
                Return Me.B2CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2CityField, value) <> true) Then
                    Me.B2CityField = value
                    Me.RaisePropertyChanged("B2City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2Email() As String
            Get
                Return Me.B2EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2EmailField, value) <> true) Then
                    Me.B2EmailField = value
                    Me.RaisePropertyChanged("B2Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2FirstName() As String
            Get
                Return Me.B2FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2FirstNameField, value) <> true) Then
                    Me.B2FirstNameField = value
                    Me.RaisePropertyChanged("B2FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2FullName() As String
            Get
                Return Me.B2FullNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2FullNameField, value) <> true) Then
                    Me.B2FullNameField = value
                    Me.RaisePropertyChanged("B2FullName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2LastName() As String
            Get
                Return Me.B2LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2LastNameField, value) <> true) Then
                    Me.B2LastNameField = value
                    Me.RaisePropertyChanged("B2LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2MiddleName() As String
            Get
                Return Me.B2MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2MiddleNameField, value) <> true) Then
                    Me.B2MiddleNameField = value
                    Me.RaisePropertyChanged("B2MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2Phone() As String
            Get
                Return Me.B2PhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2PhoneField, value) <> true) Then
                    Me.B2PhoneField = value
                    Me.RaisePropertyChanged("B2Phone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2State() As String
            Get
                Return Me.B2StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2StateField, value) <> true) Then
                    Me.B2StateField = value
                    Me.RaisePropertyChanged("B2State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2Street() As String
            Get
                Return Me.B2StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2StreetField, value) <> true) Then
                    Me.B2StreetField = value
                    Me.RaisePropertyChanged("B2Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B2Zipcode() As String
            Get
                Return Me.B2ZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.B2ZipcodeField, value) <> true) Then
                    Me.B2ZipcodeField = value
                    Me.RaisePropertyChanged("B2Zipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ClientID comes before ClosingDate on the wire, because i sorts before o at the third
        ''' letter. Both follow every B2 element, because B sorts before C.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Worked case: with ClientID at 5, assigning 5 raises nothing, while assigning 6
                ' stores 6 and raises ClientID once.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire a Date carries its Kind: Utc values end in Z, Local values carry the
        ''' machine's offset, and Unspecified values carry neither. Because the setter keeps the
        ''' earlier value when only Kind differs, the text sent follows the Kind that was stored
        ''' first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClosingDate() As System.Nullable(Of Date)
            Get
                ' Returns a Nullable. Reading .Value when it holds Nothing throws
                ' InvalidOperationException, while GetValueOrDefault returns Date.MinValue.
                Return Me.ClosingDateField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal. When both hold values,
                ' Date.Equals compares ticks only and ignores Kind. A value that differs only in
                ' Kind (Utc against Local with the same ticks) is therefore neither stored nor
                ' announced.
                If (Me.ClosingDateField.Equals(value) <> true) Then
                    Me.ClosingDateField = value
                    Me.RaisePropertyChanged("ClosingDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedBy sorts before CreatedDateTime because B comes before D. Both follow
        ''' ClosingDate, because l sorts before r at the second letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedBy() As String
            Get
                Return Me.CreatedByField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreatedByField, value) <> true) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This Date is not nullable, so an instance created with New and sent unchanged still
        ''' writes this element, holding Date.MinValue, since nothing turns EmitDefaultValue off.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDateTime() As Date
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set
                ' Same ticks-only comparison as ClosingDate: a new value that differs only in Kind
                ' is dropped, and the old Kind stays in the field.
                If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceCity() As String
            Get
                Return Me.FloodInsuranceCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceCityField, value) <> true) Then
                    Me.FloodInsuranceCityField = value
                    Me.RaisePropertyChanged("FloodInsuranceCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceName() As String
            Get
                Return Me.FloodInsuranceNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceNameField, value) <> true) Then
                    Me.FloodInsuranceNameField = value
                    Me.RaisePropertyChanged("FloodInsuranceName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceNotes() As String
            Get
                Return Me.FloodInsuranceNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceNotesField, value) <> true) Then
                    Me.FloodInsuranceNotesField = value
                    Me.RaisePropertyChanged("FloodInsuranceNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceState() As String
            Get
                Return Me.FloodInsuranceStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceStateField, value) <> true) Then
                    Me.FloodInsuranceStateField = value
                    Me.RaisePropertyChanged("FloodInsuranceState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceStreet() As String
            Get
                Return Me.FloodInsuranceStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceStreetField, value) <> true) Then
                    Me.FloodInsuranceStreetField = value
                    Me.RaisePropertyChanged("FloodInsuranceStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FloodInsuranceZipcode() As String
            Get
                Return Me.FloodInsuranceZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FloodInsuranceZipcodeField, value) <> true) Then
                    Me.FloodInsuranceZipcodeField = value
                    Me.RaisePropertyChanged("FloodInsuranceZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal sorting puts the HOALetter members before the HazardInsurance ones, because
        ''' upper-case O sorts before lower-case a. The serializer writes and reads them in that
        ''' order, not in the order a reader might expect.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterCity() As String
            Get
                Return Me.HOALetterCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterCityField, value) <> true) Then
                    Me.HOALetterCityField = value
                    Me.RaisePropertyChanged("HOALetterCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterName() As String
            Get
                Return Me.HOALetterNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterNameField, value) <> true) Then
                    Me.HOALetterNameField = value
                    Me.RaisePropertyChanged("HOALetterName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterNotes() As String
            Get
                Return Me.HOALetterNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterNotesField, value) <> true) Then
                    Me.HOALetterNotesField = value
                    Me.RaisePropertyChanged("HOALetterNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterState() As String
            Get
                Return Me.HOALetterStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterStateField, value) <> true) Then
                    Me.HOALetterStateField = value
                    Me.RaisePropertyChanged("HOALetterState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterStreet() As String
            Get
                Return Me.HOALetterStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterStreetField, value) <> true) Then
                    Me.HOALetterStreetField = value
                    Me.RaisePropertyChanged("HOALetterStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOALetterZipcode() As String
            Get
                Return Me.HOALetterZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOALetterZipcodeField, value) <> true) Then
                    Me.HOALetterZipcodeField = value
                    Me.RaisePropertyChanged("HOALetterZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' HazardInsurance elements come right after HOALetterZipcode and before LenderCity,
        ''' because H sorts before L.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceCity() As String
            Get
                Return Me.HazardInsuranceCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceCityField, value) <> true) Then
                    Me.HazardInsuranceCityField = value
                    Me.RaisePropertyChanged("HazardInsuranceCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceName() As String
            Get
                Return Me.HazardInsuranceNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceNameField, value) <> true) Then
                    Me.HazardInsuranceNameField = value
                    Me.RaisePropertyChanged("HazardInsuranceName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceNotes() As String
            Get
                Return Me.HazardInsuranceNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceNotesField, value) <> true) Then
                    Me.HazardInsuranceNotesField = value
                    Me.RaisePropertyChanged("HazardInsuranceNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceState() As String
            Get
                Return Me.HazardInsuranceStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceStateField, value) <> true) Then
                    Me.HazardInsuranceStateField = value
                    Me.RaisePropertyChanged("HazardInsuranceState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceStreet() As String
            Get
                Return Me.HazardInsuranceStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceStreetField, value) <> true) Then
                    Me.HazardInsuranceStreetField = value
                    Me.RaisePropertyChanged("HazardInsuranceStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HazardInsuranceZipcode() As String
            Get
                Return Me.HazardInsuranceZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HazardInsuranceZipcodeField, value) <> true) Then
                    Me.HazardInsuranceZipcodeField = value
                    Me.RaisePropertyChanged("HazardInsuranceZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Within the Lender names the wire order is City, Contact, Email and Name, then the six
        ''' LenderPayoff elements, then Phone, State, Street and Zipcode. The properties here follow
        ''' the same order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderCity() As String
            Get
                Return Me.LenderCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderCityField, value) <> true) Then
                    Me.LenderCityField = value
                    Me.RaisePropertyChanged("LenderCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderContact() As String
            Get
                Return Me.LenderContactField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderContactField, value) <> true) Then
                    Me.LenderContactField = value
                    Me.RaisePropertyChanged("LenderContact")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderEmail() As String
            Get
                Return Me.LenderEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderEmailField, value) <> true) Then
                    Me.LenderEmailField = value
                    Me.RaisePropertyChanged("LenderEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderName() As String
            Get
                Return Me.LenderNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderNameField, value) <> true) Then
                    Me.LenderNameField = value
                    Me.RaisePropertyChanged("LenderName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LenderPayoff elements sort after LenderName because P follows N at the seventh letter,
        ''' and before LenderPhone because a comes before h at the eighth letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffCity() As String
            Get
                Return Me.LenderPayoffCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPayoffCityField, value) <> true) Then
                    Me.LenderPayoffCityField = value
                    Me.RaisePropertyChanged("LenderPayoffCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffName() As String
            Get
                Return Me.LenderPayoffNameField
            End Get
            Set
                ' LenderPayoffName is independent of LenderName, and setting it raises
                ' PropertyChanged only for itself.
                If (Object.ReferenceEquals(Me.LenderPayoffNameField, value) <> true) Then
                    Me.LenderPayoffNameField = value
                    Me.RaisePropertyChanged("LenderPayoffName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffNotes() As String
            Get
                Return Me.LenderPayoffNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPayoffNotesField, value) <> true) Then
                    Me.LenderPayoffNotesField = value
                    Me.RaisePropertyChanged("LenderPayoffNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffState() As String
            Get
                Return Me.LenderPayoffStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPayoffStateField, value) <> true) Then
                    Me.LenderPayoffStateField = value
                    Me.RaisePropertyChanged("LenderPayoffState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffStreet() As String
            Get
                Return Me.LenderPayoffStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPayoffStreetField, value) <> true) Then
                    Me.LenderPayoffStreetField = value
                    Me.RaisePropertyChanged("LenderPayoffStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPayoffZipcode() As String
            Get
                Return Me.LenderPayoffZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPayoffZipcodeField, value) <> true) Then
                    Me.LenderPayoffZipcodeField = value
                    Me.RaisePropertyChanged("LenderPayoffZipcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderPhone() As String
            Get
                Return Me.LenderPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderPhoneField, value) <> true) Then
                    Me.LenderPhoneField = value
                    Me.RaisePropertyChanged("LenderPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderState() As String
            Get
                Return Me.LenderStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderStateField, value) <> true) Then
                    Me.LenderStateField = value
                    Me.RaisePropertyChanged("LenderState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderStreet() As String
            Get
                Return Me.LenderStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderStreetField, value) <> true) Then
                    Me.LenderStreetField = value
                    Me.RaisePropertyChanged("LenderStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LenderZipcode() As String
            Get
                Return Me.LenderZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LenderZipcodeField, value) <> true) Then
                    Me.LenderZipcodeField = value
                    Me.RaisePropertyChanged("LenderZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ListingBroker elements follow every Lender element, because e sorts before i at the
        ''' second letter, and they precede LoanAmount, because i sorts before o.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerCity() As String
            Get
                Return Me.ListingBrokerCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerCityField, value) <> true) Then
                    Me.ListingBrokerCityField = value
                    Me.RaisePropertyChanged("ListingBrokerCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerContact() As String
            Get
                Return Me.ListingBrokerContactField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerContactField, value) <> true) Then
                    Me.ListingBrokerContactField = value
                    Me.RaisePropertyChanged("ListingBrokerContact")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerEmail() As String
            Get
                Return Me.ListingBrokerEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerEmailField, value) <> true) Then
                    Me.ListingBrokerEmailField = value
                    Me.RaisePropertyChanged("ListingBrokerEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerName() As String
            Get
                Return Me.ListingBrokerNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerNameField, value) <> true) Then
                    Me.ListingBrokerNameField = value
                    Me.RaisePropertyChanged("ListingBrokerName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerPhone() As String
            Get
                Return Me.ListingBrokerPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerPhoneField, value) <> true) Then
                    Me.ListingBrokerPhoneField = value
                    Me.RaisePropertyChanged("ListingBrokerPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerState() As String
            Get
                Return Me.ListingBrokerStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerStateField, value) <> true) Then
                    Me.ListingBrokerStateField = value
                    Me.RaisePropertyChanged("ListingBrokerState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerStreet() As String
            Get
                Return Me.ListingBrokerStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerStreetField, value) <> true) Then
                    Me.ListingBrokerStreetField = value
                    Me.RaisePropertyChanged("ListingBrokerStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ListingBrokerZipcode() As String
            Get
                Return Me.ListingBrokerZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ListingBrokerZipcodeField, value) <> true) Then
                    Me.ListingBrokerZipcodeField = value
                    Me.RaisePropertyChanged("ListingBrokerZipcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoanAmount() As System.Nullable(Of Integer)
            Get
                ' Returns a Nullable(Of Integer). .Value throws InvalidOperationException when no
                ' amount is held, and GetValueOrDefault returns 0, which cannot be told apart from
                ' a real amount of 0.
                Return Me.LoanAmountField
            End Get
            Set
                ' Nothing to Nothing and equal numbers raise nothing. Nothing to 0, or 0 to
                ' Nothing, counts as a change and is announced.
                If (Me.LoanAmountField.Equals(value) <> true) Then
                    Me.LoanAmountField = value
                    Me.RaisePropertyChanged("LoanAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MakerDescription follows LoanAmount on the wire, because L sorts before M, and
        ''' OtherNotes follows it, because M sorts before O.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MakerDescription() As String
            Get
                Return Me.MakerDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MakerDescriptionField, value) <> true) Then
                    Me.MakerDescriptionField = value
                    Me.RaisePropertyChanged("MakerDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OtherNotes() As String
            Get
                Return Me.OtherNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OtherNotesField, value) <> true) Then
                    Me.OtherNotesField = value
                    Me.RaisePropertyChanged("OtherNotes")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ParcelID, the PestInspection elements and the Property elements are ordered by their
        ''' second letters a, e and r, which is also their order here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParcelID() As String
            Get
                Return Me.ParcelIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ParcelIDField, value) <> true) Then
                    Me.ParcelIDField = value
                    Me.RaisePropertyChanged("ParcelID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionCity() As String
            Get
                Return Me.PestInspectionCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionCityField, value) <> true) Then
                    Me.PestInspectionCityField = value
                    Me.RaisePropertyChanged("PestInspectionCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionName() As String
            Get
                Return Me.PestInspectionNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionNameField, value) <> true) Then
                    Me.PestInspectionNameField = value
                    Me.RaisePropertyChanged("PestInspectionName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionNotes() As String
            Get
                Return Me.PestInspectionNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionNotesField, value) <> true) Then
                    Me.PestInspectionNotesField = value
                    Me.RaisePropertyChanged("PestInspectionNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionState() As String
            Get
                Return Me.PestInspectionStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionStateField, value) <> true) Then
                    Me.PestInspectionStateField = value
                    Me.RaisePropertyChanged("PestInspectionState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionStreet() As String
            Get
                Return Me.PestInspectionStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionStreetField, value) <> true) Then
                    Me.PestInspectionStreetField = value
                    Me.RaisePropertyChanged("PestInspectionStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PestInspectionZipcode() As String
            Get
                Return Me.PestInspectionZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PestInspectionZipcodeField, value) <> true) Then
                    Me.PestInspectionZipcodeField = value
                    Me.RaisePropertyChanged("PestInspectionZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyCity comes before PropertyCounty because i sorts before o at the tenth letter,
        ''' and PropertyCounty precedes PropertyLegalDescription because C sorts before L.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyCity() As String
            Get
                Return Me.PropertyCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyCityField, value) <> true) Then
                    Me.PropertyCityField = value
                    Me.RaisePropertyChanged("PropertyCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyCounty() As String
            Get
                Return Me.PropertyCountyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyCountyField, value) <> true) Then
                    Me.PropertyCountyField = value
                    Me.RaisePropertyChanged("PropertyCounty")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyLegalDescription() As String
            Get
                Return Me.PropertyLegalDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyLegalDescriptionField, value) <> true) Then
                    Me.PropertyLegalDescriptionField = value
                    Me.RaisePropertyChanged("PropertyLegalDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyState() As String
            Get
                Return Me.PropertyStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyStateField, value) <> true) Then
                    Me.PropertyStateField = value
                    Me.RaisePropertyChanged("PropertyState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyStreet() As String
            Get
                Return Me.PropertyStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyStreetField, value) <> true) Then
                    Me.PropertyStreetField = value
                    Me.RaisePropertyChanged("PropertyStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyZipcode() As String
            Get
                Return Me.PropertyZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyZipcodeField, value) <> true) Then
                    Me.PropertyZipcodeField = value
                    Me.RaisePropertyChanged("PropertyZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Refinance sits between PropertyZipcode and RejectionReason on the wire: P sorts before
        ''' R, and f sorts before j at the third letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Refinance() As Boolean
            Get
                Return Me.RefinanceField
            End Get
            Set
                If (Me.RefinanceField.Equals(value) <> true) Then
                    Me.RefinanceField = value
                    Me.RaisePropertyChanged("Refinance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RejectionReason() As String
            Get
                Return Me.RejectionReasonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RejectionReasonField, value) <> true) Then
                    Me.RejectionReasonField = value
                    Me.RaisePropertyChanged("RejectionReason")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' S1 elements follow RejectionReason, because R sorts before S, and keep the same inner
        ''' order as the B1 elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1City() As String
            Get
                Return Me.S1CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1CityField, value) <> true) Then
                    Me.S1CityField = value
                    Me.RaisePropertyChanged("S1City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1Email() As String
            Get
                Return Me.S1EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1EmailField, value) <> true) Then
                    Me.S1EmailField = value
                    Me.RaisePropertyChanged("S1Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1FirstName() As String
            Get
                Return Me.S1FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1FirstNameField, value) <> true) Then
                    Me.S1FirstNameField = value
                    Me.RaisePropertyChanged("S1FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1FullName() As String
            Get
                Return Me.S1FullNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1FullNameField, value) <> true) Then
                    Me.S1FullNameField = value
                    Me.RaisePropertyChanged("S1FullName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1LastName() As String
            Get
                Return Me.S1LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1LastNameField, value) <> true) Then
                    Me.S1LastNameField = value
                    Me.RaisePropertyChanged("S1LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1MiddleName() As String
            Get
                Return Me.S1MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1MiddleNameField, value) <> true) Then
                    Me.S1MiddleNameField = value
                    Me.RaisePropertyChanged("S1MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1Phone() As String
            Get
                Return Me.S1PhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1PhoneField, value) <> true) Then
                    Me.S1PhoneField = value
                    Me.RaisePropertyChanged("S1Phone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1State() As String
            Get
                Return Me.S1StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1StateField, value) <> true) Then
                    Me.S1StateField = value
                    Me.RaisePropertyChanged("S1State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1Street() As String
            Get
                Return Me.S1StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1StreetField, value) <> true) Then
                    Me.S1StreetField = value
                    Me.RaisePropertyChanged("S1Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S1Zipcode() As String
            Get
                Return Me.S1ZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1ZipcodeField, value) <> true) Then
                    Me.S1ZipcodeField = value
                    Me.RaisePropertyChanged("S1Zipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' S2 elements follow the S1 elements, because 1 sorts before 2. All of them precede
        ''' SalesPrice, because a digit sorts before any lower-case letter at the second position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2City() As String
            Get
                Return Me.S2CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2CityField, value) <> true) Then
                    Me.S2CityField = value
                    Me.RaisePropertyChanged("S2City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2Email() As String
            Get
                Return Me.S2EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2EmailField, value) <> true) Then
                    Me.S2EmailField = value
                    Me.RaisePropertyChanged("S2Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2FirstName() As String
            Get
                Return Me.S2FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2FirstNameField, value) <> true) Then
                    Me.S2FirstNameField = value
                    Me.RaisePropertyChanged("S2FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2FullName() As String
            Get
                Return Me.S2FullNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2FullNameField, value) <> true) Then
                    Me.S2FullNameField = value
                    Me.RaisePropertyChanged("S2FullName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2LastName() As String
            Get
                Return Me.S2LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2LastNameField, value) <> true) Then
                    Me.S2LastNameField = value
                    Me.RaisePropertyChanged("S2LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2MiddleName() As String
            Get
                Return Me.S2MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2MiddleNameField, value) <> true) Then
                    Me.S2MiddleNameField = value
                    Me.RaisePropertyChanged("S2MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2Phone() As String
            Get
                Return Me.S2PhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2PhoneField, value) <> true) Then
                    Me.S2PhoneField = value
                    Me.RaisePropertyChanged("S2Phone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2State() As String
            Get
                Return Me.S2StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2StateField, value) <> true) Then
                    Me.S2StateField = value
                    Me.RaisePropertyChanged("S2State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2Street() As String
            Get
                Return Me.S2StreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2StreetField, value) <> true) Then
                    Me.S2StreetField = value
                    Me.RaisePropertyChanged("S2Street")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property S2Zipcode() As String
            Get
                Return Me.S2ZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2ZipcodeField, value) <> true) Then
                    Me.S2ZipcodeField = value
                    Me.RaisePropertyChanged("S2Zipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SalesPrice sorts before SalesType because P comes before T at the sixth letter. Nothing
        ''' relates it to LoanAmount: a LoanAmount of 600000 beside a SalesPrice of 500000 is stored
        ''' and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SalesPrice() As System.Nullable(Of Integer)
            Get
                ' As with LoanAmount, GetValueOrDefault gives 0 for Nothing. Code that totals
                ' prices must test HasValue first if a missing price must not count as 0.
                Return Me.SalesPriceField
            End Get
            Set
                ' Same comparison as LoanAmount: equal numbers and Nothing to Nothing raise
                ' nothing, and Nothing against 0 is a change.
                If (Me.SalesPriceField.Equals(value) <> true) Then
                    Me.SalesPriceField = value
                    Me.RaisePropertyChanged("SalesPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SalesType() As String
            Get
                Return Me.SalesTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SalesTypeField, value) <> true) Then
                    Me.SalesTypeField = value
                    Me.RaisePropertyChanged("SalesType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SearchRequest sorts before SecondPayoff because a comes before c at the third letter,
        ''' and SecondPayoff sorts before SellingBroker because c comes before l.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestCity() As String
            Get
                Return Me.SearchRequestCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestCityField, value) <> true) Then
                    Me.SearchRequestCityField = value
                    Me.RaisePropertyChanged("SearchRequestCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestName() As String
            Get
                Return Me.SearchRequestNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestNameField, value) <> true) Then
                    Me.SearchRequestNameField = value
                    Me.RaisePropertyChanged("SearchRequestName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestNotes() As String
            Get
                Return Me.SearchRequestNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestNotesField, value) <> true) Then
                    Me.SearchRequestNotesField = value
                    Me.RaisePropertyChanged("SearchRequestNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestState() As String
            Get
                Return Me.SearchRequestStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestStateField, value) <> true) Then
                    Me.SearchRequestStateField = value
                    Me.RaisePropertyChanged("SearchRequestState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestStreet() As String
            Get
                Return Me.SearchRequestStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestStreetField, value) <> true) Then
                    Me.SearchRequestStreetField = value
                    Me.RaisePropertyChanged("SearchRequestStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SearchRequestZipcode() As String
            Get
                Return Me.SearchRequestZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SearchRequestZipcodeField, value) <> true) Then
                    Me.SearchRequestZipcodeField = value
                    Me.RaisePropertyChanged("SearchRequestZipcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffCity() As String
            Get
                Return Me.SecondPayoffCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffCityField, value) <> true) Then
                    Me.SecondPayoffCityField = value
                    Me.RaisePropertyChanged("SecondPayoffCity")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SecondPayoffLenderName sorts before SecondPayoffNotes because L comes before N, so this
        ''' block's wire order is City, LenderName, Notes, State, Street and Zipcode.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffLenderName() As String
            Get
                Return Me.SecondPayoffLenderNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffLenderNameField, value) <> true) Then
                    Me.SecondPayoffLenderNameField = value
                    Me.RaisePropertyChanged("SecondPayoffLenderName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffNotes() As String
            Get
                Return Me.SecondPayoffNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffNotesField, value) <> true) Then
                    Me.SecondPayoffNotesField = value
                    Me.RaisePropertyChanged("SecondPayoffNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffState() As String
            Get
                Return Me.SecondPayoffStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffStateField, value) <> true) Then
                    Me.SecondPayoffStateField = value
                    Me.RaisePropertyChanged("SecondPayoffState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffStreet() As String
            Get
                Return Me.SecondPayoffStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffStreetField, value) <> true) Then
                    Me.SecondPayoffStreetField = value
                    Me.RaisePropertyChanged("SecondPayoffStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecondPayoffZipcode() As String
            Get
                Return Me.SecondPayoffZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SecondPayoffZipcodeField, value) <> true) Then
                    Me.SecondPayoffZipcodeField = value
                    Me.RaisePropertyChanged("SecondPayoffZipcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerCity() As String
            Get
                Return Me.SellingBrokerCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerCityField, value) <> true) Then
                    Me.SellingBrokerCityField = value
                    Me.RaisePropertyChanged("SellingBrokerCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerContact() As String
            Get
                Return Me.SellingBrokerContactField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerContactField, value) <> true) Then
                    Me.SellingBrokerContactField = value
                    Me.RaisePropertyChanged("SellingBrokerContact")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerEmail() As String
            Get
                Return Me.SellingBrokerEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerEmailField, value) <> true) Then
                    Me.SellingBrokerEmailField = value
                    Me.RaisePropertyChanged("SellingBrokerEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerName() As String
            Get
                Return Me.SellingBrokerNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerNameField, value) <> true) Then
                    Me.SellingBrokerNameField = value
                    Me.RaisePropertyChanged("SellingBrokerName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerPhone() As String
            Get
                Return Me.SellingBrokerPhoneField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerPhoneField, value) <> true) Then
                    Me.SellingBrokerPhoneField = value
                    Me.RaisePropertyChanged("SellingBrokerPhone")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerState() As String
            Get
                Return Me.SellingBrokerStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerStateField, value) <> true) Then
                    Me.SellingBrokerStateField = value
                    Me.RaisePropertyChanged("SellingBrokerState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerStreet() As String
            Get
                Return Me.SellingBrokerStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerStreetField, value) <> true) Then
                    Me.SellingBrokerStreetField = value
                    Me.RaisePropertyChanged("SellingBrokerStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SellingBrokerZipcode() As String
            Get
                Return Me.SellingBrokerZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SellingBrokerZipcodeField, value) <> true) Then
                    Me.SellingBrokerZipcodeField = value
                    Me.RaisePropertyChanged("SellingBrokerZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SurveyRequest follows SellingBroker, because e sorts before u at the second letter, and
        ''' precedes UpdateDateTime and UserID, because S sorts before U.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestCity() As String
            Get
                Return Me.SurveyRequestCityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestCityField, value) <> true) Then
                    Me.SurveyRequestCityField = value
                    Me.RaisePropertyChanged("SurveyRequestCity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestName() As String
            Get
                Return Me.SurveyRequestNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestNameField, value) <> true) Then
                    Me.SurveyRequestNameField = value
                    Me.RaisePropertyChanged("SurveyRequestName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestNotes() As String
            Get
                Return Me.SurveyRequestNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestNotesField, value) <> true) Then
                    Me.SurveyRequestNotesField = value
                    Me.RaisePropertyChanged("SurveyRequestNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestState() As String
            Get
                Return Me.SurveyRequestStateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestStateField, value) <> true) Then
                    Me.SurveyRequestStateField = value
                    Me.RaisePropertyChanged("SurveyRequestState")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestStreet() As String
            Get
                Return Me.SurveyRequestStreetField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestStreetField, value) <> true) Then
                    Me.SurveyRequestStreetField = value
                    Me.RaisePropertyChanged("SurveyRequestStreet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveyRequestZipcode() As String
            Get
                Return Me.SurveyRequestZipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveyRequestZipcodeField, value) <> true) Then
                    Me.SurveyRequestZipcodeField = value
                    Me.RaisePropertyChanged("SurveyRequestZipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UpdateDateTime sorts before UserID because p comes before s at the second letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateDateTime() As System.Nullable(Of Date)
            Get
                ' Returns Nothing when no update time was set or sent. HasValue separates that
                ' case from a real time, which CreatedDateTime cannot do.
                Return Me.UpdateDateTimeField
            End Get
            Set
                ' Same ticks-only comparison as ClosingDate. Nothing to Nothing raises nothing,
                ' and a change of Kind alone is not stored.
                If (Me.UpdateDateTimeField.Equals(value) <> true) Then
                    Me.UpdateDateTimeField = value
                    Me.RaisePropertyChanged("UpdateDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserIDField, value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case first letter sorts after every upper-case name, so this element and id
        ''' come last on the wire. Element names are case-sensitive, so the property name must keep
        ''' this exact spelling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ancillaryUserCompanyName() As String
            Get
                Return Me.ancillaryUserCompanyNameField
            End Get
            Set
                ' The notification name starts with the same lower-case a as the property. A
                ' handler that compares names with an ordinal, case-sensitive test must use this
                ' exact spelling.
                If (Object.ReferenceEquals(Me.ancillaryUserCompanyNameField, value) <> true) Then
                    Me.ancillaryUserCompanyNameField = value
                    Me.RaisePropertyChanged("ancillaryUserCompanyName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' id is written after ancillaryUserCompanyName because a sorts before i, which makes it
        ''' the final element of the order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Value comparison as in ClientID. The lower-case name passed to
                ' RaisePropertyChanged must stay identical to the property name for bindings to
                ' refresh.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whichever thread runs the setter, and no setter takes a
        ''' lock. A value set off the UI thread therefore notifies bound screens on that same
        ''' thread. DataContractSerializer fills members through these setters, so the event also
        ''' fires during deserialization, normally before any handler is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed here must match the property name exactly, including case, or bound
        ''' controls do not refresh. RaiseEvent does nothing when no handler is attached. Protected,
        ''' so only this class or a subclass can raise the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers receive Me as the sender and only the property name. To get the new value
            ' they read the property back, which already returns the stored value. If a handler
            ' throws, later handlers are not called, and the exception reaches the caller of the
            ' setter after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
