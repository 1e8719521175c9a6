' Holds one client account record as it travels between this program and a remote service, with
' one private backing field and one public data member property for each value. Every setter
' follows the same pattern: it compares the incoming value with the stored one, by reference for
' strings and by Equals for everything else, and only when they differ writes the field and then
' calls RaisePropertyChanged with the property's own name. Listeners therefore learn only which
' member changed and must read it back to get the new value. The data contract serializer builds
' the object, fills it through those same setters and keeps unrecognised XML in ExtensionData,
' while a binary formatter copies the private fields directly and bypasses both the setters and
' the extension store. No member checks, converts or derives another, so keeping related values
' consistent is left entirely to callers.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' tblClient is the account record the service sends and receives, matched by the contract name
    ''' "tblClient" and the namespace string above rather than by the VB class name. Changing either
    ''' string stops the service's XML from mapping onto this class. Serializable also allows
    ''' formatter-based binary serialization, which copies the private fields directly and never
    ''' calls the property setters. DebuggerStepThrough makes the debugger step over these accessors
    ''' instead of into them. IExtensibleDataObject keeps members the service sends that this class
    ''' does not declare. INotifyPropertyChanged reports each changed value to bound controls and
    ''' other listeners.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblClient", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblClient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the unknown-member store out of binary serialization; only the data
        ''' contract serializer carries it, through ExtensionData. A record copied with a binary
        ''' formatter therefore arrives with this field Nothing, and anything it held from the
        ''' service is gone. On an instance made with New it is also Nothing until a data contract
        ''' read fills it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField matters only to formatter-based binary deserialization. When a stream
        ''' lacks the field, the field keeps its type default instead of the read failing: Nothing
        ''' for Nullable and String, 0 for Integer, False for Boolean. The data contract serializer
        ''' ignores this attribute and goes by the DataMember settings on the properties. Nothing in
        ''' ActiveField means no value was received or assigned, which is distinct from False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' AlternativeName opens the long run of plain String fields. On a new record it holds
        ''' Nothing. The data contract serializer writes Nothing as an element marked nil and an
        ''' empty string as an empty element, so the two stay distinct across a round trip and a
        ''' receiver can tell "no value" from "blank value". Code that treats both as missing has to
        ''' test for each explicitly, for example with String.IsNullOrEmpty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AlternativeNameField As String
        
        ''' <summary>
        ''' AreDocsInCloud is typical of the Nullable(Of Boolean) fields: True, False and Nothing
        ''' are three separate states. In a VB If condition a Nothing value is treated as False.
        ''' Reading .Value on Nothing throws InvalidOperationException, and GetValueOrDefault
        ''' returns False. Code that reads these flags has to pick one of those behaviours on
        ''' purpose, or it may treat "never sent" exactly like an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AreDocsInCloudField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A plain Integer cannot tell "not sent" from an explicit 0; both read as 0. No range
        ''' check is applied here, so a negative day count is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuthTokenExpiryDaysField As Integer
        
        ''' <summary>
        ''' Three-state like the flags around it. In VB, Not applied to a Nothing Boolean? gives
        ''' Nothing again, so toggling AutoPopulateOrderExpressFields with Not leaves an unset value
        ''' unset rather than switching it on. Only an explicit True or False assignment moves it
        ''' out of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AutoPopulateOrderExpressFieldsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nothing here combined with other flags follows VB three-valued logic. Nothing And
        ''' False is False, but Nothing And True is Nothing, and Nothing Or True is True while
        ''' Nothing Or False is Nothing. A compound condition over several of these nullable flags
        ''' can therefore come out unset, which an If then treats as False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AutoUpdateField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored exactly as received and not derived from any other member. Each nullable flag in
        ''' this class is assigned independently, so any mix of True, False and Nothing across
        ''' BillableClient, Invoicing and the rest is accepted and serialized without complaint.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BillableClientField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Nullable Date, so a record can carry no date at all. A zero-tick Date would instead be a
        ''' real value of 1 January of year 1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BombDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Amounts and rates in this class are held as text. No parsing, rounding or format check
        ''' happens here, so "10", "10.00" and "ten" are all stored exactly as assigned. Whatever
        ''' reads them must parse them itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCReconAmountField As String
        
        ''' <summary>
        ''' A plain Boolean, so a member missing from the incoming data and an explicit False look
        ''' the same after reading.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CanGetUpdatesField As Boolean
        
        ''' <summary>
        ''' CheckWriting is independent of OrderChecksFromCC, OrderCheckStockFromCC and
        ''' ShowPayeeAddressOnChecks. No setter here reads one flag to adjust another, so every
        ''' combination of their values, including all of them Nothing, can be stored, announced and
        ''' sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckWritingField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stores only the text assigned. No trimming, case change or lookup against County, State
        ''' or ZipCode happens, so "Springfield " with a trailing space and "Springfield" are kept
        ''' as two different values and are serialized as different text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        ''' <summary>
        ''' Nullable Integer, so a new record starts at Nothing rather than 0, and the XML carries a
        ''' nil element until an id is assigned. VB arithmetic on it propagates Nothing: ClientDBID
        ''' + 1 is Nothing when no id is held. A comparison such as ClientDBID &gt; 0 then also
        ''' yields Nothing, which an If treats as False, so an unset id silently fails a positive
        ''' test instead of raising an error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientDBIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' ClientId is a plain Integer. A record created with New reports 0 until it is assigned or
        ''' read from the service, and 0 cannot be told apart from a real id of 0. ClientNo is a
        ''' separate string and ClientDBID a separate nullable number; nothing in this class keeps
        ''' the three in step.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNameField As String
        
        ''' <summary>
        ''' Held as text even though ClientId and ClientDBID are numbers, so leading zeros and
        ''' letters are kept exactly as sent. Turning it into a number is left to the caller, and a
        ''' value such as "A12" would make Integer.Parse throw FormatException, while
        ''' Integer.TryParse would return False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNoField As String
        
        ''' <summary>
        ''' A nullable number stored next to the text ClientNo. No code here derives one from the
        ''' other. A record can hold ClientNo "A12" with this field Nothing, or with a number that
        ''' has no visible link to ClientNo at all, and both are serialized as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNumberWithoutAlphabetsField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A string, not a numeric reference. No lookup, existence check or format rule ties its
        ''' content to the ClientNo or ClientId of this or any other record, so any text, including
        ''' Nothing, is stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientRelatedToField As String
        
        ''' <summary>
        ''' One string with no address-format check. Nothing, an empty string and malformed text are
        ''' all accepted here and passed on unchanged to whatever reads the record next.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientSMTPEmailAddressField As String
        
        ''' <summary>
        ''' The password is held as an ordinary string field. It goes into every serialized form of
        ''' the record exactly as assigned, with no transformation in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientSMTPEmailPasswordField As String
        
        ''' <summary>
        ''' Kept as text, unlike DateCreated, DateModified and the other Nullable(Of Date) members.
        ''' Nothing here parses it, so its layout is whatever the sender supplied. The Date rules
        ''' that apply elsewhere in this class, such as equality that ignores Kind and the
        ''' nil-versus-date distinction, do not apply to it; it follows the string reference rule
        ''' instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientSinceField As String
        
        ''' <summary>
        ''' ClientType is a bare Integer. This class attaches no named values or range to it, and
        ''' any Integer is stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientTypeField As Integer
        
        ''' <summary>
        ''' Although this field is declared among the C fields, the data contract serializer orders
        ''' elements by ordinal name, so its element is written between SyncDataInCloud and
        ''' TestCompany. Moving the declaration changes neither that XML order nor how a binary
        ''' formatter matches the field, which it does by field name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelteNexVersionField As String
        
        ''' <summary>
        ''' A single string. This class neither splits it nor checks its content, so any internal
        ''' structure, separators or duplicates inside it are left for whatever code reads it to
        ''' interpret.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosingCostEstimatorAgentEmailsField As String
        
        ''' <summary>
        ''' Stored independently of ClosingCostEstimatorAgentEmails. Assigning one never clears or
        ''' fills the other, and each raises its own event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosingCostEstimatorOfficeEmailField As String
        
        ''' <summary>
        ''' This is the nullable one of three estimator user counts. Assigning it does not update
        ''' CurrentClosingCostEstimatorUserCount or MaxClosingCostEstimatorUserCount, and assigning
        ''' either of those does not update it, so the three can disagree freely.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosingCostEstimatorUserCountField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A fee kept as text, independent of the lower-case useClosingCostEstimatorWebsite flag. A
        ''' fee string may be present while that flag is False or Nothing, and the flag may be True
        ''' with the fee Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClosingCostEstimatorWebsiteFeeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountyField As String
        
        ''' <summary>
        ''' The class declares no constructor, so the compiler supplies a parameterless one. It
        ''' leaves this and every other field at its type default: Nothing for strings and
        ''' nullables, 0 for plain Integers and False for plain Booleans. CreatedBy therefore stays
        ''' Nothing until it is assigned or a record is read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String
        
        ''' <summary>
        ''' The current, maximum and plain closing cost estimator user counts are independent
        ''' members. Nothing here checks current against maximum, so Current 12 with Max 10 is
        ''' stored unchanged. Unlike the nullable ClosingCostEstimatorUserCount, these two plain
        ''' Integers read as 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CurrentClosingCostEstimatorUserCountField As Integer
        
        ''' <summary>
        ''' Stored exactly as given. No format check, trimming or existence test is done here, and
        ''' DocumentLocation is a separate string with no tie to this one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DBFLocationField As String
        
        ''' <summary>
        ''' DataCall and the lower-case defaultDataCall are separate fields with separate properties
        ''' and separate events. Setting one never changes the other, and a record can hold them
        ''' with opposite values. On the wire they sit far apart, because lower-case d sorts after
        ''' every upper-case name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataCallField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' DateCreated and DateModified are set only by explicit assignment or deserialization.
        ''' Changing another property here does not touch DateModified or ModifiedBy.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateCreatedField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Nothing until assigned or received, so reading DateModified.Value on a new record throws
        ''' InvalidOperationException. HasValue tells whether a date is actually present before
        ''' .Value is used.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateModifiedField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Independent of UseCheckdownUpdate. No setter here makes one follow the other, so
        ''' DisplayCheckdownUpdateButtons may be True while UseCheckdownUpdate is False or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisplayCheckdownUpdateButtonsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A string held apart from DBFLocation and from AreDocsInCloud and SyncDataInCloud.
        ''' Changing any of these leaves the others as they were, and each is announced only under
        ''' its own name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentLocationField As String
        
        ''' <summary>
        ''' Independent of TitleSearchPartner. A partner name can be present while this flag is
        ''' False or Nothing, and the flag can be True with no partner named. The class accepts
        ''' both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DoesClientDoTitleSearchField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Text with no list of allowed values. The nullable Integer member whose name also
        ''' contains ERecording is stored separately and is not checked against this one when either
        ''' changes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ERecordingPartnerField As String
        
        ''' <summary>
        ''' This and the two title plant order address fields after it are three independent
        ''' strings. Nothing copies one into another, none is checked for address format, and each
        ''' raises its own event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAddressForAncillaryUserCreationField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAddressForTitlePlantOrderAcceptanceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAddressForTitlePlantOrderCompletionField As String
        
        ''' <summary>
        ''' Despite "List" in the name, the field is a single nullable Boolean, not a collection or
        ''' a string of addresses. It serializes as a true, false or nil element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailOrderNotificationListField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailSpecificOrderExpressPersonField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' EnableWorkFlow is a nullable number, not a Boolean. Any Integer can be stored, and
        ''' Nothing is a distinct third state.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnableWorkFlowField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExactaLienClientIdField As String
        
        ''' <summary>
        ''' Free text like PhoneNumber. No digit-only rule or length check is applied, so
        ''' punctuation, spaces and extension notes are kept exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxNumberField As String
        
        ''' <summary>
        ''' Set only by assignment or deserialization. The class contains no logic beyond storage
        ''' and notification, so nothing here writes FeatureFail as a side effect of any other
        ''' member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FeatureFailField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A rate held as text. "1.5" and "1.50" are different strings, so they compare unequal and
        ''' are written to XML exactly as held. A reader that parses with Double.Parse under the
        ''' current culture also meets culture rules: with an en-US culture "1,5" parses as 15,
        ''' because the comma is read as a thousands separator.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileRateField As String
        
        ''' <summary>
        ''' Text like FileRate, and stored apart from HasFlipCashDeals. A rate can be present while
        ''' that flag is False or Nothing, and no setter clears the rate when the flag changes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FlipCashDealRateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HasFlipCashDealsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A nullable Boolean, while IsUsingInformant is a plain Integer and IsUsingInformantLite
        ''' another nullable Boolean. The three are assigned and announced separately, and no rule
        ''' connects their values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HasInformantAccessField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This and the three Hide fields after it are strings, not Booleans, so they hold free
        ''' text. Nothing here restricts them to "True" or "False" or parses them. The combined
        ''' critical-and-tracking member is not kept in step with the separate critical and tracking
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HideCriticalAndTrackingItemsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HideCriticalItemsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HideTrackingItemsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HideTrackingItemsOperatorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HistoryField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IgnoreRegistrationSettingsField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImportExportField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Independent of UseNewDocViewer and hideNewDocumentViewer. All three can be set in any
        ''' combination, and each change is announced only under its own member name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IncludeEmailInDocViewerField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A single string, like orderMakerAgentEmails and ClosingCostEstimatorAgentEmails. The
        ''' three are separate fields, none is copied from another, and none is split or validated
        ''' here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InformantAgentEmailsField As String
        
        ''' <summary>
        ''' The only floating-point member. Its equality check follows Double rules, which the
        ''' InformantFixedPrice setter depends on.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InformantFixedPriceField As System.Nullable(Of Double)
        
        ''' <summary>
        ''' Stored independently of InformantForCustomersOnlyPrice. A price may be present while
        ''' this flag is False or Nothing, and the flag may be True with no price. No setter
        ''' enforces a pairing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InformantForCustomersOnlyField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A price kept as text, while InformantFixedPrice is a nullable Double. Neither is
        ''' computed from the other, and their setters compare by different rules: this one by
        ''' string reference, the other by Double equality.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InformantForCustomersOnlyPriceField As String
        
        ''' <summary>
        ''' Nullable and set independently of BillableClient. Any pairing of True, False and Nothing
        ''' between the two is accepted and serialized.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoicingField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' IsUsingClosingCostEstimator and IsUsingInformant are plain Integers, not Booleans, so
        ''' values other than 0 and 1 are stored as given. Both read as 0 when the member is absent,
        ''' unlike the nullable IsUsing flags next to them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingClosingCostEstimatorField As Integer
        
        ''' <summary>
        ''' The upper-case IsUsing members and the lower-case isUsing members land in different
        ''' parts of the XML, because the serializer's ordinal ordering is case-sensitive. Members
        ''' with otherwise similar names are therefore written far apart, and a receiver matches
        ''' each by its exact case.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingDoxMoverField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingInformantField As Integer
        
        ''' <summary>
        ''' Nullable, unlike the plain Integer IsUsingInformant declared just above. A new record
        ''' reports Nothing here where IsUsingInformant reports 0, and a nil element is accepted
        ''' here but not there.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingInformantLiteField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingNotaryLoopField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsUsingPayoffTrackingField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LaunchBrowserFromTelteNexField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nullable(Of Date). The data contract serializer writes a Date with its Kind: a Utc
        ''' value gets a trailing Z, a Local value gets its UTC offset and an Unspecified value gets
        ''' neither. Two values the setter treats as equal because their ticks match can still
        ''' produce different XML text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenceExpireField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' On the wire the three licence-related members come out as LicenceExpire,
        ''' LicenseExpirationMessage, LicenseExpired. The letter c sorts before s where the two
        ''' spellings split, and after "Expir" the letter a sorts before e.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenseExpirationMessageField As String
        
        ''' <summary>
        ''' LicenseExpired is a stored flag, not derived from LicenceExpire. The two can disagree,
        ''' for example LicenceExpire in the future while LicenseExpired is True, and this class
        ''' does not reconcile them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LicenseExpiredField As Boolean
        
        ''' <summary>
        ''' The CD and HUD variants of each lien search setting are parallel, separate fields.
        ''' Setting the CD one leaves its HUD counterpart unchanged, and no code here copies or
        ''' compares them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LienSearchFeePayableByForCDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LienSearchFeePayableByForHUDField As String
        
        ''' <summary>
        ''' Text with no allowed-value list. None of the lien search flags elsewhere in the class is
        ''' consulted or changed when it is assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LienSearchPartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MELandOrganizationIDField As String
        
        ''' <summary>
        ''' Nullable, so a record with Nothing here sends a nil element rather than 0. Nothing
        ''' checks that this id differs from ClientId or ClientDBID, or that it refers to any
        ''' existing record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MainOfficeIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Set only by assignment or reading. Like FeatureFail, no logic in this class writes it as
        ''' a consequence of other members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MakeRedVisionFailField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A plain Integer like the current count, so 0 is both "not sent" and an explicit zero
        ''' maximum.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MaxClosingCostEstimatorUserCountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModifiedByField As String
        
        ''' <summary>
        ''' This member is declared between ModifiedBy and NewMonthlyPayment, but ordinal ordering
        ''' puts its element among the P names. Upper-case R sorts before lower-case e, so it is the
        ''' first P element, written before PerFileMaintenanceRate and PhoneNumber.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PRIBETORBranchAgencyNumberField As String
        
        ''' <summary>
        ''' NewMonthlyPayment, oldMonthlyPayment, NewReconPayment and OldReconPayment are four
        ''' separate strings. Nothing copies a new value into the matching old one, so keeping them
        ''' paired is up to the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NewMonthlyPaymentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NewReconPaymentField As String
        
        ''' <summary>
        ''' Lower-case l in Newly sorts after the capitals M and R, so this element follows
        ''' NewMonthlyPayment and NewReconPayment in the XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NewlyUsingChecksFromCCField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Whole-number rate: an incoming element holding a fractional value such as 12.5 cannot be
        ''' read into this field and fails deserialization. Nothing means no rate was sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotaryLoopRateField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' An empty string and Nothing are both possible here and serialize differently, as an
        ''' empty element versus a nil one. Code deciding whether a message exists has to test for
        ''' both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotificationMessageField As String
        
        ''' <summary>
        ''' OfficeType is a bare Integer with no range check, and it reads as 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OfficeTypeField As Integer
        
        ''' <summary>
        ''' Upper-case O keeps this element in the O group, while the similarly named
        ''' oldMonthlyPayment is written among the lower-case members at the end of the XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OldReconPaymentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OldRepublicAgentIDField As String
        
        ''' <summary>
        ''' The Order...FromCC flags are separate nullable Booleans, and any combination, all
        ''' Nothing included, is stored. The digit 1 sorts before every letter, so this element
        ''' leads the Order members on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Order1099FromCCField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Upper-case S in CheckStock sorts before lower-case s in Checks, so this element is
        ''' written before OrderChecksFromCC even though a dictionary would place them the other way
        ''' round.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderCheckStockFromCCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderChecksFromCCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderDepositsFromCCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderExpressVisibleForSponsorsOnlyField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Same whole-number rule as NotaryLoopRate. StartDatePerFileBilling is stored separately
        ''' and is not tied to this rate by any code here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PerFileMaintenanceRateField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Text, so leading zeros, spaces and symbols survive, and no format check is applied. Two
        ''' records holding the same digits in different layouts, such as with and without dashes,
        ''' compare as different values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PreviousSoftwareField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PurchaseThirdPartyField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Nullable. No check keeps it at or below UserCount, so ReadOnlyUserCount 8 with UserCount
        ''' 5 is stored and serialized unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReadOnlyUserCountField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A string, not a Boolean or a count. Text such as "yes", "1" or "" is kept exactly, and
        ''' the reader decides how to interpret it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegisterUsersForRateEstimatorField As String
        
        ''' <summary>
        ''' Independent of StoreDocAsync. Both can be True, False or Nothing in any combination, and
        ''' each raises only its own event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SaveDocBytesForC2CField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This nullable number and the text ScrambledClientNumberWithAlphabets mirror the
        ''' ClientNumberWithoutAlphabets and ClientNo pair. No value in either pair is computed here
        ''' from ClientId or from the other member, so all of them must be assigned separately.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ScrambledClientNumberField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ScrambledClientNumberWithAlphabetsField As String
        
        ''' <summary>
        ''' Both codes are ordinary strings, serialized and returned exactly as assigned. A
        ''' PropertyChanged event for them carries only the property name, never the value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecretCode1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecretCode2Field As String
        
        ''' <summary>
        ''' Text, matched by name with the HUD field below and with WantLienSearchFeeAddedIntoCD.
        ''' None of these is checked against another when any of them changes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SectionWithLienSearchFeeForCDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SectionWithLienSearchFeeForHUDField As String
        
        ''' <summary>
        ''' SecureEmail and ServerUpdated are plain Booleans, so absent and False are the same after
        ''' reading.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SecureEmailField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServerUpdatedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SetUserCountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SettlementField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A record read without this element keeps Nothing, which an If treats as False. Code that
        ''' must tell "not sent" from an explicit False needs HasValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShouldAcceptTermsOfUseField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowBringDownForTitleWaveOrdersField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This member is declared after ShowBringDownForTitleWaveOrders, but its element is
        ''' written after ShowTaxCertificate and before ShowTitleCurative. The serializer sorts the
        ''' Show names by ordinal comparison, not by declaration order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowTelteNexInImportExportField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Each Show field here is its own nullable Boolean. There is no grouping member that turns
        ''' several on or off together, and each setter raises an event for its own name only.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowDashboardField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowFedexField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowJalsaLorRemittanceField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowGooglePropAddressField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowHOAIDField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Independent of SpecialNotes. The flag does not require the text, and the text does not
        ''' set the flag.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowImportantFileNotesField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowLienSearchInTelteNexField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowMarkedForCancellationForTitleRequestField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowNewWestcorCPLJacketField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' ShowNotification is a plain Boolean, while showNotificationMessage is a separate
        ''' nullable member. The two are not linked, and NotificationMessage text may be present
        ''' while either is False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowNotificationField As Boolean
        
        ''' <summary>
        ''' Stored apart from the partner strings TitleSearchPartner, LienSearchPartner,
        ''' SurveySearchPartner and ERecordingPartner. None of those is checked against any list
        ''' when this flag is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowOnlyPreferredPartnersField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowPayeeAddressOnChecksField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowPropertyPrincipleResidenceSellerField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowReportsField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowRetslyInfoForPropertyInformationField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The capitals in SMS sort before any lower-case letter, so this element precedes the
        ''' other ShowS members on the wire. It is also stored apart from TextMessageHeader, which
        ''' no setter here fills in.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSMSNotificationField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSafeEscrowField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSpeedOrderDataInCapsField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSpeedTextField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSytatoInImportExportField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowTaxCertificateField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowTitleCurativeField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowTitleSearchInTelteNexField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowUWRRequestForRennoMexField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowWestcorTitleSearchField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Free text with no list of accepted values here. An unknown value is stored and announced
        ''' like any other change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SkinField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SpecialNotesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StartDatePerFileBillingField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The element name is exactly State, taken from the property name. No list of state codes
        ''' is checked, and there is no link to County, City or ZipCode.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        ''' <summary>
        ''' A flag only. Nothing in this class performs any document storage, asynchronous or
        ''' otherwise, so the value matters only to code that reads it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StoreDocAsyncField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetAddressField As String
        
        ''' <summary>
        ''' Text held apart from the lower-case showSurvey flag. A partner may be named while
        ''' showSurvey is False or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SurveySearchPartnerField As String
        
        ''' <summary>
        ''' Stored independently of AreDocsInCloud. Either can be True while the other is False or
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SyncDataInCloudField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TestCompanyField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A string with no length limit here. Any limit a message channel imposes is not enforced
        ''' by this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextMessageHeaderField As String
        
        ''' <summary>
        ''' An id kept as text, so leading zeros survive and no numeric range applies. It is not
        ''' compared with ClientId or any other id member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleCloseCompanyIDField As String
        
        ''' <summary>
        ''' Like TitleOrderUpdateEmailList below, a single string rather than a collection. Nothing
        ''' here splits, trims or validates it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleOrderModificationEmailListField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleOrderUpdateEmailListField As String
        
        ''' <summary>
        ''' Independent of the two title plant order address fields. A record may hold this True
        ''' with both addresses Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitlePlantExternalField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchPartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleTapCompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateRennoMexCommitmentNoField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A string, not a Boolean, despite the Use prefix it shares with the flags around it, so
        ''' any text is stored as given and compared by reference.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseAtomOrBrariZaField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseBringDownForWestCorField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Independent of CCReconAmount and the Recon payment strings. Setting it does not require
        ''' or change any amount.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseCCForReconField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseCheckdownUpdateField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored apart from the lower-case hideNewDocumentViewer. The class accepts
        ''' UseNewDocViewer True together with hideNewDocumentViewer True.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseNewDocViewerField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseNewMELandIntegrationField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseRynohField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This element is written before UserCount. In ordinal order upper-case X (0x58) sorts
        ''' before lower-case r (0x72), so the capital letter wins even though r comes earlier in
        ''' the alphabet.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseXeroxField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' UserCount is a nullable number. SetUserCount and ReadOnlyUserCount are separate members
        ''' that nothing here reconciles with it. SetUserCount is text and is never parsed here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserCountField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Uses with a lower-case s sorts after User, so this element follows UserCount. Together
        ''' with the member just before UserCount, this shows that character codes, not word length
        ''' or dictionary order, decide the sequence.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsesAutomatedReviewsField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WantEmailSentToNotaryLoopField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This flag and the HUD flag below are separate from the text fields naming the fee
        ''' section and payer. Setting the flag True does not require those strings to be filled,
        ''' and clearing it does not clear them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WantLienSearchFeeAddedIntoCDField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WantLienSearchFeeAddedIntoHUDField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored apart from ClientSMTPEmailAddress and ClientSMTPEmailPassword. True here does not
        ''' require either to hold a value, and clearing it leaves both as they were.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WantToUseOwnEmailCredentialsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Text kept exactly as assigned. No code list or length limit applies here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WatermarkCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WestcorAgentIDField As String
        
        ''' <summary>
        ''' Text, so a value such as "01234" keeps its leading zero and stays five characters.
        ''' Stored as a number it would become 1234.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZoccamClientNameField As String
        
        ''' <summary>
        ''' From here on the field names start in lower case to match their properties. Binary
        ''' serialization records these private field names, so renaming a field means a binary
        ''' stream written earlier no longer fills it. Because of OptionalField, it then stays at
        ''' its default instead of failing the read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private defaultCheckBoxesInClosingDisclosureField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private defaultDataCallField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hideNewDocumentViewerField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hideOldDocumentGeneratorField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Text, separate from FileRate and InformantFixedPrice. None of the three rate members is
        ''' computed from another, and only InformantFixedPrice of the three is numeric.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private informantFileRateField As String
        
        ''' <summary>
        ''' Stored apart from BombDate. isBombSet may be True with BombDate Nothing, or False while
        ''' a date is held, and neither setter adjusts the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isBombSetField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Three-state. A listener told that isClientLocked changed learns only the name and must
        ''' read the property to know whether it became True, False or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isClientLockedField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isHostedInWebField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Independent of timeTrackerRate. A rate string may be present while this flag is False or
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isTimeTrackerClientField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isUsingDoxPassportField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored apart from orderMakerAgentEmails; neither requires nor changes the other. Both
        ''' lower-case members are written near the end of the XML, after every upper-case name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isUsingOrderMakerField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Independent of the upper-case CPL jacket flag. The two are set separately and written
        ''' far apart in the XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private newWayForCPLJacketLaunchField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private oldMonthlyPaymentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private orderMakerAgentEmailsField As String
        
        ''' <summary>
        ''' A nullable flag independent of the HideCriticalItems text. Setting one never changes the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private sendEmailNotificationForStandardCriticalItemsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Named like a flag but typed as a nullable Integer, so any number, or Nothing, is
        ''' accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private showERecordingInTelteNexField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private showNewDocumentManagementField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private showNotificationMessageField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private showSurveyField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private timeTrackerRateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private useClosersDocsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A nullable Boolean, unlike the plain Integer IsUsingClosingCostEstimator. The two are
        ''' separate members with different defaults, Nothing versus 0, and no link between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private useClosingCostEstimatorWebsiteField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private useOnlyIntegrityLienSearchField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private wantDocsToStayInArchiveField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This is the last element written. Among the lower-case w names, upper-case D in wantDocs
        ''' sorts before lower-case s in wants, so wantDocsToStayInArchive precedes it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private wantstheFundAsUWField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Browsable(False) hides ExtensionData from property grids. The data contract serializer
        ''' assigns it when reading a record and reads it back when writing one, which is how
        ''' members unknown to this class survive a round trip. Setting it raises no
        ''' PropertyChanged. Replacing or clearing it drops whatever unknown members were received
        ''' earlier.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored object itself, so whoever reads it shares the same
                ' unknown-member store as this record.
                Return Me.extensionDataField
            End Get
            Set
                ' Stored by reference with no change check and no PropertyChanged, unlike every
                ' other setter. Assigning another record's ExtensionData makes both records share
                ' one store, so both write the same unknown elements when serialized.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DataMember with no Name uses the property name as the XML element name, matched
        ''' case-sensitively. Renaming a property changes what it reads and writes. With no Order,
        ''' members are written in ordinal name order. That puts every upper-case name before any
        ''' lower-case one, which is why the lower-case members at the end of the class are written
        ''' last. IsRequired is left False, so a missing element leaves the backing field at its
        ''' default. The data contract serializer fills the record through these setters, so the
        ''' change checks run on receive as well. A freshly created instance has no subscribers yet,
        ''' so those events reach no one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                ' Returns a copy of the Nullable value, so changing the copy never reaches the
                ' record. Every change must go through the setter to be stored and announced.
                Return Me.ActiveField
            End Get
            Set
                ' Nullable equality treats Nothing and Nothing as equal, and Nothing against True
                ' or False as different. Nothing to False therefore raises the event, while
                ' Nothing to Nothing does not. Setting the same value again is a no-op with no
                ' notification.
                If (Me.ActiveField.Equals(value) <> true) Then
                    ' The field is written before the event is raised, so a handler that reads
                    ' Active back sees the new value. Swapping these two lines would show handlers
                    ' the old value.
                    Me.ActiveField = value
                    ' The name passed must be exactly "Active". Listeners such as data binding
                    ' match on this string, and nothing ties it to the property name, so renaming
                    ' the property means changing the string too.
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String members are reference types with Nothing as their default. Nothing and the empty
        ''' string are different values here and are stored as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AlternativeName() As String
            Get
                ' Returns the stored reference. Strings are immutable, so callers cannot alter the
                ' field through it, only replace it through the setter.
                Return Me.AlternativeNameField
            End Get
            Set
                ' String setters compare references, not text. Assigning a different String
                ' instance with the same characters still raises PropertyChanged, while assigning
                ' the very same instance, or Nothing over Nothing, does not. Handlers can
                ' therefore get a notification where the text did not change.
                If (Object.ReferenceEquals(Me.AlternativeNameField, value) <> true) Then
                    Me.AlternativeNameField = value
                    Me.RaisePropertyChanged("AlternativeName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named AreDocsInCloud. DataMember leaves EmitDefaultValue at True, so even
        ''' a Nothing value is written, as an element marked nil. This holds for every member here,
        ''' so each write carries all of them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AreDocsInCloud() As System.Nullable(Of Boolean)
            Get
                Return Me.AreDocsInCloudField
            End Get
            Set
                If (Me.AreDocsInCloudField.Equals(value) <> true) Then
                    ' Apart from this line, only a binary formatter writes the field, and it does
                    ' so directly, without reaching this setter or raising the event. The data
                    ' contract serializer does come through here.
                    Me.AreDocsInCloudField = value
                    Me.RaisePropertyChanged("AreDocsInCloud")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer, so the XML always carries a number, 0 when nothing was assigned. An
        ''' incoming nil element cannot be stored in an Integer and fails the read, whereas the
        ''' nullable members accept it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AuthTokenExpiryDays() As Integer
            Get
                Return Me.AuthTokenExpiryDaysField
            End Get
            Set
                ' Integer equality is by value, so assigning 30 over 30 raises nothing. Any
                ' change, including to 0 or to a negative number, raises the event.
                If (Me.AuthTokenExpiryDaysField.Equals(value) <> true) Then
                    ' For example, going from 30 to 0 writes 0 and raises one event. A second
                    ' assignment of 0 then finds Equals True and stops before this line.
                    Me.AuthTokenExpiryDaysField = value
                    Me.RaisePropertyChanged("AuthTokenExpiryDays")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AutoPopulateOrderExpressFields() As System.Nullable(Of Boolean)
            Get
                Return Me.AutoPopulateOrderExpressFieldsField
            End Get
            Set
                ' Equals takes an Object, so value is boxed first. A Nothing nullable boxes to a
                ' null reference, and an empty nullable's Equals(null) is True, which is how
                ' Nothing over Nothing raises no event.
                If (Me.AutoPopulateOrderExpressFieldsField.Equals(value) <> true) Then
                    Me.AutoPopulateOrderExpressFieldsField = value
                    Me.RaisePropertyChanged("AutoPopulateOrderExpressFields")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On a new record, assigning True moves Nothing to True and raises once. Assigning True
        ''' again raises nothing. Assigning Nothing afterwards raises once more, since Nothing
        ''' against True counts as a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AutoUpdate() As System.Nullable(Of Boolean)
            Get
                Return Me.AutoUpdateField
            End Get
            Set
                If (Me.AutoUpdateField.Equals(value) <> true) Then
                    Me.AutoUpdateField = value
                    Me.RaisePropertyChanged("AutoUpdate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BillableClient() As System.Nullable(Of Boolean)
            Get
                Return Me.BillableClientField
            End Get
            Set
                If (Me.BillableClientField.Equals(value) <> true) Then
                    Me.BillableClientField = value
                    Me.RaisePropertyChanged("BillableClient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BombDate() As System.Nullable(Of Date)
            Get
                ' Returns a copy of the Nullable(Of Date). Date is a value type, so callers cannot
                ' change the stored date through the result.
                Return Me.BombDateField
            End Get
            Set
                ' Date equality compares the tick count only and ignores Kind. Assigning the same
                ' tick count with a different Kind (Utc, Local or Unspecified) counts as no
                ' change: the field keeps the earlier Kind and no event is raised. Nothing against
                ' any date counts as a change.
                If (Me.BombDateField.Equals(value) <> true) Then
                    Me.BombDateField = value
                    Me.RaisePropertyChanged("BombDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The doubled capital C sorts before Ca in ordinal order, so CCReconAmount is the first C
        ''' element, written before CanGetUpdates even though that looks out of place
        ''' alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCReconAmount() As String
            Get
                Return Me.CCReconAmountField
            End Get
            Set
                ' Same reference rule as every string setter. Assigning "0" over a separate "0"
                ' instance raises the event even though the amount text is identical.
                If (Object.ReferenceEquals(Me.CCReconAmountField, value) <> true) Then
                    ' A caller that wants no event for unchanged text has to compare with
                    ' String.Equals before assigning, because this check sees only references.
                    Me.CCReconAmountField = value
                    Me.RaisePropertyChanged("CCReconAmount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Boolean, so the XML always carries true or false, and a nil element sent for it
        ''' cannot be read into a Boolean.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CanGetUpdates() As Boolean
            Get
                Return Me.CanGetUpdatesField
            End Get
            Set
                ' Because the field is a plain Boolean, True to False and back each raise one
                ' event. There is no third state, so "not sent" cannot be represented.
                If (Me.CanGetUpdatesField.Equals(value) <> true) Then
                    Me.CanGetUpdatesField = value
                    Me.RaisePropertyChanged("CanGetUpdates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CheckWriting() As System.Nullable(Of Boolean)
            Get
                Return Me.CheckWritingField
            End Get
            Set
                ' For example, with False stored and Nothing assigned, Nothing boxes to a null
                ' reference and False.Equals(null) is False. The field becomes Nothing, and one
                ' event names CheckWriting.
                If (Me.CheckWritingField.Equals(value) <> true) Then
                    Me.CheckWritingField = value
                    Me.RaisePropertyChanged("CheckWriting")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Two assignments of the same string literal share one interned instance, so the second
        ''' raises nothing. Text built at run time, by concatenation or from input, is a new
        ''' instance and raises again even when it is equal.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientDBID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientDBIDField
            End Get
            Set
                ' Nullable Integer equality treats Nothing and 0 as different. Clearing ClientDBID
                ' to Nothing from 0 raises the event, and so does going from Nothing to 0.
                If (Me.ClientDBIDField.Equals(value) <> true) Then
                    Me.ClientDBIDField = value
                    Me.RaisePropertyChanged("ClientDBID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set
                ' A record that starts with ClientId 0 and is assigned 0 raises no event, because
                ' the value did not change.
                If (Me.ClientIdField.Equals(value) <> true) Then
                    ' For example, a new record holds 0. Assigning 57 makes Equals False, so the
                    ' field becomes 57 and one ClientId event follows. Assigning 57 again stops at
                    ' the If above.
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientName() As String
            Get
                Return Me.ClientNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientNameField, value) <> true) Then
                    Me.ClientNameField = value
                    Me.RaisePropertyChanged("ClientName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ClientNo sorts after ClientName (a before o) and before ClientNumberWithoutAlphabets (o
        ''' before u), so the three sit together in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientNo() As String
            Get
                Return Me.ClientNoField
            End Get
            Set
                ' ClientNo is text and compared by reference. A number-like "00123" and "123" are
                ' different values here, and neither is checked against ClientId.
                If (Object.ReferenceEquals(Me.ClientNoField, value) <> true) Then
                    Me.ClientNoField = value
                    Me.RaisePropertyChanged("ClientNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientNumberWithoutAlphabets() As System.Nullable(Of Integer)
            Get
                Return Me.ClientNumberWithoutAlphabetsField
            End Get
            Set
                If (Me.ClientNumberWithoutAlphabetsField.Equals(value) <> true) Then
                    Me.ClientNumberWithoutAlphabetsField = value
                    Me.RaisePropertyChanged("ClientNumberWithoutAlphabets")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientRelatedTo() As String
            Get
                Return Me.ClientRelatedToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientRelatedToField, value) <> true) Then
                    Me.ClientRelatedToField = value
                    Me.RaisePropertyChanged("ClientRelatedTo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The capitals in SMTP sort before the lower-case i of Since, so both SMTP members are
        ''' written before ClientSince.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientSMTPEmailAddress() As String
            Get
                Return Me.ClientSMTPEmailAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientSMTPEmailAddressField, value) <> true) Then
                    Me.ClientSMTPEmailAddressField = value
                    Me.RaisePropertyChanged("ClientSMTPEmailAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientSMTPEmailPassword() As String
            Get
                Return Me.ClientSMTPEmailPasswordField
            End Get
            Set
                ' Assigned and returned as given. The event raised here names
                ' "ClientSMTPEmailPassword" and does not include the value.
                If (Object.ReferenceEquals(Me.ClientSMTPEmailPasswordField, value) <> true) Then
                    Me.ClientSMTPEmailPasswordField = value
                    Me.RaisePropertyChanged("ClientSMTPEmailPassword")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientSince() As String
            Get
                Return Me.ClientSinceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientSinceField, value) <> true) Then
                    Me.ClientSinceField = value
                    Me.RaisePropertyChanged("ClientSince")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientType() As Integer
            Get
                Return Me.ClientTypeField
            End Get
            Set
                If (Me.ClientTypeField.Equals(value) <> true) Then
                    Me.ClientTypeField = value
                    Me.RaisePropertyChanged("ClientType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TelteNexVersion() As String
            Get
                Return Me.TelteNexVersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TelteNexVersionField, value) <> true) Then
                    Me.TelteNexVersionField = value
                    Me.RaisePropertyChanged("TelteNexVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClosingCostEstimatorAgentEmails() As String
            Get
                Return Me.ClosingCostEstimatorAgentEmailsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClosingCostEstimatorAgentEmailsField, value) <> true) Then
                    Me.ClosingCostEstimatorAgentEmailsField = value
                    Me.RaisePropertyChanged("ClosingCostEstimatorAgentEmails")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClosingCostEstimatorOfficeEmail() As String
            Get
                Return Me.ClosingCostEstimatorOfficeEmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClosingCostEstimatorOfficeEmailField, value) <> true) Then
                    Me.ClosingCostEstimatorOfficeEmailField = value
                    Me.RaisePropertyChanged("ClosingCostEstimatorOfficeEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClosingCostEstimatorUserCount() As System.Nullable(Of Integer)
            Get
                Return Me.ClosingCostEstimatorUserCountField
            End Get
            Set
                ' Nothing and 0 are distinct for this count, and changing between them raises the
                ' event. The plain-Integer Current and Max counts have no such third state.
                If (Me.ClosingCostEstimatorUserCountField.Equals(value) <> true) Then
                    Me.ClosingCostEstimatorUserCountField = value
                    Me.RaisePropertyChanged("ClosingCostEstimatorUserCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClosingCostEstimatorWebsiteFee() As String
            Get
                Return Me.ClosingCostEstimatorWebsiteFeeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClosingCostEstimatorWebsiteFeeField, value) <> true) Then
                    Me.ClosingCostEstimatorWebsiteFeeField = value
                    Me.RaisePropertyChanged("ClosingCostEstimatorWebsiteFee")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property County() As String
            Get
                Return Me.CountyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CountyField, value) <> true) Then
                    Me.CountyField = value
                    Me.RaisePropertyChanged("County")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CurrentClosingCostEstimatorUserCount() As Integer
            Get
                Return Me.CurrentClosingCostEstimatorUserCountField
            End Get
            Set
                ' No comparison with MaxClosingCostEstimatorUserCount happens here. Any Integer,
                ' including one above the maximum, is stored and announced.
                If (Me.CurrentClosingCostEstimatorUserCountField.Equals(value) <> true) Then
                    Me.CurrentClosingCostEstimatorUserCountField = value
                    Me.RaisePropertyChanged("CurrentClosingCostEstimatorUserCount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DBF in capitals sorts before Da, so DBFLocation is the first D element, ahead of
        ''' DataCall.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DBFLocation() As String
            Get
                Return Me.DBFLocationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DBFLocationField, value) <> true) Then
                    Me.DBFLocationField = value
                    Me.RaisePropertyChanged("DBFLocation")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Data sorts before Date, so DataCall is written before DateCreated and DateModified, and
        ''' DateCreated precedes DateModified because C precedes M.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataCall() As System.Nullable(Of Boolean)
            Get
                Return Me.DataCallField
            End Get
            Set
                If (Me.DataCallField.Equals(value) <> true) Then
                    Me.DataCallField = value
                    Me.RaisePropertyChanged("DataCall")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Comparing a Nothing date in VB gives Nothing, so DateCreated &lt; someDate is treated as
        ''' False by an If when no date is held. An unset date therefore fails both "before" and
        ''' "after" tests.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateCreated() As System.Nullable(Of Date)
            Get
                Return Me.DateCreatedField
            End Get
            Set
                ' Like every date member, equality ignores Kind, so only a different tick count or
                ' a change to or from Nothing raises the event.
                If (Me.DateCreatedField.Equals(value) <> true) Then
                    Me.DateCreatedField = value
                    Me.RaisePropertyChanged("DateCreated")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DateModified() As System.Nullable(Of Date)
            Get
                Return Me.DateModifiedField
            End Get
            Set
                ' Only direct assignment or deserialization changes DateModified. Other setters in
                ' this class never update it.
                If (Me.DateModifiedField.Equals(value) <> true) Then
                    Me.DateModifiedField = value
                    Me.RaisePropertyChanged("DateModified")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplayCheckdownUpdateButtons() As System.Nullable(Of Boolean)
            Get
                Return Me.DisplayCheckdownUpdateButtonsField
            End Get
            Set
                If (Me.DisplayCheckdownUpdateButtonsField.Equals(value) <> true) Then
                    Me.DisplayCheckdownUpdateButtonsField = value
                    Me.RaisePropertyChanged("DisplayCheckdownUpdateButtons")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentLocation() As String
            Get
                Return Me.DocumentLocationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentLocationField, value) <> true) Then
                    Me.DocumentLocationField = value
                    Me.RaisePropertyChanged("DocumentLocation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DoesClientDoTitleSearch() As System.Nullable(Of Boolean)
            Get
                Return Me.DoesClientDoTitleSearchField
            End Get
            Set
                If (Me.DoesClientDoTitleSearchField.Equals(value) <> true) Then
                    Me.DoesClientDoTitleSearchField = value
                    Me.RaisePropertyChanged("DoesClientDoTitleSearch")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ERecording with a capital R sorts before Email, so this is the first E element in the
        ''' XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ERecordingPartner() As String
            Get
                Return Me.ERecordingPartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ERecordingPartnerField, value) <> true) Then
                    Me.ERecordingPartnerField = value
                    Me.RaisePropertyChanged("ERecordingPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAddressForAncillaryUserCreation() As String
            Get
                Return Me.EmailAddressForAncillaryUserCreationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAddressForAncillaryUserCreationField, value) <> true) Then
                    Me.EmailAddressForAncillaryUserCreationField = value
                    Me.RaisePropertyChanged("EmailAddressForAncillaryUserCreation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAddressForTitlePlantOrderAcceptance() As String
            Get
                Return Me.EmailAddressForTitlePlantOrderAcceptanceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAddressForTitlePlantOrderAcceptanceField, value) <> true) Then
                    Me.EmailAddressForTitlePlantOrderAcceptanceField = value
                    Me.RaisePropertyChanged("EmailAddressForTitlePlantOrderAcceptance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAddressForTitlePlantOrderCompletion() As String
            Get
                Return Me.EmailAddressForTitlePlantOrderCompletionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAddressForTitlePlantOrderCompletionField, value) <> true) Then
                    Me.EmailAddressForTitlePlantOrderCompletionField = value
                    Me.RaisePropertyChanged("EmailAddressForTitlePlantOrderCompletion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailOrderNotificationList() As System.Nullable(Of Boolean)
            Get
                Return Me.EmailOrderNotificationListField
            End Get
            Set
                If (Me.EmailOrderNotificationListField.Equals(value) <> true) Then
                    Me.EmailOrderNotificationListField = value
                    Me.RaisePropertyChanged("EmailOrderNotificationList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailSpecificOrderExpressPerson() As System.Nullable(Of Boolean)
            Get
                Return Me.EmailSpecificOrderExpressPersonField
            End Get
            Set
                If (Me.EmailSpecificOrderExpressPersonField.Equals(value) <> true) Then
                    Me.EmailSpecificOrderExpressPersonField = value
                    Me.RaisePropertyChanged("EmailSpecificOrderExpressPerson")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EnableWorkFlow() As System.Nullable(Of Integer)
            Get
                Return Me.EnableWorkFlowField
            End Get
            Set
                ' Any Integer, negative ones included, is stored. Nothing to 0 counts as a change
                ' and raises the event.
                If (Me.EnableWorkFlowField.Equals(value) <> true) Then
                    Me.EnableWorkFlowField = value
                    Me.RaisePropertyChanged("EnableWorkFlow")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ExactaLienClientId() As String
            Get
                Return Me.ExactaLienClientIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExactaLienClientIdField, value) <> true) Then
                    Me.ExactaLienClientIdField = value
                    Me.RaisePropertyChanged("ExactaLienClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FaxNumber() As String
            Get
                Return Me.FaxNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxNumberField, value) <> true) Then
                    Me.FaxNumberField = value
                    Me.RaisePropertyChanged("FaxNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FeatureFail() As System.Nullable(Of Boolean)
            Get
                Return Me.FeatureFailField
            End Get
            Set
                If (Me.FeatureFailField.Equals(value) <> true) Then
                    Me.FeatureFailField = value
                    Me.RaisePropertyChanged("FeatureFail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileRate() As String
            Get
                Return Me.FileRateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileRateField, value) <> true) Then
                    ' For example, with "5" stored, assigning "5.0" finds different references and
                    ' different text, so the field becomes "5.0" and FileRate is announced.
                    ' Numeric sameness is never considered.
                    Me.FileRateField = value
                    Me.RaisePropertyChanged("FileRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FlipCashDealRate() As String
            Get
                Return Me.FlipCashDealRateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FlipCashDealRateField, value) <> true) Then
                    Me.FlipCashDealRateField = value
                    Me.RaisePropertyChanged("FlipCashDealRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HasFlipCashDeals() As System.Nullable(Of Boolean)
            Get
                Return Me.HasFlipCashDealsField
            End Get
            Set
                If (Me.HasFlipCashDealsField.Equals(value) <> true) Then
                    Me.HasFlipCashDealsField = value
                    Me.RaisePropertyChanged("HasFlipCashDeals")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HasInformantAccess() As System.Nullable(Of Boolean)
            Get
                Return Me.HasInformantAccessField
            End Get
            Set
                If (Me.HasInformantAccessField.Equals(value) <> true) Then
                    Me.HasInformantAccessField = value
                    Me.RaisePropertyChanged("HasInformantAccess")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The combined member is not derived from HideCriticalItems and HideTrackingItems. Each of
        ''' the three strings is set and announced on its own, so a listener sees no event for the
        ''' combined one when the separate ones change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HideCriticalAndTrackingItems() As String
            Get
                Return Me.HideCriticalAndTrackingItemsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HideCriticalAndTrackingItemsField, value) <> true) Then
                    Me.HideCriticalAndTrackingItemsField = value
                    Me.RaisePropertyChanged("HideCriticalAndTrackingItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HideCriticalItems() As String
            Get
                Return Me.HideCriticalItemsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HideCriticalItemsField, value) <> true) Then
                    Me.HideCriticalItemsField = value
                    Me.RaisePropertyChanged("HideCriticalItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HideTrackingItems() As String
            Get
                Return Me.HideTrackingItemsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HideTrackingItemsField, value) <> true) Then
                    Me.HideTrackingItemsField = value
                    Me.RaisePropertyChanged("HideTrackingItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HideTrackingItemsOperator() As String
            Get
                Return Me.HideTrackingItemsOperatorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HideTrackingItemsOperatorField, value) <> true) Then
                    Me.HideTrackingItemsOperatorField = value
                    Me.RaisePropertyChanged("HideTrackingItemsOperator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property History() As System.Nullable(Of Boolean)
            Get
                Return Me.HistoryField
            End Get
            Set
                If (Me.HistoryField.Equals(value) <> true) Then
                    Me.HistoryField = value
                    Me.RaisePropertyChanged("History")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IgnoreRegistrationSettings() As System.Nullable(Of Boolean)
            Get
                Return Me.IgnoreRegistrationSettingsField
            End Get
            Set
                If (Me.IgnoreRegistrationSettingsField.Equals(value) <> true) Then
                    Me.IgnoreRegistrationSettingsField = value
                    Me.RaisePropertyChanged("IgnoreRegistrationSettings")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ImportExport() As System.Nullable(Of Boolean)
            Get
                Return Me.ImportExportField
            End Get
            Set
                If (Me.ImportExportField.Equals(value) <> true) Then
                    Me.ImportExportField = value
                    Me.RaisePropertyChanged("ImportExport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IncludeEmailInDocViewer() As System.Nullable(Of Boolean)
            Get
                Return Me.IncludeEmailInDocViewerField
            End Get
            Set
                If (Me.IncludeEmailInDocViewerField.Equals(value) <> true) Then
                    Me.IncludeEmailInDocViewerField = value
                    Me.RaisePropertyChanged("IncludeEmailInDocViewer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InformantAgentEmails() As String
            Get
                Return Me.InformantAgentEmailsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InformantAgentEmailsField, value) <> true) Then
                    Me.InformantAgentEmailsField = value
                    Me.RaisePropertyChanged("InformantAgentEmails")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML double. NaN and the infinities are written as NaN, INF and -INF, so
        ''' any Double assigned here can be serialized, and a nil element restores Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InformantFixedPrice() As System.Nullable(Of Double)
            Get
                Return Me.InformantFixedPriceField
            End Get
            Set
                ' Double equality treats NaN as equal to NaN, so assigning NaN again raises
                ' nothing. It also treats 0.0 and -0.0 as equal, so switching between them raises
                ' nothing and keeps the earlier sign. Nothing against any number counts as a
                ' change.
                If (Me.InformantFixedPriceField.Equals(value) <> true) Then
                    ' For example, with 0.3 stored, assigning 0.1 + 0.2 yields a sum that is not
                    ' exactly 0.3 as a Double. Equals is False, so the field changes and an event
                    ' fires, even though the two values look the same when rounded for display.
                    Me.InformantFixedPriceField = value
                    Me.RaisePropertyChanged("InformantFixedPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InformantForCustomersOnly() As System.Nullable(Of Boolean)
            Get
                Return Me.InformantForCustomersOnlyField
            End Get
            Set
                If (Me.InformantForCustomersOnlyField.Equals(value) <> true) Then
                    Me.InformantForCustomersOnlyField = value
                    Me.RaisePropertyChanged("InformantForCustomersOnly")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InformantForCustomersOnlyPrice() As String
            Get
                Return Me.InformantForCustomersOnlyPriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InformantForCustomersOnlyPriceField, value) <> true) Then
                    Me.InformantForCustomersOnlyPriceField = value
                    Me.RaisePropertyChanged("InformantForCustomersOnlyPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Invoicing() As System.Nullable(Of Boolean)
            Get
                Return Me.InvoicingField
            End Get
            Set
                If (Me.InvoicingField.Equals(value) <> true) Then
                    Me.InvoicingField = value
                    Me.RaisePropertyChanged("Invoicing")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingClosingCostEstimator() As Integer
            Get
                Return Me.IsUsingClosingCostEstimatorField
            End Get
            Set
                ' The check is Integer equality, so 1 to 2 raises the event even though both may
                ' be read as "in use" elsewhere.
                If (Me.IsUsingClosingCostEstimatorField.Equals(value) <> true) Then
                    Me.IsUsingClosingCostEstimatorField = value
                    Me.RaisePropertyChanged("IsUsingClosingCostEstimator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingDoxMover() As System.Nullable(Of Boolean)
            Get
                Return Me.IsUsingDoxMoverField
            End Get
            Set
                If (Me.IsUsingDoxMoverField.Equals(value) <> true) Then
                    Me.IsUsingDoxMoverField = value
                    Me.RaisePropertyChanged("IsUsingDoxMover")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingInformant() As Integer
            Get
                Return Me.IsUsingInformantField
            End Get
            Set
                ' Same plain-Integer rule as IsUsingClosingCostEstimator; absent and 0 are
                ' indistinguishable.
                If (Me.IsUsingInformantField.Equals(value) <> true) Then
                    Me.IsUsingInformantField = value
                    Me.RaisePropertyChanged("IsUsingInformant")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingInformantLite() As System.Nullable(Of Boolean)
            Get
                Return Me.IsUsingInformantLiteField
            End Get
            Set
                If (Me.IsUsingInformantLiteField.Equals(value) <> true) Then
                    Me.IsUsingInformantLiteField = value
                    Me.RaisePropertyChanged("IsUsingInformantLite")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingNotaryLoop() As System.Nullable(Of Boolean)
            Get
                Return Me.IsUsingNotaryLoopField
            End Get
            Set
                If (Me.IsUsingNotaryLoopField.Equals(value) <> true) Then
                    Me.IsUsingNotaryLoopField = value
                    Me.RaisePropertyChanged("IsUsingNotaryLoop")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsUsingPayoffTracking() As System.Nullable(Of Boolean)
            Get
                Return Me.IsUsingPayoffTrackingField
            End Get
            Set
                If (Me.IsUsingPayoffTrackingField.Equals(value) <> true) Then
                    Me.IsUsingPayoffTrackingField = value
                    Me.RaisePropertyChanged("IsUsingPayoffTracking")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LaunchBrowserFromTelteNex() As System.Nullable(Of Boolean)
            Get
                Return Me.LaunchBrowserFromTelteNexField
            End Get
            Set
                If (Me.LaunchBrowserFromTelteNexField.Equals(value) <> true) Then
                    Me.LaunchBrowserFromTelteNexField = value
                    Me.RaisePropertyChanged("LaunchBrowserFromTelteNex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenceExpire() As System.Nullable(Of Date)
            Get
                Return Me.LicenceExpireField
            End Get
            Set
                ' LicenceExpire is stored as given. Nothing in this class compares it with the
                ' current date or updates LicenseExpired from it. Spelling differs from the
                ' License members, and both spellings are wire names that must stay as they are.
                If (Me.LicenceExpireField.Equals(value) <> true) Then
                    Me.LicenceExpireField = value
                    Me.RaisePropertyChanged("LicenceExpire")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenseExpirationMessage() As String
            Get
                Return Me.LicenseExpirationMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LicenseExpirationMessageField, value) <> true) Then
                    Me.LicenseExpirationMessageField = value
                    Me.RaisePropertyChanged("LicenseExpirationMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LicenseExpired() As Boolean
            Get
                Return Me.LicenseExpiredField
            End Get
            Set
                ' Setting this flag does not change LicenceExpire or LicenseExpirationMessage.
                ' Each of the three is announced only when it is itself assigned.
                If (Me.LicenseExpiredField.Equals(value) <> true) Then
                    Me.LicenseExpiredField = value
                    Me.RaisePropertyChanged("LicenseExpired")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LienSearchFeePayableByForCD() As String
            Get
                Return Me.LienSearchFeePayableByForCDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LienSearchFeePayableByForCDField, value) <> true) Then
                    Me.LienSearchFeePayableByForCDField = value
                    Me.RaisePropertyChanged("LienSearchFeePayableByForCD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LienSearchFeePayableByForHUD() As String
            Get
                Return Me.LienSearchFeePayableByForHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LienSearchFeePayableByForHUDField, value) <> true) Then
                    Me.LienSearchFeePayableByForHUDField = value
                    Me.RaisePropertyChanged("LienSearchFeePayableByForHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LienSearchPartner() As String
            Get
                Return Me.LienSearchPartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LienSearchPartnerField, value) <> true) Then
                    Me.LienSearchPartnerField = value
                    Me.RaisePropertyChanged("LienSearchPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MELandOrganizationID() As String
            Get
                Return Me.MELandOrganizationIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MELandOrganizationIDField, value) <> true) Then
                    Me.MELandOrganizationIDField = value
                    Me.RaisePropertyChanged("MELandOrganizationID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MainOfficeID() As System.Nullable(Of Integer)
            Get
                Return Me.MainOfficeIDField
            End Get
            Set
                If (Me.MainOfficeIDField.Equals(value) <> true) Then
                    Me.MainOfficeIDField = value
                    Me.RaisePropertyChanged("MainOfficeID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MakeRedVisionFail() As System.Nullable(Of Boolean)
            Get
                Return Me.MakeRedVisionFailField
            End Get
            Set
                If (Me.MakeRedVisionFailField.Equals(value) <> true) Then
                    Me.MakeRedVisionFailField = value
                    Me.RaisePropertyChanged("MakeRedVisionFail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MaxClosingCostEstimatorUserCount() As Integer
            Get
                Return Me.MaxClosingCostEstimatorUserCountField
            End Get
            Set
                ' Stored without comparison to the current count, so lowering the maximum below
                ' CurrentClosingCostEstimatorUserCount is accepted.
                If (Me.MaxClosingCostEstimatorUserCountField.Equals(value) <> true) Then
                    Me.MaxClosingCostEstimatorUserCountField = value
                    Me.RaisePropertyChanged("MaxClosingCostEstimatorUserCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifiedBy() As String
            Get
                Return Me.ModifiedByField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModifiedByField, value) <> true) Then
                    Me.ModifiedByField = value
                    Me.RaisePropertyChanged("ModifiedBy")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The data contract serializer reads elements in its expected order. An element met out of
        ''' that order is not assigned to its property; because this class implements
        ''' IExtensibleDataObject, it is kept in ExtensionData instead. A sender must therefore emit
        ''' this member in its ordinal position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PRIBETORBranchAgencyNumber() As String
            Get
                Return Me.PRIBETORBranchAgencyNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PRIBETORBranchAgencyNumberField, value) <> true) Then
                    Me.PRIBETORBranchAgencyNumberField = value
                    Me.RaisePropertyChanged("PRIBETORBranchAgencyNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NewMonthlyPayment() As String
            Get
                Return Me.NewMonthlyPaymentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NewMonthlyPaymentField, value) <> true) Then
                    Me.NewMonthlyPaymentField = value
                    Me.RaisePropertyChanged("NewMonthlyPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NewReconPayment() As String
            Get
                Return Me.NewReconPaymentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NewReconPaymentField, value) <> true) Then
                    Me.NewReconPaymentField = value
                    Me.RaisePropertyChanged("NewReconPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NewlyUsingChecksFromCC() As System.Nullable(Of Boolean)
            Get
                Return Me.NewlyUsingChecksFromCCField
            End Get
            Set
                If (Me.NewlyUsingChecksFromCCField.Equals(value) <> true) Then
                    Me.NewlyUsingChecksFromCCField = value
                    Me.RaisePropertyChanged("NewlyUsingChecksFromCC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotaryLoopRate() As System.Nullable(Of Integer)
            Get
                Return Me.NotaryLoopRateField
            End Get
            Set
                ' A whole-number rate. Nothing and 0 differ, and moving between them raises the
                ' event.
                If (Me.NotaryLoopRateField.Equals(value) <> true) Then
                    Me.NotaryLoopRateField = value
                    Me.RaisePropertyChanged("NotaryLoopRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotificationMessage() As String
            Get
                Return Me.NotificationMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NotificationMessageField, value) <> true) Then
                    Me.NotificationMessageField = value
                    Me.RaisePropertyChanged("NotificationMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OfficeType() As Integer
            Get
                Return Me.OfficeTypeField
            End Get
            Set
                ' For example, a new record holds 0, so assigning 0 does nothing. Assigning 3
                ' writes 3 and announces OfficeType, and a later assignment of -3 is stored just
                ' as readily.
                If (Me.OfficeTypeField.Equals(value) <> true) Then
                    Me.OfficeTypeField = value
                    Me.RaisePropertyChanged("OfficeType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OldReconPayment() As String
            Get
                Return Me.OldReconPaymentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OldReconPaymentField, value) <> true) Then
                    Me.OldReconPaymentField = value
                    Me.RaisePropertyChanged("OldReconPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OldRepublicAgentID() As String
            Get
                Return Me.OldRepublicAgentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OldRepublicAgentIDField, value) <> true) Then
                    Me.OldRepublicAgentIDField = value
                    Me.RaisePropertyChanged("OldRepublicAgentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Order1099FromCC() As System.Nullable(Of Boolean)
            Get
                Return Me.Order1099FromCCField
            End Get
            Set
                If (Me.Order1099FromCCField.Equals(value) <> true) Then
                    Me.Order1099FromCCField = value
                    Me.RaisePropertyChanged("Order1099FromCC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderCheckStockFromCC() As System.Nullable(Of Boolean)
            Get
                Return Me.OrderCheckStockFromCCField
            End Get
            Set
                If (Me.OrderCheckStockFromCCField.Equals(value) <> true) Then
                    Me.OrderCheckStockFromCCField = value
                    Me.RaisePropertyChanged("OrderCheckStockFromCC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderChecksFromCC() As System.Nullable(Of Boolean)
            Get
                Return Me.OrderChecksFromCCField
            End Get
            Set
                If (Me.OrderChecksFromCCField.Equals(value) <> true) Then
                    Me.OrderChecksFromCCField = value
                    Me.RaisePropertyChanged("OrderChecksFromCC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderDepositsFromCC() As System.Nullable(Of Boolean)
            Get
                Return Me.OrderDepositsFromCCField
            End Get
            Set
                If (Me.OrderDepositsFromCCField.Equals(value) <> true) Then
                    Me.OrderDepositsFromCCField = value
                    Me.RaisePropertyChanged("OrderDepositsFromCC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderExpressVisibleForSponsorsOnly() As System.Nullable(Of Boolean)
            Get
                Return Me.OrderExpressVisibleForSponsorsOnlyField
            End Get
            Set
                If (Me.OrderExpressVisibleForSponsorsOnlyField.Equals(value) <> true) Then
                    Me.OrderExpressVisibleForSponsorsOnlyField = value
                    Me.RaisePropertyChanged("OrderExpressVisibleForSponsorsOnly")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PerFileMaintenanceRate() As System.Nullable(Of Integer)
            Get
                Return Me.PerFileMaintenanceRateField
            End Get
            Set
                ' Same whole-number and Nothing rules as NotaryLoopRate.
                If (Me.PerFileMaintenanceRateField.Equals(value) <> true) Then
                    Me.PerFileMaintenanceRateField = value
                    Me.RaisePropertyChanged("PerFileMaintenanceRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PhoneNumber() As String
            Get
                Return Me.PhoneNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneNumberField, value) <> true) Then
                    Me.PhoneNumberField = value
                    Me.RaisePropertyChanged("PhoneNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PreviousSoftware() As String
            Get
                Return Me.PreviousSoftwareField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PreviousSoftwareField, value) <> true) Then
                    Me.PreviousSoftwareField = value
                    Me.RaisePropertyChanged("PreviousSoftware")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PurchaseThirdParty() As System.Nullable(Of Boolean)
            Get
                Return Me.PurchaseThirdPartyField
            End Get
            Set
                If (Me.PurchaseThirdPartyField.Equals(value) <> true) Then
                    Me.PurchaseThirdPartyField = value
                    Me.RaisePropertyChanged("PurchaseThirdParty")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReadOnlyUserCount() As System.Nullable(Of Integer)
            Get
                Return Me.ReadOnlyUserCountField
            End Get
            Set
                If (Me.ReadOnlyUserCountField.Equals(value) <> true) Then
                    Me.ReadOnlyUserCountField = value
                    Me.RaisePropertyChanged("ReadOnlyUserCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegisterUsersForRateEstimator() As String
            Get
                Return Me.RegisterUsersForRateEstimatorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegisterUsersForRateEstimatorField, value) <> true) Then
                    Me.RegisterUsersForRateEstimatorField = value
                    Me.RaisePropertyChanged("RegisterUsersForRateEstimator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SaveDocBytesForC2C() As System.Nullable(Of Boolean)
            Get
                Return Me.SaveDocBytesForC2CField
            End Get
            Set
                If (Me.SaveDocBytesForC2CField.Equals(value) <> true) Then
                    Me.SaveDocBytesForC2CField = value
                    Me.RaisePropertyChanged("SaveDocBytesForC2C")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ScrambledClientNumber() As System.Nullable(Of Integer)
            Get
                Return Me.ScrambledClientNumberField
            End Get
            Set
                If (Me.ScrambledClientNumberField.Equals(value) <> true) Then
                    Me.ScrambledClientNumberField = value
                    Me.RaisePropertyChanged("ScrambledClientNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ScrambledClientNumberWithAlphabets() As String
            Get
                Return Me.ScrambledClientNumberWithAlphabetsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ScrambledClientNumberWithAlphabetsField, value) <> true) Then
                    Me.ScrambledClientNumberWithAlphabetsField = value
                    Me.RaisePropertyChanged("ScrambledClientNumberWithAlphabets")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecretCode1() As String
            Get
                Return Me.SecretCode1Field
            End Get
            Set
                ' Held and serialized exactly as assigned. The event carries only the name
                ' "SecretCode1".
                If (Object.ReferenceEquals(Me.SecretCode1Field, value) <> true) Then
                    Me.SecretCode1Field = value
                    Me.RaisePropertyChanged("SecretCode1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecretCode2() As String
            Get
                Return Me.SecretCode2Field
            End Get
            Set
                ' Same handling as SecretCode1. The two codes are independent, and nothing here
                ' compares or combines them.
                If (Object.ReferenceEquals(Me.SecretCode2Field, value) <> true) Then
                    Me.SecretCode2Field = value
                    Me.RaisePropertyChanged("SecretCode2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SectionWithLienSearchFeeForCD() As String
            Get
                Return Me.SectionWithLienSearchFeeForCDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SectionWithLienSearchFeeForCDField, value) <> true) Then
                    Me.SectionWithLienSearchFeeForCDField = value
                    Me.RaisePropertyChanged("SectionWithLienSearchFeeForCD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SectionWithLienSearchFeeForHUD() As String
            Get
                Return Me.SectionWithLienSearchFeeForHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SectionWithLienSearchFeeForHUDField, value) <> true) Then
                    Me.SectionWithLienSearchFeeForHUDField = value
                    Me.RaisePropertyChanged("SectionWithLienSearchFeeForHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SecureEmail() As Boolean
            Get
                Return Me.SecureEmailField
            End Get
            Set
                ' Plain Boolean: there is no "unset" state, and a missing element reads as False.
                If (Me.SecureEmailField.Equals(value) <> true) Then
                    Me.SecureEmailField = value
                    Me.RaisePropertyChanged("SecureEmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ServerUpdated() As Boolean
            Get
                Return Me.ServerUpdatedField
            End Get
            Set
                ' Plain Boolean like SecureEmail. A value received from the service stays as
                ' received until it is assigned again.
                If (Me.ServerUpdatedField.Equals(value) <> true) Then
                    Me.ServerUpdatedField = value
                    Me.RaisePropertyChanged("ServerUpdated")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SetUserCount() As String
            Get
                Return Me.SetUserCountField
            End Get
            Set
                ' Text, not a number. "5" and "05" are different values here, and SetUserCount is
                ' not parsed into UserCount.
                If (Object.ReferenceEquals(Me.SetUserCountField, value) <> true) Then
                    Me.SetUserCountField = value
                    Me.RaisePropertyChanged("SetUserCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Settlement() As System.Nullable(Of Boolean)
            Get
                Return Me.SettlementField
            End Get
            Set
                If (Me.SettlementField.Equals(value) <> true) Then
                    Me.SettlementField = value
                    Me.RaisePropertyChanged("Settlement")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShouldAcceptTermsOfUse() As System.Nullable(Of Boolean)
            Get
                Return Me.ShouldAcceptTermsOfUseField
            End Get
            Set
                If (Me.ShouldAcceptTermsOfUseField.Equals(value) <> true) Then
                    Me.ShouldAcceptTermsOfUseField = value
                    Me.RaisePropertyChanged("ShouldAcceptTermsOfUse")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowBringDownForTitleWaveOrders() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowBringDownForTitleWaveOrdersField
            End Get
            Set
                If (Me.ShowBringDownForTitleWaveOrdersField.Equals(value) <> true) Then
                    Me.ShowBringDownForTitleWaveOrdersField = value
                    Me.RaisePropertyChanged("ShowBringDownForTitleWaveOrders")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowTelteNexInImportExport() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowTelteNexInImportExportField
            End Get
            Set
                If (Me.ShowTelteNexInImportExportField.Equals(value) <> true) Then
                    Me.ShowTelteNexInImportExportField = value
                    Me.RaisePropertyChanged("ShowTelteNexInImportExport")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because each flag raises its own event, a handler that refreshes a whole panel receives
        ''' one notification for every flag that actually changed, and none for flags assigned their
        ''' current value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowDashboard() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowDashboardField
            End Get
            Set
                If (Me.ShowDashboardField.Equals(value) <> true) Then
                    Me.ShowDashboardField = value
                    Me.RaisePropertyChanged("ShowDashboard")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowFedex() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowFedexField
            End Get
            Set
                If (Me.ShowFedexField.Equals(value) <> true) Then
                    Me.ShowFedexField = value
                    Me.RaisePropertyChanged("ShowFedex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowJalsaLorRemittance() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowJalsaLorRemittanceField
            End Get
            Set
                If (Me.ShowJalsaLorRemittanceField.Equals(value) <> true) Then
                    Me.ShowJalsaLorRemittanceField = value
                    Me.RaisePropertyChanged("ShowJalsaLorRemittance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowGooglePropAddress() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowGooglePropAddressField
            End Get
            Set
                If (Me.ShowGooglePropAddressField.Equals(value) <> true) Then
                    Me.ShowGooglePropAddressField = value
                    Me.RaisePropertyChanged("ShowGooglePropAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowHOAID() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowHOAIDField
            End Get
            Set
                If (Me.ShowHOAIDField.Equals(value) <> true) Then
                    Me.ShowHOAIDField = value
                    Me.RaisePropertyChanged("ShowHOAID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowImportantFileNotes() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowImportantFileNotesField
            End Get
            Set
                If (Me.ShowImportantFileNotesField.Equals(value) <> true) Then
                    Me.ShowImportantFileNotesField = value
                    Me.RaisePropertyChanged("ShowImportantFileNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowLienSearchInTelteNex() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowLienSearchInTelteNexField
            End Get
            Set
                If (Me.ShowLienSearchInTelteNexField.Equals(value) <> true) Then
                    Me.ShowLienSearchInTelteNexField = value
                    Me.RaisePropertyChanged("ShowLienSearchInTelteNex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowMarkedForCancellationForTitleRequest() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowMarkedForCancellationForTitleRequestField
            End Get
            Set
                If (Me.ShowMarkedForCancellationForTitleRequestField.Equals(value) <> true) Then
                    Me.ShowMarkedForCancellationForTitleRequestField = value
                    Me.RaisePropertyChanged("ShowMarkedForCancellationForTitleRequest")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowNewWestcorCPLJacket() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowNewWestcorCPLJacketField
            End Get
            Set
                If (Me.ShowNewWestcorCPLJacketField.Equals(value) <> true) Then
                    Me.ShowNewWestcorCPLJacketField = value
                    Me.RaisePropertyChanged("ShowNewWestcorCPLJacket")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowNotification() As Boolean
            Get
                Return Me.ShowNotificationField
            End Get
            Set
                ' Plain Boolean with False as its default, separate from the nullable
                ' showNotificationMessage. Setting one never changes the other.
                If (Me.ShowNotificationField.Equals(value) <> true) Then
                    Me.ShowNotificationField = value
                    Me.RaisePropertyChanged("ShowNotification")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowOnlyPreferredPartners() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowOnlyPreferredPartnersField
            End Get
            Set
                If (Me.ShowOnlyPreferredPartnersField.Equals(value) <> true) Then
                    Me.ShowOnlyPreferredPartnersField = value
                    Me.RaisePropertyChanged("ShowOnlyPreferredPartners")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowPayeeAddressOnChecks() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowPayeeAddressOnChecksField
            End Get
            Set
                If (Me.ShowPayeeAddressOnChecksField.Equals(value) <> true) Then
                    Me.ShowPayeeAddressOnChecksField = value
                    Me.RaisePropertyChanged("ShowPayeeAddressOnChecks")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowPropertyPrincipleResidenceSeller() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowPropertyPrincipleResidenceSellerField
            End Get
            Set
                If (Me.ShowPropertyPrincipleResidenceSellerField.Equals(value) <> true) Then
                    Me.ShowPropertyPrincipleResidenceSellerField = value
                    Me.RaisePropertyChanged("ShowPropertyPrincipleResidenceSeller")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowReports() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowReportsField
            End Get
            Set
                If (Me.ShowReportsField.Equals(value) <> true) Then
                    Me.ShowReportsField = value
                    Me.RaisePropertyChanged("ShowReports")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowRetslyInfoForPropertyInformation() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowRetslyInfoForPropertyInformationField
            End Get
            Set
                If (Me.ShowRetslyInfoForPropertyInformationField.Equals(value) <> true) Then
                    Me.ShowRetslyInfoForPropertyInformationField = value
                    Me.RaisePropertyChanged("ShowRetslyInfoForPropertyInformation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSMSNotification() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowSMSNotificationField
            End Get
            Set
                If (Me.ShowSMSNotificationField.Equals(value) <> true) Then
                    Me.ShowSMSNotificationField = value
                    Me.RaisePropertyChanged("ShowSMSNotification")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSafeEscrow() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowSafeEscrowField
            End Get
            Set
                If (Me.ShowSafeEscrowField.Equals(value) <> true) Then
                    Me.ShowSafeEscrowField = value
                    Me.RaisePropertyChanged("ShowSafeEscrow")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSpeedOrderDataInCaps() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowSpeedOrderDataInCapsField
            End Get
            Set
                If (Me.ShowSpeedOrderDataInCapsField.Equals(value) <> true) Then
                    Me.ShowSpeedOrderDataInCapsField = value
                    Me.RaisePropertyChanged("ShowSpeedOrderDataInCaps")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSpeedText() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowSpeedTextField
            End Get
            Set
                If (Me.ShowSpeedTextField.Equals(value) <> true) Then
                    Me.ShowSpeedTextField = value
                    Me.RaisePropertyChanged("ShowSpeedText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSytatoInImportExport() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowSytatoInImportExportField
            End Get
            Set
                If (Me.ShowSytatoInImportExportField.Equals(value) <> true) Then
                    Me.ShowSytatoInImportExportField = value
                    Me.RaisePropertyChanged("ShowSytatoInImportExport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowTaxCertificate() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowTaxCertificateField
            End Get
            Set
                If (Me.ShowTaxCertificateField.Equals(value) <> true) Then
                    Me.ShowTaxCertificateField = value
                    Me.RaisePropertyChanged("ShowTaxCertificate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowTitleCurative() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowTitleCurativeField
            End Get
            Set
                If (Me.ShowTitleCurativeField.Equals(value) <> true) Then
                    Me.ShowTitleCurativeField = value
                    Me.RaisePropertyChanged("ShowTitleCurative")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowTitleSearchInTelteNex() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowTitleSearchInTelteNexField
            End Get
            Set
                If (Me.ShowTitleSearchInTelteNexField.Equals(value) <> true) Then
                    Me.ShowTitleSearchInTelteNexField = value
                    Me.RaisePropertyChanged("ShowTitleSearchInTelteNex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowUWRRequestForRennoMex() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowUWRRequestForRennoMexField
            End Get
            Set
                If (Me.ShowUWRRequestForRennoMexField.Equals(value) <> true) Then
                    Me.ShowUWRRequestForRennoMexField = value
                    Me.RaisePropertyChanged("ShowUWRRequestForRennoMex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowWestcorTitleSearch() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowWestcorTitleSearchField
            End Get
            Set
                If (Me.ShowWestcorTitleSearchField.Equals(value) <> true) Then
                    Me.ShowWestcorTitleSearchField = value
                    Me.RaisePropertyChanged("ShowWestcorTitleSearch")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Skin() As String
            Get
                Return Me.SkinField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SkinField, value) <> true) Then
                    Me.SkinField = value
                    Me.RaisePropertyChanged("Skin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SpecialNotes() As String
            Get
                Return Me.SpecialNotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SpecialNotesField, value) <> true) Then
                    Me.SpecialNotesField = value
                    Me.RaisePropertyChanged("SpecialNotes")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StartDatePerFileBilling() As System.Nullable(Of Date)
            Get
                Return Me.StartDatePerFileBillingField
            End Get
            Set
                If (Me.StartDatePerFileBillingField.Equals(value) <> true) Then
                    Me.StartDatePerFileBillingField = value
                    Me.RaisePropertyChanged("StartDatePerFileBilling")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                    Me.StateField = value
                    Me.RaisePropertyChanged("State")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StoreDocAsync() As System.Nullable(Of Boolean)
            Get
                Return Me.StoreDocAsyncField
            End Get
            Set
                If (Me.StoreDocAsyncField.Equals(value) <> true) Then
                    Me.StoreDocAsyncField = value
                    Me.RaisePropertyChanged("StoreDocAsync")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StreetAddress() As String
            Get
                Return Me.StreetAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetAddressField, value) <> true) Then
                    Me.StreetAddressField = value
                    Me.RaisePropertyChanged("StreetAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SurveySearchPartner() As String
            Get
                Return Me.SurveySearchPartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SurveySearchPartnerField, value) <> true) Then
                    Me.SurveySearchPartnerField = value
                    Me.RaisePropertyChanged("SurveySearchPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SyncDataInCloud() As System.Nullable(Of Boolean)
            Get
                Return Me.SyncDataInCloudField
            End Get
            Set
                If (Me.SyncDataInCloudField.Equals(value) <> true) Then
                    Me.SyncDataInCloudField = value
                    Me.RaisePropertyChanged("SyncDataInCloud")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TestCompany() As System.Nullable(Of Boolean)
            Get
                Return Me.TestCompanyField
            End Get
            Set
                If (Me.TestCompanyField.Equals(value) <> true) Then
                    Me.TestCompanyField = value
                    Me.RaisePropertyChanged("TestCompany")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TextMessageHeader() As String
            Get
                Return Me.TextMessageHeaderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TextMessageHeaderField, value) <> true) Then
                    Me.TextMessageHeaderField = value
                    Me.RaisePropertyChanged("TextMessageHeader")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleCloseCompanyID() As String
            Get
                Return Me.TitleCloseCompanyIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleCloseCompanyIDField, value) <> true) Then
                    Me.TitleCloseCompanyIDField = value
                    Me.RaisePropertyChanged("TitleCloseCompanyID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleOrderModificationEmailList() As String
            Get
                Return Me.TitleOrderModificationEmailListField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleOrderModificationEmailListField, value) <> true) Then
                    Me.TitleOrderModificationEmailListField = value
                    Me.RaisePropertyChanged("TitleOrderModificationEmailList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleOrderUpdateEmailList() As String
            Get
                Return Me.TitleOrderUpdateEmailListField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleOrderUpdateEmailListField, value) <> true) Then
                    Me.TitleOrderUpdateEmailListField = value
                    Me.RaisePropertyChanged("TitleOrderUpdateEmailList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitlePlantExternal() As System.Nullable(Of Boolean)
            Get
                Return Me.TitlePlantExternalField
            End Get
            Set
                If (Me.TitlePlantExternalField.Equals(value) <> true) Then
                    Me.TitlePlantExternalField = value
                    Me.RaisePropertyChanged("TitlePlantExternal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleSearchPartner() As String
            Get
                Return Me.TitleSearchPartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleSearchPartnerField, value) <> true) Then
                    Me.TitleSearchPartnerField = value
                    Me.RaisePropertyChanged("TitleSearchPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleTapCompanyName() As String
            Get
                Return Me.TitleTapCompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleTapCompanyNameField, value) <> true) Then
                    Me.TitleTapCompanyNameField = value
                    Me.RaisePropertyChanged("TitleTapCompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdateRennoMexCommitmentNo() As System.Nullable(Of Boolean)
            Get
                Return Me.UpdateRennoMexCommitmentNoField
            End Get
            Set
                If (Me.UpdateRennoMexCommitmentNoField.Equals(value) <> true) Then
                    Me.UpdateRennoMexCommitmentNoField = value
                    Me.RaisePropertyChanged("UpdateRennoMexCommitmentNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseAtomOrBrariZa() As String
            Get
                Return Me.UseAtomOrBrariZaField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseAtomOrBrariZaField, value) <> true) Then
                    Me.UseAtomOrBrariZaField = value
                    Me.RaisePropertyChanged("UseAtomOrBrariZa")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseBringDownForWestCor() As System.Nullable(Of Boolean)
            Get
                Return Me.UseBringDownForWestCorField
            End Get
            Set
                If (Me.UseBringDownForWestCorField.Equals(value) <> true) Then
                    Me.UseBringDownForWestCorField = value
                    Me.RaisePropertyChanged("UseBringDownForWestCor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseCCForRecon() As System.Nullable(Of Boolean)
            Get
                Return Me.UseCCForReconField
            End Get
            Set
                If (Me.UseCCForReconField.Equals(value) <> true) Then
                    Me.UseCCForReconField = value
                    Me.RaisePropertyChanged("UseCCForRecon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseCheckdownUpdate() As System.Nullable(Of Boolean)
            Get
                Return Me.UseCheckdownUpdateField
            End Get
            Set
                If (Me.UseCheckdownUpdateField.Equals(value) <> true) Then
                    Me.UseCheckdownUpdateField = value
                    Me.RaisePropertyChanged("UseCheckdownUpdate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseNewDocViewer() As System.Nullable(Of Boolean)
            Get
                Return Me.UseNewDocViewerField
            End Get
            Set
                If (Me.UseNewDocViewerField.Equals(value) <> true) Then
                    Me.UseNewDocViewerField = value
                    Me.RaisePropertyChanged("UseNewDocViewer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseNewMELandIntegration() As System.Nullable(Of Boolean)
            Get
                Return Me.UseNewMELandIntegrationField
            End Get
            Set
                If (Me.UseNewMELandIntegrationField.Equals(value) <> true) Then
                    Me.UseNewMELandIntegrationField = value
                    Me.RaisePropertyChanged("UseNewMELandIntegration")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseRynoh() As System.Nullable(Of Boolean)
            Get
                Return Me.UseRynohField
            End Get
            Set
                If (Me.UseRynohField.Equals(value) <> true) Then
                    Me.UseRynohField = value
                    Me.RaisePropertyChanged("UseRynoh")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseXerox() As System.Nullable(Of Boolean)
            Get
                Return Me.UseXeroxField
            End Get
            Set
                If (Me.UseXeroxField.Equals(value) <> true) Then
                    Me.UseXeroxField = value
                    Me.RaisePropertyChanged("UseXerox")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserCount() As System.Nullable(Of Integer)
            Get
                Return Me.UserCountField
            End Get
            Set
                ' Nullable count. Nothing to 0 raises the event, and no limit from any other count
                ' member is applied.
                If (Me.UserCountField.Equals(value) <> true) Then
                    Me.UserCountField = value
                    Me.RaisePropertyChanged("UserCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UsesAutomatedReviews() As System.Nullable(Of Boolean)
            Get
                Return Me.UsesAutomatedReviewsField
            End Get
            Set
                If (Me.UsesAutomatedReviewsField.Equals(value) <> true) Then
                    Me.UsesAutomatedReviewsField = value
                    Me.RaisePropertyChanged("UsesAutomatedReviews")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WantEmailSentToNotaryLoop() As System.Nullable(Of Boolean)
            Get
                Return Me.WantEmailSentToNotaryLoopField
            End Get
            Set
                If (Me.WantEmailSentToNotaryLoopField.Equals(value) <> true) Then
                    Me.WantEmailSentToNotaryLoopField = value
                    Me.RaisePropertyChanged("WantEmailSentToNotaryLoop")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WantLienSearchFeeAddedIntoCD() As System.Nullable(Of Boolean)
            Get
                Return Me.WantLienSearchFeeAddedIntoCDField
            End Get
            Set
                If (Me.WantLienSearchFeeAddedIntoCDField.Equals(value) <> true) Then
                    Me.WantLienSearchFeeAddedIntoCDField = value
                    Me.RaisePropertyChanged("WantLienSearchFeeAddedIntoCD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WantLienSearchFeeAddedIntoHUD() As System.Nullable(Of Boolean)
            Get
                Return Me.WantLienSearchFeeAddedIntoHUDField
            End Get
            Set
                If (Me.WantLienSearchFeeAddedIntoHUDField.Equals(value) <> true) Then
                    Me.WantLienSearchFeeAddedIntoHUDField = value
                    Me.RaisePropertyChanged("WantLienSearchFeeAddedIntoHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WantToUseOwnEmailCredentials() As System.Nullable(Of Boolean)
            Get
                Return Me.WantToUseOwnEmailCredentialsField
            End Get
            Set
                If (Me.WantToUseOwnEmailCredentialsField.Equals(value) <> true) Then
                    Me.WantToUseOwnEmailCredentialsField = value
                    Me.RaisePropertyChanged("WantToUseOwnEmailCredentials")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WatermarkCode() As String
            Get
                Return Me.WatermarkCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WatermarkCodeField, value) <> true) Then
                    Me.WatermarkCodeField = value
                    Me.RaisePropertyChanged("WatermarkCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WestcorAgentID() As String
            Get
                Return Me.WestcorAgentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WestcorAgentIDField, value) <> true) Then
                    Me.WestcorAgentIDField = value
                    Me.RaisePropertyChanged("WestcorAgentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZipCode() As String
            Get
                Return Me.ZipCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZipCodeField, value) <> true) Then
                    Me.ZipCodeField = value
                    Me.RaisePropertyChanged("ZipCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZoccamClientName() As String
            Get
                Return Me.ZoccamClientNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZoccamClientNameField, value) <> true) Then
                    Me.ZoccamClientNameField = value
                    Me.RaisePropertyChanged("ZoccamClientName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Lower-case names are wire names as they stand. By ordinal ordering they are written
        ''' after every upper-case member, and renaming one to upper case would also move its
        ''' position in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property defaultCheckBoxesInClosingDisclosure() As System.Nullable(Of Boolean)
            Get
                Return Me.defaultCheckBoxesInClosingDisclosureField
            End Get
            Set
                If (Me.defaultCheckBoxesInClosingDisclosureField.Equals(value) <> true) Then
                    Me.defaultCheckBoxesInClosingDisclosureField = value
                    ' The event name keeps the lower-case d, matching the property. A listener
                    ' comparing names case-sensitively must use this exact spelling.
                    Me.RaisePropertyChanged("defaultCheckBoxesInClosingDisclosure")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property defaultDataCall() As System.Nullable(Of Boolean)
            Get
                Return Me.defaultDataCallField
            End Get
            Set
                If (Me.defaultDataCallField.Equals(value) <> true) Then
                    Me.defaultDataCallField = value
                    Me.RaisePropertyChanged("defaultDataCall")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hideNewDocumentViewer() As System.Nullable(Of Boolean)
            Get
                Return Me.hideNewDocumentViewerField
            End Get
            Set
                If (Me.hideNewDocumentViewerField.Equals(value) <> true) Then
                    Me.hideNewDocumentViewerField = value
                    Me.RaisePropertyChanged("hideNewDocumentViewer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hideOldDocumentGenerator() As System.Nullable(Of Boolean)
            Get
                Return Me.hideOldDocumentGeneratorField
            End Get
            Set
                If (Me.hideOldDocumentGeneratorField.Equals(value) <> true) Then
                    Me.hideOldDocumentGeneratorField = value
                    Me.RaisePropertyChanged("hideOldDocumentGenerator")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Lower-case i places this element after every upper-case member, well away from FileRate
        ''' and InformantFixedPrice.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property informantFileRate() As String
            Get
                Return Me.informantFileRateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.informantFileRateField, value) <> true) Then
                    Me.informantFileRateField = value
                    Me.RaisePropertyChanged("informantFileRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isBombSet() As System.Nullable(Of Boolean)
            Get
                Return Me.isBombSetField
            End Get
            Set
                If (Me.isBombSetField.Equals(value) <> true) Then
                    Me.isBombSetField = value
                    Me.RaisePropertyChanged("isBombSet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isClientLocked() As System.Nullable(Of Boolean)
            Get
                Return Me.isClientLockedField
            End Get
            Set
                If (Me.isClientLockedField.Equals(value) <> true) Then
                    Me.isClientLockedField = value
                    Me.RaisePropertyChanged("isClientLocked")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isHostedInWeb() As System.Nullable(Of Boolean)
            Get
                Return Me.isHostedInWebField
            End Get
            Set
                If (Me.isHostedInWebField.Equals(value) <> true) Then
                    Me.isHostedInWebField = value
                    Me.RaisePropertyChanged("isHostedInWeb")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isTimeTrackerClient() As System.Nullable(Of Boolean)
            Get
                Return Me.isTimeTrackerClientField
            End Get
            Set
                If (Me.isTimeTrackerClientField.Equals(value) <> true) Then
                    Me.isTimeTrackerClientField = value
                    Me.RaisePropertyChanged("isTimeTrackerClient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isUsingDoxPassport() As System.Nullable(Of Boolean)
            Get
                Return Me.isUsingDoxPassportField
            End Get
            Set
                If (Me.isUsingDoxPassportField.Equals(value) <> true) Then
                    Me.isUsingDoxPassportField = value
                    Me.RaisePropertyChanged("isUsingDoxPassport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isUsingOrderMaker() As System.Nullable(Of Boolean)
            Get
                Return Me.isUsingOrderMakerField
            End Get
            Set
                If (Me.isUsingOrderMakerField.Equals(value) <> true) Then
                    Me.isUsingOrderMakerField = value
                    Me.RaisePropertyChanged("isUsingOrderMaker")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property newWayForCPLJacketLaunch() As System.Nullable(Of Boolean)
            Get
                Return Me.newWayForCPLJacketLaunchField
            End Get
            Set
                If (Me.newWayForCPLJacketLaunchField.Equals(value) <> true) Then
                    Me.newWayForCPLJacketLaunchField = value
                    Me.RaisePropertyChanged("newWayForCPLJacketLaunch")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property oldMonthlyPayment() As String
            Get
                Return Me.oldMonthlyPaymentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.oldMonthlyPaymentField, value) <> true) Then
                    Me.oldMonthlyPaymentField = value
                    Me.RaisePropertyChanged("oldMonthlyPayment")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property orderMakerAgentEmails() As String
            Get
                Return Me.orderMakerAgentEmailsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.orderMakerAgentEmailsField, value) <> true) Then
                    Me.orderMakerAgentEmailsField = value
                    Me.RaisePropertyChanged("orderMakerAgentEmails")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property sendEmailNotificationForStandardCriticalItems() As System.Nullable(Of Boolean)
            Get
                Return Me.sendEmailNotificationForStandardCriticalItemsField
            End Get
            Set
                If (Me.sendEmailNotificationForStandardCriticalItemsField.Equals(value) <> true) Then
                    Me.sendEmailNotificationForStandardCriticalItemsField = value
                    Me.RaisePropertyChanged("sendEmailNotificationForStandardCriticalItems")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property showERecordingInTelteNex() As System.Nullable(Of Integer)
            Get
                Return Me.showERecordingInTelteNexField
            End Get
            Set
                ' Typed as a nullable Integer despite the flag-like name. Values other than 0 and
                ' 1 are stored, and Nothing is a third state.
                If (Me.showERecordingInTelteNexField.Equals(value) <> true) Then
                    Me.showERecordingInTelteNexField = value
                    Me.RaisePropertyChanged("showERecordingInTelteNex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property showNewDocumentManagement() As System.Nullable(Of Boolean)
            Get
                Return Me.showNewDocumentManagementField
            End Get
            Set
                If (Me.showNewDocumentManagementField.Equals(value) <> true) Then
                    Me.showNewDocumentManagementField = value
                    Me.RaisePropertyChanged("showNewDocumentManagement")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case s keeps this element far from ShowNotification in the XML. The names
        ''' differ in case and suffix, and element matching is case-sensitive, so neither member can
        ''' be read from the other's element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property showNotificationMessage() As System.Nullable(Of Boolean)
            Get
                Return Me.showNotificationMessageField
            End Get
            Set
                If (Me.showNotificationMessageField.Equals(value) <> true) Then
                    Me.showNotificationMessageField = value
                    Me.RaisePropertyChanged("showNotificationMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property showSurvey() As System.Nullable(Of Boolean)
            Get
                Return Me.showSurveyField
            End Get
            Set
                If (Me.showSurveyField.Equals(value) <> true) Then
                    Me.showSurveyField = value
                    Me.RaisePropertyChanged("showSurvey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property timeTrackerRate() As String
            Get
                Return Me.timeTrackerRateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.timeTrackerRateField, value) <> true) Then
                    Me.timeTrackerRateField = value
                    Me.RaisePropertyChanged("timeTrackerRate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property useClosersDocs() As System.Nullable(Of Boolean)
            Get
                Return Me.useClosersDocsField
            End Get
            Set
                If (Me.useClosersDocsField.Equals(value) <> true) Then
                    Me.useClosersDocsField = value
                    Me.RaisePropertyChanged("useClosersDocs")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property useClosingCostEstimatorWebsite() As System.Nullable(Of Boolean)
            Get
                Return Me.useClosingCostEstimatorWebsiteField
            End Get
            Set
                If (Me.useClosingCostEstimatorWebsiteField.Equals(value) <> true) Then
                    Me.useClosingCostEstimatorWebsiteField = value
                    Me.RaisePropertyChanged("useClosingCostEstimatorWebsite")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property useOnlyIntegrityLienSearch() As System.Nullable(Of Boolean)
            Get
                Return Me.useOnlyIntegrityLienSearchField
            End Get
            Set
                If (Me.useOnlyIntegrityLienSearchField.Equals(value) <> true) Then
                    Me.useOnlyIntegrityLienSearchField = value
                    Me.RaisePropertyChanged("useOnlyIntegrityLienSearch")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property wantDocsToStayInArchive() As System.Nullable(Of Boolean)
            Get
                Return Me.wantDocsToStayInArchiveField
            End Get
            Set
                If (Me.wantDocsToStayInArchiveField.Equals(value) <> true) Then
                    Me.wantDocsToStayInArchiveField = value
                    Me.RaisePropertyChanged("wantDocsToStayInArchive")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property wantstheFundAsUW() As System.Nullable(Of Boolean)
            Get
                Return Me.wantstheFundAsUWField
            End Get
            Set
                If (Me.wantstheFundAsUWField.Equals(value) <> true) Then
                    ' As in every setter, the raise sits inside the If, so a batch of assignments
                    ' that changes nothing produces no events at all.
                    Me.wantstheFundAsUWField = value
                    Me.RaisePropertyChanged("wantstheFundAsUW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event is not a data member, so the data contract serializer never writes its
        ''' subscribers. In a Serializable class, binary serialization also writes the event's
        ''' handler list, so each subscriber present at that moment must itself be serializable.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter calls this after writing its field, and the event is raised synchronously
        ''' on the caller's thread. With no subscribers RaiseEvent does nothing, so an unbound
        ''' record pays only the equality check. It is Protected so a derived class can announce its
        ''' own members through the same event, and the sender is always this record.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new event-args object is made on each call, carrying only the name. Listeners must
            ' read the property to learn the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
