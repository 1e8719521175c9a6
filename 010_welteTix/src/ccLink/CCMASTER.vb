' Defines CCMASTER, a serializable record that carries one closing-file record to and from a
' remote service under a fixed data contract name and namespace. Each member is a private backing
' field paired with a public property tagged DataMember. The serializer reads the getters when it
' writes a message and calls the setters when it reads one. Each data setter compares the incoming
' value with the stored one and acts only on a difference: it assigns the value and then calls
' RaisePropertyChanged with the property's own name, so listeners get one notification per real
' change. ExtensionData holds elements the class does not declare, so they can be written back
' unchanged. Option Strict On makes every conversion between the differently typed members
' explicit, for example between Decimal amounts and Integer counts.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' Wire contract for one closing-file record. The contract Name and Namespace must match what
    ''' the remote service expects, or its members will not bind on either side. Because no
    ''' DataMember sets an Order, the serializer writes members in ordinal name order, not
    ''' declaration order. IExtensibleDataObject lets members this class does not declare survive a
    ''' read-then-write round trip.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CCMASTER", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class CCMASTER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members the service sent that this class has no property for. It is marked
        ''' NonSerialized so that SerializableAttribute-based formatters skip it. Only the data
        ''' contract path carries it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField makes formatter-based deserialization tolerant. A stream that lacks this
        ''' field leaves it at its default instead of failing. Every field below carries the same
        ''' attribute for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        ''' <summary>
        ''' AGNTCODEField and AGENTCODEField are separate members with nearly identical names. Each
        ''' has its own wire element and its own setter, and nothing here copies one into the other.
        ''' A caller that fills only one of them sends the other as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTCODEField As String
        
        ''' <summary>
        ''' Like the other String fields here, this one starts as Nothing, not as text. Calling a
        ''' string method on the property of a record that never carried this element, without first
        ''' checking for Nothing, throws NullReferenceException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTEMAILField As String
        
        ''' <summary>
        ''' AGNTFILENO is kept as text, so leading zeros, letters and punctuation pass through
        ''' untouched. Nothing in this class parses, trims or validates it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTFILENOField As String
        
        ''' <summary>
        ''' AGNTNUMBER is a String despite its name. Under Option Strict On, comparing two values
        ''' numerically needs an explicit parse such as CInt or Decimal.Parse, and a parse of
        ''' non-numeric text throws.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTNUMBERField As String
        
        ''' <summary>
        ''' Starts with HasValue False. Reading .Value before anything is assigned throws
        ''' InvalidOperationException, while GetValueOrDefault() returns False instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTREMITField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nullable Decimal holds up to 28 or 29 significant digits without binary rounding. A
        ''' value such as 0.1 is stored exactly, which would not be true for a Double.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTSEARCHField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Starts empty. VB lifts arithmetic over Nullable values, so any expression that
        ''' multiplies by this member while it is empty yields Nothing, not 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTUWRATEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' An empty value and an explicit 0 are different states, both here and on the wire. The
        ''' serializer writes the first as a nil element and the second as the number 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APPRSPROPField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Has the same Nullable Decimal shape as APPRSPROPField. No code in this class relates the
        ''' two amounts or checks one against the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASMPAMOUNTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A three-state flag that can be Nothing, False or True. The setter guard and the
        ''' serializer keep all three states distinct.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BASEFILEField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Because BATCHID is text, its setter compares string instances rather than characters.
        ''' Two equal batch strings built at run time still count as a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        ''' <summary>
        ''' BNAMES, BNAMESAKA and BNAMESJOIN are three independent strings. Nothing in this class
        ''' derives BNAMESJOIN from the other two, and each is set and serialized on its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESAKAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESJOINField As String
        
        ''' <summary>
        ''' Stored as String with no conversion, so whatever text the service sends is kept verbatim
        ''' and returned unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BPROACKNOWField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BROKERQUICKField As String
        
        ''' <summary>
        ''' BSIGNHUD has the same String shape as SSIGNHUDField further down. The two are
        ''' independent members, and assigning one leaves the other untouched.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSIGNHUDField As String
        
        ''' <summary>
        ''' A single String slot, unlike the PHONE1 and PHONE2 pairs in other groups. There is no
        ''' second field for this value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BUYPHONEField As String
        
        ''' <summary>
        ''' Both the field and the property use mixed case. Because the wire name copies the
        ''' property name exactly, the service must spell it BillableFile, with the same capitals.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BillableFileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nullable Date. Empty means no value at all, which is distinct from DateTime.MinValue,
        ''' and the serializer writes it as nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CANCELEDDTField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' CBANKCODE is plain text. No lookup or validation happens here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CBANKCODEField As String
        
        ''' <summary>
        ''' One of the few non-nullable members. Until it is set, it reads 0, not "absent", so a
        ''' record never read from the service reports 0 here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' CLOSEDATE and CLOSETIMEField are separate. A date and an Integer time live in different
        ''' members, and nothing here combines them into one DateTime.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEOFCRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEPREPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETIMEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' CLOSETYPE is an Integer code. This class defines no enumeration for it, so any Int32
        ''' value is accepted, negatives included.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETYPEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The CPL* fields form one address-shaped group: CITY, NAME, STATE, STRET1, STRET2 and
        ''' ZIP. Each is a separate String, and no cross-field check exists.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLSTRET2Field As String
        
        ''' <summary>
        ''' A ZIP kept as String keeps a leading zero. Stored as an Integer, 01234 would read back
        ''' as 1234.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLZIPField As String
        
        ''' <summary>
        ''' This class never fills CREATEDBY itself. It only carries whatever text a caller or the
        ''' service supplies.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CREATEDBYField As String
        
        ''' <summary>
        ''' CUSHIONAMT is a Nullable Decimal. Left empty, it goes out as a nil element, not as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSHIONAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTBYField As String
        
        ''' <summary>
        ''' A Nullable Long reaches 9,223,372,036,854,775,807. Moving it into an Integer member such
        ''' as ClientID needs CInt under Option Strict On, and CInt throws OverflowException above
        ''' 2,147,483,647.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCITYField As String
        
        ''' <summary>
        ''' CUSTCLASS is free text. No fixed list of allowed values is enforced here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCLASSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCOUNTYField As String
        
        ''' <summary>
        ''' CUSTEMAIL is stored verbatim, and no format check happens anywhere in this class. It is
        ''' also independent of customerEmailAddressField near the end.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTNAMEField As String
        
        ''' <summary>
        ''' PHEXT1 and PHEXT2 pair with PHONE1 and PHONE2 only by number. Nothing requires an
        ''' extension to have a matching phone.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTQUICKField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTZIPField As String
        
        ''' <summary>
        ''' CUT2* is a second address-shaped set that parallels the CUST* address fields. The two
        ''' sets are independent, and filling one does not copy into the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUT2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUT2STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUT2STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUT2STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUT2ZIPField As String
        
        ''' <summary>
        ''' Non-nullable like CCMasterIDField. An unset ClientID reads 0 and cannot be told apart
        ''' from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        ''' <summary>
        ''' DAYSELLER is a three-state flag and starts as Nothing, so a record that omits it is
        ''' neither True nor False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DAYSELLERField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nullable Date with no paired time member. Any time-of-day part a caller includes is
        ''' kept as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DISBURSEDTField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' DISCPOINTS is a Decimal. The scale the service sends, for example 1.500, is kept as
        ''' sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DISCPOINTSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' DUEBACKDAT and DUEBACKTIMField split a date and a time across two members of different
        ''' types, as CLOSEDATE and CLOSETIME do.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DUEBACKDATField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' An Integer time member. Every Int32 value is accepted and no range check limits it to a
        ''' clock range.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DUEBACKTIMField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' EQTYAMOUNT is a Nullable Decimal. Any sum that includes it while it is empty yields
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EQTYAMOUNTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' FHAVACASNO is text, kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FHAVACASNOField As String
        
        ''' <summary>
        ''' No code in this class reads FILELOCKED. Setting it to True does not stop any other
        ''' setter from changing the record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILELOCKEDField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        ''' <summary>
        ''' FILESTATUS is free text, not an enumeration. Any string is accepted, including one with
        ''' different casing from what the service uses.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILESTATUSField As String
        
        ''' <summary>
        ''' FLIPCASH is a three-state flag that starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FLIPCASHField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A Nullable Date, compared in its setter by ticks.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FSTPAYDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The field and the property name use mixed case. That exact spelling is the wire element
        ''' name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileWasGivenInformantAccessField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' INSURED and the uninsured, uninsuredemd and uninsuredother flags are separate. Nothing
        ''' keeps INSURED the opposite of them, so both can be True at once.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSUREDField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' INT2* is an address-shaped set of five Strings with no link to any other address group.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INT2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INT2STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INT2STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INT2STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INT2ZIPField As String
        
        ''' <summary>
        ''' INTBEGDATE is an independent Nullable Date. No rule ties it to INTERFMDAT or INTERTODAT.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTBEGDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' INTEGRATED is a three-state flag and starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTEGRATEDField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' INTERDAYYR is an Integer, so a fractional value cannot be held. Assigning a Decimal
        ''' needs CInt, which rounds half to even.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERDAYYRField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' INTERFMDAT and INTERTODATField are two independent Nullable Dates. No ordering rule is
        ''' enforced, so the second can be earlier than the first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERFMDATField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' INTERPERDY is a Decimal. Lifted arithmetic such as INTERPERDY * 30D yields Nothing while
        ''' it is empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERPERDYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERTODATField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' INTERTYPE is an Integer code with no enumeration defined here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERTYPEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' INTINTERST is a Nullable Decimal, independent of INTRATE and INTERPERDY.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINTERSTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' INTRATE is a Decimal. Whatever scale the caller chooses is stored, so 5 and 5.000 can
        ''' both appear.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTRATEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The INVT* group has the fullest contact set: name, contact, email, fax, two phones with
        ''' extensions, two street lines, city, state, zip and a code. Each one is a separate
        ''' String.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTPHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTPHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTPHONE2Field As String
        
        ''' <summary>
        ''' INVTRCODE is text. No lookup ties it to INVTNAME.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTRCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTSTRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTZIPField As String
        
        ''' <summary>
        ''' Non-nullable Boolean. False covers both "not updated" and "never set".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISUPDATEDField As Boolean
        
        ''' <summary>
        ''' IsClosersDocsFile and the Is* flags after it are independent three-state members.
        ''' Setting one never changes another.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsClosersDocsFileField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsCompleteField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsFileReadyForInformantBillingField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsInformantFileField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsInformantLiteFileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The LEND2* group holds contact-shaped strings but no street, city, state or zip. Those
        ''' shapes appear under the LND2* prefix, which is spelled differently, so a search by one
        ''' prefix misses the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2CONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2EMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2FAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2PHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2PHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2PHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEND2PHONE2Field As String
        
        ''' <summary>
        ''' LENDATTACH and LENDATTMNTField differ by a few letters but are independent members with
        ''' separate wire elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDATTACHField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDATTMNTField As String
        
        ''' <summary>
        ''' LENDCARDSID is a Nullable Long with the same range and conversion rules as
        ''' CUSTCARDSIDField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCOUNTYField As String
        
        ''' <summary>
        ''' LENDDAYINS is a Nullable Decimal and starts empty.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDDAYINSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDINSUREField As String
        
        ''' <summary>
        ''' LENDLATDAY and LENDLATPCTField are two Decimals that nothing here relates.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDLATDAYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDLATPCTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDPAYATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDPHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDPHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDQUICKField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSHNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSTRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDTRUSTEField As String
        
        ''' <summary>
        ''' LENDVACLS is a three-state flag that starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDVACLSField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDZIPField As String
        
        ''' <summary>
        ''' LND2CARDSID is a Nullable Long. An unset value and 0 are different states on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2CARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2COUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LND2ZIPField As String
        
        ''' <summary>
        ''' LNDCEQLOAN and OWNCEQSALEField share a naming shape but are unrelated flags in this
        ''' code.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LNDCEQLOANField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' LOANAMOUNT is a Nullable Integer, unlike SALESPRICEField and the other amount fields,
        ''' which are Decimal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMOUNTField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' LOANMONTHS and LOANYEARSField are independent. A caller deriving months from years, such
        ''' as 30 * 12 = 360, must assign the result itself, because no setter does it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANMONTHSField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' LOANNO is held as text, so leading zeros and letters survive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANYEARSField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' MATURDATE is an independent Nullable Date. Nothing here computes it from the LOAN*
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MATURDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The MLSFEE group is one Boolean, three Decimals and one String. No member computes
        ''' MLSFEETOT from the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEPERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEREDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEETOTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' NEEDTIME is a Nullable TimeSpan, a duration type rather than a clock value. Negative
        ''' spans and spans over 24 hours are accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NEEDTIMEField As System.Nullable(Of System.TimeSpan)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OFFICECODEField As String
        
        ''' <summary>
        ''' The field name OPERATORField needs no brackets, because only the bare word OPERATOR is
        ''' reserved.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OPERATORField As String
        
        ''' <summary>
        ''' ORDBACKDAT is a Nullable Date, paired by name with the Decimal ORDBACKTIM.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBACKDATField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' This one is Decimal, while the similar DUEBACKTIM and ORDMADETIM are Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBACKTIMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBYCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERCLASSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDEREDBYField As String
        
        ''' <summary>
        ''' ORDERMDTIME and ORDERSTIMEField are Nullable TimeSpans, independent of the Integer
        ''' ORDMADETIM.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERMDTIMEField As System.Nullable(Of System.TimeSpan)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERSTIMEField As System.Nullable(Of System.TimeSpan)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERTYPEField As String
        
        ''' <summary>
        ''' ORDMADEDAT and ORDMADETIMField again split a date and an Integer time across two
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMADEDATField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMADETIMField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' ORDMKTREP and ORDTAKENBYField are Integers, while the similarly named SRDMKTREField and
        ''' SORDTAKENBField are Strings. Moving a value between them needs an explicit conversion.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMKTREPField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDTAKENBYField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' OWNCEQSALE is a three-state flag that starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OWNCEQSALEField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' PAYSCHEDUL is an Integer code with no enumeration defined in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYSCHEDULField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PIADJMENT, PIINITIAL and PMTADJMENT are three independent Nullable Decimals.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PIADJMENTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PIINITIALField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PMTADJMENTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PREVFILENO is a String independent of FILENO. Nothing here links or validates the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREVFILENOField As String
        
        ''' <summary>
        ''' PropertyAddressSameAs is a String, not a Boolean. Whatever text it holds is passed
        ''' through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyAddressSameAsField As String
        
        ''' <summary>
        ''' REALTOR1QUICK and REALTOR2QUICK, and then REALTYAGT1/2 and REALTYCO1/2, come in numbered
        ''' pairs of independent Strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTOR1QUICKField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTOR2QUICKField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYAGT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYAGT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO2Field As String
        
        ''' <summary>
        ''' RECSNDATE is a Nullable Date, compared in its setter by ticks.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECSNDATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' REFINANCE is a three-state flag and starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REFINANCEField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REVERSEMTGField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' REVMTGAMT is independent of REVERSEMTGField. It can hold an amount while that flag is
        ''' False or Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REVMTGAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' RL12* and RL22* are two five-field address sets, and each is independent of RLT1* and
        ''' RLT2*.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL12CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL12STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL12STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL12STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL12ZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL22CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL22STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL22STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL22STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RL22ZIPField As String
        
        ''' <summary>
        ''' The RLT1* group has the same member shapes as RLT2*, name for name, and nothing copies
        ''' between them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTCODField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTEMLField As String
        
        ''' <summary>
        ''' RLT1CARDSID is a Nullable Long, like the other CARDSID members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1COUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1EMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1FAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1NAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1PHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1PHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1PHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1PHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1ZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2AGTCODField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2AGTEMLField As String
        
        ''' <summary>
        ''' RLT2CARDSID is independent of RLT1CARDSID. Both can hold the same number.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2COUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2EMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2FAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2NAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2PHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2PHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2PHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2PHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2ZIPField As String
        
        ''' <summary>
        ''' SALESPERSN is text, kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SALESPERSNField As String
        
        ''' <summary>
        ''' SALESPRICE is a Decimal, while LOANAMOUNT is an Integer. Comparing them mixes types, and
        ''' VB widens the Integer side to Decimal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SALESPRICEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SEARCHERQUICKField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SELPHONEField As String
        
        ''' <summary>
        ''' The SETL* group keeps city and state in one string, SETLCITYST, where other groups use
        ''' separate CITY and STATE fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLAGENTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCHRGSField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCITYSTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCOUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLLICIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLPHONEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSERPROVIDERField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSIGNERField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSIGNERLICIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSTREETField As String
        
        ''' <summary>
        ''' SITLEOPE is a String, while TITLEOPERField is a Nullable Integer. The two are unrelated
        ''' in this code.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SITLEOPEField As String
        
        ''' <summary>
        ''' SNAMES, SNAMESAKA and SNAMESJOIN mirror the BNAMES group in shape. All six are
        ''' independent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SNAMESField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SNAMESAKAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SNAMESJOINField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SORDTAKENBField As String
        
        ''' <summary>
        ''' SPROACKNOW mirrors BPROACKNOW in shape, and both hold verbatim text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SPROACKNOWField As String
        
        ''' <summary>
        ''' SRCHCARDSID is a Nullable Long, like the other CARDSID members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHCARDSIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHCITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHCOUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHNAMEField As String
        
        ''' <summary>
        ''' SRCHNTOS is text, kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHNTOSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHPHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHPHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHSTRET2Field As String
        
        ''' <summary>
        ''' SRCHTYPE is free text, not an enumeration.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHTYPEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRDMKTREField As String
        
        ''' <summary>
        ''' SRH2* is a six-field address set, including a county, independent of the SRCH* address
        ''' fields.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2COUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2STRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2STRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRH2ZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSIGNHUDField As String
        
        ''' <summary>
        ''' STATEOFINC is text. No list of allowed states is checked here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATEOFINCField As String
        
        ''' <summary>
        ''' TECHAPPLY and TECHFEEField are independent. A fee can be set while the flag is False or
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TECHAPPLYField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TECHFEEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TITLEOPER is an Integer code, unrelated in this code to the String SITLEOPEField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEOPERField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' TITLEVEST is free text, kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEVESTField As String
        
        ''' <summary>
        ''' TOINCLUSIV is a three-state flag that starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOINCLUSIVField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' TOTCOMAMT, TOTCOMBASE and TOTCOMPCT are three Decimals. No member computes one from the
        ''' others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTCOMAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTCOMBASEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTCOMPCTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TRACKNAMEField As String
        
        ''' <summary>
        ''' TYPEESTATE is an Integer code with no enumeration here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TYPEESTATEField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' UPDATE_BY and UPDATE_DATEField are never stamped by this class when a property changes.
        ''' Callers must set them explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UPDATE_BYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UPDATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Non-nullable Integer. Unset reads 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private USENEWHUDField As Integer
        
        ''' <summary>
        ''' UWAREA, UWCODE, UWNAME and UWSTUSE are four independent Strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTUSEField As String
        
        ''' <summary>
        ''' cancellationrate is a Nullable Integer, while AGNTUWRATE and INTRATE are Decimal, so a
        ''' fractional rate cannot be held here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cancellationrateField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' customerEmailAddress and CUSTEMAILField are separate members. Setting one leaves the
        ''' other as it was.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private customerEmailAddressField As String
        
        ''' <summary>
        ''' emdFile is a three-state flag. It is independent of uninsuredemdField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emdFileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' escrowDepositDeadline is a Nullable Date. It is paired by name with the flag below, but
        ''' nothing links the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private escrowDepositDeadlineField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private escrowDepositDeadlineApplicableField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' inspectionDeadline and loanCommitmentDeadlineField are independent Nullable Dates with
        ''' no ordering rule.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private inspectionDeadlineField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' isBilledToClientAtPerFileRate and isDataCallFileField are independent three-state flags.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isBilledToClientAtPerFileRateField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isDataCallFileField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private loanCommitmentDeadlineField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' priceplan is free text, kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private priceplanField As String
        
        ''' <summary>
        ''' processorEmailAddress is stored verbatim, and no format check happens here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private processorEmailAddressField As String
        
        ''' <summary>
        ''' quoteFile is a three-state flag that starts as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private quoteFileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The second deadline pair has the same shape as the first and is fully independent of it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private secondEscrowDepositDeadlineField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private secondEscrowDepositDeadlineApplicableField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' secondMtgFile is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private secondMtgFileField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' specialEffectiveDate is a Nullable Date with no link to any other date member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private specialEffectiveDateField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' uninsured, uninsuredemd and uninsuredotherField are three separate flags. None is
        ''' derived from the others or from INSURED.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private uninsuredField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private uninsuredemdField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private uninsuredotherField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Hidden from property grids and designers. It is infrastructure for unknown members, not
        ''' record data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the held object itself, not a copy. It stays Nothing until something
                ' assigns it, because nothing in this class creates one.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every data property, this setter raises no PropertyChanged, and it
                ' replaces the held object without comparing.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the wire member name is the property name exactly, case included.
        ''' Renaming this property renames the element the service sees, and the same holds for
        ''' every property below. IsRequired defaults to False, so a missing element leaves the
        ''' field at its default without calling the setter. EmitDefaultValue defaults to True, so
        ''' Nothing is still written, as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                ' No trimming, defaulting or conversion happens here. A record that lacks this
                ' element returns Nothing.
                Return Me.AGENTCODEField
            End Get
            Set
                ' For strings the guard compares references, not text. Assigning a different
                ' instance holding the same characters still assigns and raises the event.
                ' Assigning the same instance, or Nothing over Nothing, does neither. Every String
                ' property below uses this guard.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    Me.AGENTCODEField = value
                    ' The name passed must match the property name character for character.
                    ' Listeners that filter by name silently miss a change whose string is
                    ' misspelled or left stale after a rename. The field is assigned first, so
                    ' handlers reading the property see the new value.
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The wire element is AGNTCODE. A caller who sets AGENTCODE instead leaves this member as
        ''' Nothing, and it goes out as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTCODE() As String
            Get
                ' Returns the stored reference as is. Because String is immutable, a caller cannot
                ' change the record through the returned value.
                Return Me.AGNTCODEField
            End Get
            Set
                ' Example: with "X1" stored, assigning s & "1" where s holds "X" builds a new
                ' instance at run time, so the check passes and PropertyChanged fires for
                ' AGNTCODE.
                If (Object.ReferenceEquals(Me.AGNTCODEField, value) <> true) Then
                    Me.AGNTCODEField = value
                    ' The event arguments carry only the name, not the old or new value. A
                    ' listener that needs the old value must have cached it before the change.
                    Me.RaisePropertyChanged("AGNTCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTEMAIL is written as its own element. Because no Order is set, its position on the
        ''' wire comes from its name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTEMAIL() As String
            Get
                Return Me.AGNTEMAILField
            End Get
            Set
                ' Assigning Nothing over a stored address counts as a change: it clears the field
                ' and raises the event.
                If (Object.ReferenceEquals(Me.AGNTEMAILField, value) <> true) Then
                    Me.AGNTEMAILField = value
                    Me.RaisePropertyChanged("AGNTEMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTFILENO takes its wire name from the property name, so renaming the property breaks
        ''' binding with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTFILENO() As String
            Get
                Return Me.AGNTFILENOField
            End Get
            Set
                ' Assigning the instance the getter just returned is a no-op, so writing a value
                ' back to itself raises nothing.
                If (Object.ReferenceEquals(Me.AGNTFILENOField, value) <> true) Then
                    Me.AGNTFILENOField = value
                    Me.RaisePropertyChanged("AGNTFILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTNUMBER is a String property, so no numeric conversion happens on read or write.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTNUMBER() As String
            Get
                Return Me.AGNTNUMBERField
            End Get
            Set
                ' Same reference guard as AGNTCODE. Text that differs only in case, such as "a1"
                ' and "A1", is a different instance and raises the event.
                If (Object.ReferenceEquals(Me.AGNTNUMBERField, value) <> true) Then
                    Me.AGNTNUMBERField = value
                    Me.RaisePropertyChanged("AGNTNUMBER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTREMIT() As System.Nullable(Of Boolean)
            Get
                ' Returns a Nullable(Of Boolean) structure by value. Changing the returned copy
                ' does not change the record.
                Return Me.AGNTREMITField
            End Get
            Set
                ' Nullable.Equals treats Nothing as equal to Nothing, so clearing an already empty
                ' value raises nothing. Nothing is not equal to False, so going from empty to
                ' False assigns and raises. Every Nullable property below follows the same rule.
                If (Me.AGNTREMITField.Equals(value) <> true) Then
                    ' This runs only after Equals returns False, for example on a change from
                    ' Nothing to True or from True to False.
                    Me.AGNTREMITField = value
                    Me.RaisePropertyChanged("AGNTREMIT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTSEARCH is a Nullable Decimal member. An empty value is written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTSEARCH() As System.Nullable(Of Decimal)
            Get
                ' Returns Nothing until a value is assigned. Using GetValueOrDefault() reads that
                ' as 0D.
                Return Me.AGNTSEARCHField
            End Get
            Set
                ' Decimal equality compares the numeric value, not the scale. With 2.5 stored,
                ' assigning 2.50 counts as equal, so the field keeps 2.5 and no event is raised.
                ' Any later formatting or serialization shows the old scale. The same applies to
                ' every Decimal property.
                If (Me.AGNTSEARCHField.Equals(value) <> true) Then
                    Me.AGNTSEARCHField = value
                    Me.RaisePropertyChanged("AGNTSEARCH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTUWRATE is a Decimal rate, so a fractional value such as 0.35 is held exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTUWRATE() As System.Nullable(Of Decimal)
            Get
                Return Me.AGNTUWRATEField
            End Get
            Set
                ' Example: with 1.25D stored, assigning 1.26D differs, so the value is stored and
                ' the event is raised once.
                If (Me.AGNTUWRATEField.Equals(value) <> true) Then
                    Me.AGNTUWRATEField = value
                    Me.RaisePropertyChanged("AGNTUWRATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' APPRSPROP is a Nullable Decimal. Its wire element carries the decimal text as the
        ''' serializer formats it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property APPRSPROP() As System.Nullable(Of Decimal)
            Get
                Return Me.APPRSPROPField
            End Get
            Set
                ' Going from 0D to Nothing counts as a change, because an empty value is not equal
                ' to zero.
                If (Me.APPRSPROPField.Equals(value) <> true) Then
                    Me.APPRSPROPField = value
                    Me.RaisePropertyChanged("APPRSPROP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ASMPAMOUNT is a Nullable Decimal, independent of the other amount members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASMPAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.ASMPAMOUNTField
            End Get
            Set
                ' Example: with Nothing stored, assigning Nothing again makes Equals return True,
                ' so nothing is assigned and no event is raised.
                If (Me.ASMPAMOUNTField.Equals(value) <> true) Then
                    Me.ASMPAMOUNTField = value
                    Me.RaisePropertyChanged("ASMPAMOUNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BASEFILE is a three-state flag on the wire as well. An empty value is sent as nil, not
        ''' as false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BASEFILE() As System.Nullable(Of Boolean)
            Get
                Return Me.BASEFILEField
            End Get
            Set
                ' Assigning False over Nothing changes the state, so the field is set and BASEFILE
                ' is reported.
                If (Me.BASEFILEField.Equals(value) <> true) Then
                    Me.BASEFILEField = value
                    Me.RaisePropertyChanged("BASEFILE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BATCHID is a String member. The serializer writes Nothing as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BATCHID() As String
            Get
                Return Me.BATCHIDField
            End Get
            Set
                ' Two separately built copies of one batch text are different references, so
                ' reassigning such a copy raises the event again.
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> true) Then
                    Me.BATCHIDField = value
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BNAMES takes its wire element name from the property name, with no separate Name set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMES() As String
            Get
                Return Me.BNAMESField
            End Get
            Set
                ' Replacing the stored text with a new instance raises PropertyChanged for BNAMES
                ' only. BNAMESJOIN is not touched.
                If (Object.ReferenceEquals(Me.BNAMESField, value) <> true) Then
                    Me.BNAMESField = value
                    Me.RaisePropertyChanged("BNAMES")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BNAMESAKA is an independent String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMESAKA() As String
            Get
                Return Me.BNAMESAKAField
            End Get
            Set
                ' A change here never updates BNAMES or BNAMESJOIN.
                If (Object.ReferenceEquals(Me.BNAMESAKAField, value) <> true) Then
                    Me.BNAMESAKAField = value
                    Me.RaisePropertyChanged("BNAMESAKA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BNAMESJOIN is stored as given. Nothing here builds it from BNAMES or BNAMESAKA.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMESJOIN() As String
            Get
                Return Me.BNAMESJOINField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BNAMESJOINField, value) <> true) Then
                    Me.BNAMESJOINField = value
                    Me.RaisePropertyChanged("BNAMESJOIN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BPROACKNOW is a String member, so the service's text is kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BPROACKNOW() As String
            Get
                Return Me.BPROACKNOWField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BPROACKNOWField, value) <> true) Then
                    Me.BPROACKNOWField = value
                    Me.RaisePropertyChanged("BPROACKNOW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BROKERQUICK is an independent String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BROKERQUICK() As String
            Get
                Return Me.BROKERQUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BROKERQUICKField, value) <> true) Then
                    Me.BROKERQUICKField = value
                    Me.RaisePropertyChanged("BROKERQUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSIGNHUD is a String member, separate from SSIGNHUD.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSIGNHUD() As String
            Get
                Return Me.BSIGNHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSIGNHUDField, value) <> true) Then
                    Me.BSIGNHUDField = value
                    Me.RaisePropertyChanged("BSIGNHUD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BUYPHONE is kept as text, so formatting characters such as dashes and parentheses are
        ''' preserved.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BUYPHONE() As String
            Get
                Return Me.BUYPHONEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BUYPHONEField, value) <> true) Then
                    Me.BUYPHONEField = value
                    Me.RaisePropertyChanged("BUYPHONE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This member follows BUYPHONE because ordinal order places uppercase letters before
        ''' lowercase ones ("U" is 0x55, "i" is 0x69). That is the order the serializer emits,
        ''' whatever order the properties are declared in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BillableFile() As System.Nullable(Of Boolean)
            Get
                ' Returns the three-state value. A test written as If BillableFile Then treats
                ' Nothing like False.
                Return Me.BillableFileField
            End Get
            Set
                If (Me.BillableFileField.Equals(value) <> true) Then
                    Me.BillableFileField = value
                    Me.RaisePropertyChanged("BillableFile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CANCELEDDT() As System.Nullable(Of Date)
            Get
                ' Returns Nothing when the date was never set. Comparing it with DateTime.MinValue
                ' does not make it equal.
                Return Me.CANCELEDDTField
            End Get
            Set
                ' DateTime equality compares ticks only and ignores Kind. Assigning the same
                ' instant with a different Kind, for example Utc over Unspecified, is treated as
                ' no change, so the stored Kind stays as it was. Every Date property below shares
                ' this behaviour.
                If (Me.CANCELEDDTField.Equals(value) <> true) Then
                    Me.CANCELEDDTField = value
                    Me.RaisePropertyChanged("CANCELEDDT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CBANKCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CBANKCODE() As String
            Get
                Return Me.CBANKCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CBANKCODEField, value) <> true) Then
                    Me.CBANKCODEField = value
                    Me.RaisePropertyChanged("CBANKCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                ' Returns 0 for a record that was never read from the service and never assigned.
                Return Me.CCMasterIDField
            End Get
            Set
                ' Equals on a plain Long never sees Nothing. Assigning Nothing from VB converts to
                ' 0 before this comparison runs.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CLOSEDATE is a Nullable Date member. An empty value is written as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEDATE() As System.Nullable(Of Date)
            Get
                Return Me.CLOSEDATEField
            End Get
            Set
                ' Example: with Nothing stored, assigning DateTime.MinValue is not equal, so the
                ' minimum date is stored and CLOSEDATE is reported.
                If (Me.CLOSEDATEField.Equals(value) <> true) Then
                    Me.CLOSEDATEField = value
                    Me.RaisePropertyChanged("CLOSEDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CLOSEOFCR is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEOFCR() As String
            Get
                Return Me.CLOSEOFCRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSEOFCRField, value) <> true) Then
                    Me.CLOSEOFCRField = value
                    Me.RaisePropertyChanged("CLOSEOFCR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CLOSEPREP is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEPREP() As String
            Get
                Return Me.CLOSEPREPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSEPREPField, value) <> true) Then
                    Me.CLOSEPREPField = value
                    Me.RaisePropertyChanged("CLOSEPREP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as a whole Integer, unlike NEEDTIME, ORDERMDTIME and ORDERSTIME, which are
        ''' TimeSpan, and ORDBACKTIM, which is Decimal. Values cannot be moved between these members
        ''' without an explicit conversion under Option Strict On.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETIME() As System.Nullable(Of Integer)
            Get
                Return Me.CLOSETIMEField
            End Get
            Set
                ' Example: with 900 stored, assigning 900 again compares equal, so nothing
                ' happens. Assigning 930 stores 930 and reports CLOSETIME.
                If (Me.CLOSETIMEField.Equals(value) <> true) Then
                    Me.CLOSETIMEField = value
                    Me.RaisePropertyChanged("CLOSETIME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CLOSETYPE is a Nullable Integer code. Nothing here maps its numbers to names.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETYPE() As System.Nullable(Of Integer)
            Get
                Return Me.CLOSETYPEField
            End Get
            Set
                ' Going from 0 to Nothing counts as a change, because an empty value is not equal
                ' to zero.
                If (Me.CLOSETYPEField.Equals(value) <> true) Then
                    Me.CLOSETYPEField = value
                    Me.RaisePropertyChanged("CLOSETYPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The CPL* address properties start here. Each setter raises only its own name, so a
        ''' listener sees six separate notifications when all six are filled.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLCITY() As String
            Get
                Return Me.CPLCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLCITYField, value) <> true) Then
                    Me.CPLCITYField = value
                    Me.RaisePropertyChanged("CPLCITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CPLNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLNAME() As String
            Get
                Return Me.CPLNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLNAMEField, value) <> true) Then
                    Me.CPLNAMEField = value
                    Me.RaisePropertyChanged("CPLNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CPLSTATE is free text, so no list of allowed values is checked.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLSTATE() As String
            Get
                Return Me.CPLSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLSTATEField, value) <> true) Then
                    Me.CPLSTATEField = value
                    Me.RaisePropertyChanged("CPLSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CPLSTRET1 and CPLSTRET2 are two independent street lines.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLSTRET1() As String
            Get
                Return Me.CPLSTRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLSTRET1Field, value) <> true) Then
                    Me.CPLSTRET1Field = value
                    Me.RaisePropertyChanged("CPLSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLSTRET2() As String
            Get
                Return Me.CPLSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLSTRET2Field, value) <> true) Then
                    Me.CPLSTRET2Field = value
                    Me.RaisePropertyChanged("CPLSTRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CPLZIP is a String, so a leading zero survives the round trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLZIP() As String
            Get
                Return Me.CPLZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLZIPField, value) <> true) Then
                    Me.CPLZIPField = value
                    Me.RaisePropertyChanged("CPLZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CREATEDBY is a String member that callers fill.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CREATEDBY() As String
            Get
                Return Me.CREATEDBYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CREATEDBYField, value) <> true) Then
                    Me.CREATEDBYField = value
                    Me.RaisePropertyChanged("CREATEDBY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSHIONAMT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSHIONAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.CUSHIONAMTField
            End Get
            Set
                ' Because Decimal equality ignores scale, assigning 10.00D over 10D counts as no
                ' change.
                If (Me.CUSHIONAMTField.Equals(value) <> true) Then
                    Me.CUSHIONAMTField = value
                    Me.RaisePropertyChanged("CUSHIONAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTBY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTBY() As String
            Get
                Return Me.CUSTBYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTBYField, value) <> true) Then
                    Me.CUSTBYField = value
                    Me.RaisePropertyChanged("CUSTBY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCARDSID is a Nullable Long member. An empty value is written as nil, not as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCARDSID() As System.Nullable(Of Long)
            Get
                Return Me.CUSTCARDSIDField
            End Get
            Set
                ' Example: with 42 stored, assigning 42L compares equal and raises nothing.
                ' Assigning Nothing clears the value and raises CUSTCARDSID.
                If (Me.CUSTCARDSIDField.Equals(value) <> true) Then
                    Me.CUSTCARDSIDField = value
                    Me.RaisePropertyChanged("CUSTCARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCITY is part of the CUST* address, with no link to CUT2CITY.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCITY() As String
            Get
                Return Me.CUSTCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTCITYField, value) <> true) Then
                    Me.CUSTCITYField = value
                    Me.RaisePropertyChanged("CUSTCITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCLASS is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCLASS() As String
            Get
                Return Me.CUSTCLASSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTCLASSField, value) <> true) Then
                    Me.CUSTCLASSField = value
                    Me.RaisePropertyChanged("CUSTCLASS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCODE() As String
            Get
                Return Me.CUSTCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTCODEField, value) <> true) Then
                    Me.CUSTCODEField = value
                    Me.RaisePropertyChanged("CUSTCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCONTCT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCONTCT() As String
            Get
                Return Me.CUSTCONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTCONTCTField, value) <> true) Then
                    Me.CUSTCONTCTField = value
                    Me.RaisePropertyChanged("CUSTCONTCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTCOUNTY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCOUNTY() As String
            Get
                Return Me.CUSTCOUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTCOUNTYField, value) <> true) Then
                    Me.CUSTCOUNTYField = value
                    Me.RaisePropertyChanged("CUSTCOUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTEMAIL is stored verbatim, with no format check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTEMAIL() As String
            Get
                Return Me.CUSTEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTEMAILField, value) <> true) Then
                    Me.CUSTEMAILField = value
                    Me.RaisePropertyChanged("CUSTEMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTFAX is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTFAX() As String
            Get
                Return Me.CUSTFAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTFAXField, value) <> true) Then
                    Me.CUSTFAXField = value
                    Me.RaisePropertyChanged("CUSTFAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTNAME() As String
            Get
                Return Me.CUSTNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTNAMEField, value) <> true) Then
                    Me.CUSTNAMEField = value
                    Me.RaisePropertyChanged("CUSTNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTPHEXT1 and CUSTPHEXT2 are extension strings. Nothing requires a matching phone
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHEXT1() As String
            Get
                Return Me.CUSTPHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTPHEXT1Field, value) <> true) Then
                    Me.CUSTPHEXT1Field = value
                    Me.RaisePropertyChanged("CUSTPHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHEXT2() As String
            Get
                Return Me.CUSTPHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTPHEXT2Field, value) <> true) Then
                    Me.CUSTPHEXT2Field = value
                    Me.RaisePropertyChanged("CUSTPHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTPHONE1 is kept as text, so formatting characters are preserved.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHONE1() As String
            Get
                Return Me.CUSTPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTPHONE1Field, value) <> true) Then
                    Me.CUSTPHONE1Field = value
                    Me.RaisePropertyChanged("CUSTPHONE1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTPHONE2 is a second, independent phone slot.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHONE2() As String
            Get
                Return Me.CUSTPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTPHONE2Field, value) <> true) Then
                    Me.CUSTPHONE2Field = value
                    Me.RaisePropertyChanged("CUSTPHONE2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTQUICK is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTQUICK() As String
            Get
                Return Me.CUSTQUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTQUICKField, value) <> true) Then
                    Me.CUSTQUICKField = value
                    Me.RaisePropertyChanged("CUSTQUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTSTATE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTSTATE() As String
            Get
                Return Me.CUSTSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTSTATEField, value) <> true) Then
                    Me.CUSTSTATEField = value
                    Me.RaisePropertyChanged("CUSTSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTSTRET1 is the first street line of the CUST* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTSTRET1() As String
            Get
                Return Me.CUSTSTRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTSTRET1Field, value) <> true) Then
                    Me.CUSTSTRET1Field = value
                    Me.RaisePropertyChanged("CUSTSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTSTRET2() As String
            Get
                Return Me.CUSTSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTSTRET2Field, value) <> true) Then
                    Me.CUSTSTRET2Field = value
                    Me.RaisePropertyChanged("CUSTSTRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUSTZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTZIP() As String
            Get
                Return Me.CUSTZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTZIPField, value) <> true) Then
                    Me.CUSTZIPField = value
                    Me.RaisePropertyChanged("CUSTZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The CUT2* properties mirror the CUST* address set. Setting them never changes the CUST*
        ''' values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2CITY() As String
            Get
                Return Me.CUT2CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUT2CITYField, value) <> true) Then
                    Me.CUT2CITYField = value
                    Me.RaisePropertyChanged("CUT2CITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUT2STATE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2STATE() As String
            Get
                Return Me.CUT2STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUT2STATEField, value) <> true) Then
                    Me.CUT2STATEField = value
                    Me.RaisePropertyChanged("CUT2STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2STRET1() As String
            Get
                Return Me.CUT2STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUT2STRET1Field, value) <> true) Then
                    Me.CUT2STRET1Field = value
                    Me.RaisePropertyChanged("CUT2STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2STRET2() As String
            Get
                Return Me.CUT2STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUT2STRET2Field, value) <> true) Then
                    Me.CUT2STRET2Field = value
                    Me.RaisePropertyChanged("CUT2STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUT2ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2ZIP() As String
            Get
                Return Me.CUT2ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUT2ZIPField, value) <> true) Then
                    Me.CUT2ZIPField = value
                    Me.RaisePropertyChanged("CUT2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Non-nullable. A message lacking ClientID leaves it at 0, because the setter is never
        ''' called for a missing element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                ' Returns 0 when the message had no ClientID. Callers cannot tell that apart from
                ' a real 0.
                Return Me.ClientIDField
            End Get
            Set
                ' Example: with 0 stored, assigning 7 stores 7 and reports ClientID. Assigning 7
                ' again raises nothing.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DAYSELLER is a three-state Nullable Boolean.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DAYSELLER() As System.Nullable(Of Boolean)
            Get
                Return Me.DAYSELLERField
            End Get
            Set
                ' A change from True to Nothing counts, so clearing the flag raises the event.
                If (Me.DAYSELLERField.Equals(value) <> true) Then
                    Me.DAYSELLERField = value
                    Me.RaisePropertyChanged("DAYSELLER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DISBURSEDT is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DISBURSEDT() As System.Nullable(Of Date)
            Get
                Return Me.DISBURSEDTField
            End Get
            Set
                If (Me.DISBURSEDTField.Equals(value) <> true) Then
                    Me.DISBURSEDTField = value
                    Me.RaisePropertyChanged("DISBURSEDT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DISCPOINTS is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DISCPOINTS() As System.Nullable(Of Decimal)
            Get
                Return Me.DISCPOINTSField
            End Get
            Set
                If (Me.DISCPOINTSField.Equals(value) <> true) Then
                    Me.DISCPOINTSField = value
                    Me.RaisePropertyChanged("DISCPOINTS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DUEBACKDAT is a Nullable Date, paired by name with the Integer DUEBACKTIM.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DUEBACKDAT() As System.Nullable(Of Date)
            Get
                Return Me.DUEBACKDATField
            End Get
            Set
                If (Me.DUEBACKDATField.Equals(value) <> true) Then
                    Me.DUEBACKDATField = value
                    Me.RaisePropertyChanged("DUEBACKDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DUEBACKTIM is a Nullable Integer. A value such as 14.5 from ORDBACKTIM needs CInt to
        ''' fit, and CInt gives 14 because it rounds half to even.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DUEBACKTIM() As System.Nullable(Of Integer)
            Get
                Return Me.DUEBACKTIMField
            End Get
            Set
                If (Me.DUEBACKTIMField.Equals(value) <> true) Then
                    Me.DUEBACKTIMField = value
                    Me.RaisePropertyChanged("DUEBACKTIM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EQTYAMOUNT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EQTYAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.EQTYAMOUNTField
            End Get
            Set
                If (Me.EQTYAMOUNTField.Equals(value) <> true) Then
                    Me.EQTYAMOUNTField = value
                    Me.RaisePropertyChanged("EQTYAMOUNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FHAVACASNO is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FHAVACASNO() As String
            Get
                Return Me.FHAVACASNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FHAVACASNOField, value) <> true) Then
                    Me.FHAVACASNOField = value
                    Me.RaisePropertyChanged("FHAVACASNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FILELOCKED is only stored and reported. No setter in this class checks it before
        ''' changing a value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILELOCKED() As System.Nullable(Of Boolean)
            Get
                Return Me.FILELOCKEDField
            End Get
            Set
                If (Me.FILELOCKEDField.Equals(value) <> true) Then
                    Me.FILELOCKEDField = value
                    Me.RaisePropertyChanged("FILELOCKED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FILENAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENAME() As String
            Get
                Return Me.FILENAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FILENAMEField, value) <> true) Then
                    Me.FILENAMEField = value
                    Me.RaisePropertyChanged("FILENAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FILENO is a String, independent of PREVFILENO and AGNTFILENO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FILESTATUS is free text, compared by reference in its setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILESTATUS() As String
            Get
                Return Me.FILESTATUSField
            End Get
            Set
                ' A status string rebuilt from the same characters is a new reference, so it
                ' raises PropertyChanged again.
                If (Object.ReferenceEquals(Me.FILESTATUSField, value) <> true) Then
                    Me.FILESTATUSField = value
                    Me.RaisePropertyChanged("FILESTATUS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FLIPCASH is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FLIPCASH() As System.Nullable(Of Boolean)
            Get
                Return Me.FLIPCASHField
            End Get
            Set
                If (Me.FLIPCASHField.Equals(value) <> true) Then
                    Me.FLIPCASHField = value
                    Me.RaisePropertyChanged("FLIPCASH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FSTPAYDATE is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FSTPAYDATE() As System.Nullable(Of Date)
            Get
                Return Me.FSTPAYDATEField
            End Get
            Set
                If (Me.FSTPAYDATEField.Equals(value) <> true) Then
                    Me.FSTPAYDATEField = value
                    Me.RaisePropertyChanged("FSTPAYDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The mixed-case name is used both on the wire and in the event name. Listeners must match
        ''' that case.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileWasGivenInformantAccess() As System.Nullable(Of Boolean)
            Get
                Return Me.FileWasGivenInformantAccessField
            End Get
            Set
                If (Me.FileWasGivenInformantAccessField.Equals(value) <> true) Then
                    Me.FileWasGivenInformantAccessField = value
                    Me.RaisePropertyChanged("FileWasGivenInformantAccess")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INSURED is independent of the uninsured flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSURED() As System.Nullable(Of Boolean)
            Get
                Return Me.INSUREDField
            End Get
            Set
                If (Me.INSUREDField.Equals(value) <> true) Then
                    Me.INSUREDField = value
                    Me.RaisePropertyChanged("INSURED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The INT2* address properties form a five-field set with no link to other groups.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2CITY() As String
            Get
                Return Me.INT2CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT2CITYField, value) <> true) Then
                    Me.INT2CITYField = value
                    Me.RaisePropertyChanged("INT2CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2STATE() As String
            Get
                Return Me.INT2STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT2STATEField, value) <> true) Then
                    Me.INT2STATEField = value
                    Me.RaisePropertyChanged("INT2STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2STRET1() As String
            Get
                Return Me.INT2STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT2STRET1Field, value) <> true) Then
                    Me.INT2STRET1Field = value
                    Me.RaisePropertyChanged("INT2STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2STRET2() As String
            Get
                Return Me.INT2STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT2STRET2Field, value) <> true) Then
                    Me.INT2STRET2Field = value
                    Me.RaisePropertyChanged("INT2STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INT2ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2ZIP() As String
            Get
                Return Me.INT2ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT2ZIPField, value) <> true) Then
                    Me.INT2ZIPField = value
                    Me.RaisePropertyChanged("INT2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTBEGDATE is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTBEGDATE() As System.Nullable(Of Date)
            Get
                Return Me.INTBEGDATEField
            End Get
            Set
                If (Me.INTBEGDATEField.Equals(value) <> true) Then
                    Me.INTBEGDATEField = value
                    Me.RaisePropertyChanged("INTBEGDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTEGRATED is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTEGRATED() As System.Nullable(Of Boolean)
            Get
                Return Me.INTEGRATEDField
            End Get
            Set
                If (Me.INTEGRATEDField.Equals(value) <> true) Then
                    Me.INTEGRATEDField = value
                    Me.RaisePropertyChanged("INTEGRATED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTERDAYYR is a Nullable Integer member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERDAYYR() As System.Nullable(Of Integer)
            Get
                Return Me.INTERDAYYRField
            End Get
            Set
                ' Assigning 360 over 365 differs, so 360 is stored and INTERDAYYR is reported.
                If (Me.INTERDAYYRField.Equals(value) <> true) Then
                    Me.INTERDAYYRField = value
                    Me.RaisePropertyChanged("INTERDAYYR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTERFMDAT has no ordering rule relative to INTERTODAT.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERFMDAT() As System.Nullable(Of Date)
            Get
                Return Me.INTERFMDATField
            End Get
            Set
                If (Me.INTERFMDATField.Equals(value) <> true) Then
                    Me.INTERFMDATField = value
                    Me.RaisePropertyChanged("INTERFMDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTERPERDY is a Nullable Decimal. While it is empty, INTERPERDY * days is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERPERDY() As System.Nullable(Of Decimal)
            Get
                Return Me.INTERPERDYField
            End Get
            Set
                If (Me.INTERPERDYField.Equals(value) <> true) Then
                    Me.INTERPERDYField = value
                    Me.RaisePropertyChanged("INTERPERDY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTERTODAT can be set earlier than INTERFMDAT without any error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERTODAT() As System.Nullable(Of Date)
            Get
                Return Me.INTERTODATField
            End Get
            Set
                If (Me.INTERTODATField.Equals(value) <> true) Then
                    Me.INTERTODATField = value
                    Me.RaisePropertyChanged("INTERTODAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTERTYPE is a Nullable Integer code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERTYPE() As System.Nullable(Of Integer)
            Get
                Return Me.INTERTYPEField
            End Get
            Set
                If (Me.INTERTYPEField.Equals(value) <> true) Then
                    Me.INTERTYPEField = value
                    Me.RaisePropertyChanged("INTERTYPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTINTERST is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINTERST() As System.Nullable(Of Decimal)
            Get
                Return Me.INTINTERSTField
            End Get
            Set
                If (Me.INTINTERSTField.Equals(value) <> true) Then
                    Me.INTINTERSTField = value
                    Me.RaisePropertyChanged("INTINTERST")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTRATE keeps the caller's scale, except that an equal value with a different scale does
        ''' not replace the stored one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTRATE() As System.Nullable(Of Decimal)
            Get
                Return Me.INTRATEField
            End Get
            Set
                ' Example: with 4.5D stored, assigning 4.50D compares equal, so 4.5 stays and no
                ' event fires.
                If (Me.INTRATEField.Equals(value) <> true) Then
                    Me.INTRATEField = value
                    Me.RaisePropertyChanged("INTRATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The INVT* properties start here. Each one raises only its own name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTCITY() As String
            Get
                Return Me.INVTCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTCITYField, value) <> true) Then
                    Me.INVTCITYField = value
                    Me.RaisePropertyChanged("INVTCITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTCONTCT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTCONTCT() As String
            Get
                Return Me.INVTCONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTCONTCTField, value) <> true) Then
                    Me.INVTCONTCTField = value
                    Me.RaisePropertyChanged("INVTCONTCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTEMAIL is stored verbatim, with no format check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTEMAIL() As String
            Get
                Return Me.INVTEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTEMAILField, value) <> true) Then
                    Me.INVTEMAILField = value
                    Me.RaisePropertyChanged("INVTEMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTFAX is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTFAX() As String
            Get
                Return Me.INVTFAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTFAXField, value) <> true) Then
                    Me.INVTFAXField = value
                    Me.RaisePropertyChanged("INVTFAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTNAME() As String
            Get
                Return Me.INVTNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTNAMEField, value) <> true) Then
                    Me.INVTNAMEField = value
                    Me.RaisePropertyChanged("INVTNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTPHEXT1 is an extension string with no required matching phone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHEXT1() As String
            Get
                Return Me.INVTPHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTPHEXT1Field, value) <> true) Then
                    Me.INVTPHEXT1Field = value
                    Me.RaisePropertyChanged("INVTPHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHEXT2() As String
            Get
                Return Me.INVTPHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTPHEXT2Field, value) <> true) Then
                    Me.INVTPHEXT2Field = value
                    Me.RaisePropertyChanged("INVTPHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTPHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHONE1() As String
            Get
                Return Me.INVTPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTPHONE1Field, value) <> true) Then
                    Me.INVTPHONE1Field = value
                    Me.RaisePropertyChanged("INVTPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHONE2() As String
            Get
                Return Me.INVTPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTPHONE2Field, value) <> true) Then
                    Me.INVTPHONE2Field = value
                    Me.RaisePropertyChanged("INVTPHONE2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTRCODE is text, with no lookup against INVTNAME.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTRCODE() As String
            Get
                Return Me.INVTRCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTRCODEField, value) <> true) Then
                    Me.INVTRCODEField = value
                    Me.RaisePropertyChanged("INVTRCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTSTATE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTATE() As String
            Get
                Return Me.INVTSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTSTATEField, value) <> true) Then
                    Me.INVTSTATEField = value
                    Me.RaisePropertyChanged("INVTSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTSTRET1 and INVTSTRET2 are two independent street lines.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTRET1() As String
            Get
                Return Me.INVTSTRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTSTRET1Field, value) <> true) Then
                    Me.INVTSTRET1Field = value
                    Me.RaisePropertyChanged("INVTSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTRET2() As String
            Get
                Return Me.INVTSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTSTRET2Field, value) <> true) Then
                    Me.INVTSTRET2Field = value
                    Me.RaisePropertyChanged("INVTSTRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INVTZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTZIP() As String
            Get
                Return Me.INVTZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTZIPField, value) <> true) Then
                    Me.INVTZIPField = value
                    Me.RaisePropertyChanged("INVTZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean. Unlike the neighbouring Is* flags, it has no third "unknown" state.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISUPDATED() As Boolean
            Get
                ' Returns False for a record whose message lacked ISUPDATED, because the field
                ' default is False.
                Return Me.ISUPDATEDField
            End Get
            Set
                ' Only a real flip between False and True raises the event. Assigning False on a
                ' new record does nothing.
                If (Me.ISUPDATEDField.Equals(value) <> true) Then
                    Me.ISUPDATEDField = value
                    Me.RaisePropertyChanged("ISUPDATED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsClosersDocsFile is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsClosersDocsFile() As System.Nullable(Of Boolean)
            Get
                Return Me.IsClosersDocsFileField
            End Get
            Set
                If (Me.IsClosersDocsFileField.Equals(value) <> true) Then
                    Me.IsClosersDocsFileField = value
                    Me.RaisePropertyChanged("IsClosersDocsFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Boolean has three states: True, False and Nothing. In a VB If test, Nothing
        ''' takes the False branch. Use HasValue when "not known" must be handled differently from
        ''' False. The other Nullable(Of Boolean) flags behave the same way.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsComplete() As System.Nullable(Of Boolean)
            Get
                ' Returns the three-state value unchanged. A caller who needs a plain Boolean must
                ' choose how Nothing maps.
                Return Me.IsCompleteField
            End Get
            Set
                If (Me.IsCompleteField.Equals(value) <> true) Then
                    Me.IsCompleteField = value
                    Me.RaisePropertyChanged("IsComplete")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsFileReadyForInformantBilling is independent of the other Is* flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsFileReadyForInformantBilling() As System.Nullable(Of Boolean)
            Get
                Return Me.IsFileReadyForInformantBillingField
            End Get
            Set
                If (Me.IsFileReadyForInformantBillingField.Equals(value) <> true) Then
                    Me.IsFileReadyForInformantBillingField = value
                    Me.RaisePropertyChanged("IsFileReadyForInformantBilling")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsInformantFile and IsInformantLiteFile are separate. Both can be True at once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsInformantFile() As System.Nullable(Of Boolean)
            Get
                Return Me.IsInformantFileField
            End Get
            Set
                If (Me.IsInformantFileField.Equals(value) <> true) Then
                    Me.IsInformantFileField = value
                    Me.RaisePropertyChanged("IsInformantFile")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsInformantLiteFile() As System.Nullable(Of Boolean)
            Get
                Return Me.IsInformantLiteFileField
            End Get
            Set
                If (Me.IsInformantLiteFileField.Equals(value) <> true) Then
                    Me.IsInformantLiteFileField = value
                    Me.RaisePropertyChanged("IsInformantLiteFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The LEND2* contact properties start here. They have no address fields under this prefix.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2CONTCT() As String
            Get
                Return Me.LEND2CONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2CONTCTField, value) <> true) Then
                    Me.LEND2CONTCTField = value
                    Me.RaisePropertyChanged("LEND2CONTCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LEND2EMAIL is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2EMAIL() As String
            Get
                Return Me.LEND2EMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2EMAILField, value) <> true) Then
                    Me.LEND2EMAILField = value
                    Me.RaisePropertyChanged("LEND2EMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LEND2FAX is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2FAX() As String
            Get
                Return Me.LEND2FAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2FAXField, value) <> true) Then
                    Me.LEND2FAXField = value
                    Me.RaisePropertyChanged("LEND2FAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LEND2PHEXT1 is an extension string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2PHEXT1() As String
            Get
                Return Me.LEND2PHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2PHEXT1Field, value) <> true) Then
                    Me.LEND2PHEXT1Field = value
                    Me.RaisePropertyChanged("LEND2PHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2PHEXT2() As String
            Get
                Return Me.LEND2PHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2PHEXT2Field, value) <> true) Then
                    Me.LEND2PHEXT2Field = value
                    Me.RaisePropertyChanged("LEND2PHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LEND2PHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2PHONE1() As String
            Get
                Return Me.LEND2PHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2PHONE1Field, value) <> true) Then
                    Me.LEND2PHONE1Field = value
                    Me.RaisePropertyChanged("LEND2PHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEND2PHONE2() As String
            Get
                Return Me.LEND2PHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LEND2PHONE2Field, value) <> true) Then
                    Me.LEND2PHONE2Field = value
                    Me.RaisePropertyChanged("LEND2PHONE2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDATTACH is independent of LENDATTMNT, despite the similar name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDATTACH() As String
            Get
                Return Me.LENDATTACHField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDATTACHField, value) <> true) Then
                    Me.LENDATTACHField = value
                    Me.RaisePropertyChanged("LENDATTACH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDATTMNT is a String member with its own wire element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDATTMNT() As String
            Get
                Return Me.LENDATTMNTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDATTMNTField, value) <> true) Then
                    Me.LENDATTMNTField = value
                    Me.RaisePropertyChanged("LENDATTMNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDCARDSID is a Nullable Long member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCARDSID() As System.Nullable(Of Long)
            Get
                Return Me.LENDCARDSIDField
            End Get
            Set
                If (Me.LENDCARDSIDField.Equals(value) <> true) Then
                    Me.LENDCARDSIDField = value
                    Me.RaisePropertyChanged("LENDCARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDCITY is part of the LEND* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCITY() As String
            Get
                Return Me.LENDCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDCITYField, value) <> true) Then
                    Me.LENDCITYField = value
                    Me.RaisePropertyChanged("LENDCITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCODE() As String
            Get
                Return Me.LENDCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDCODEField, value) <> true) Then
                    Me.LENDCODEField = value
                    Me.RaisePropertyChanged("LENDCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDCONTCT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCONTCT() As String
            Get
                Return Me.LENDCONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDCONTCTField, value) <> true) Then
                    Me.LENDCONTCTField = value
                    Me.RaisePropertyChanged("LENDCONTCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDCOUNTY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCOUNTY() As String
            Get
                Return Me.LENDCOUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDCOUNTYField, value) <> true) Then
                    Me.LENDCOUNTYField = value
                    Me.RaisePropertyChanged("LENDCOUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDDAYINS is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDDAYINS() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDDAYINSField
            End Get
            Set
                If (Me.LENDDAYINSField.Equals(value) <> true) Then
                    Me.LENDDAYINSField = value
                    Me.RaisePropertyChanged("LENDDAYINS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDEMAIL is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDEMAIL() As String
            Get
                Return Me.LENDEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDEMAILField, value) <> true) Then
                    Me.LENDEMAILField = value
                    Me.RaisePropertyChanged("LENDEMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDFAX is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDFAX() As String
            Get
                Return Me.LENDFAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDFAXField, value) <> true) Then
                    Me.LENDFAXField = value
                    Me.RaisePropertyChanged("LENDFAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDINSURE is a String, not a flag. Its text is kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDINSURE() As String
            Get
                Return Me.LENDINSUREField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDINSUREField, value) <> true) Then
                    Me.LENDINSUREField = value
                    Me.RaisePropertyChanged("LENDINSURE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDLATDAY is a Nullable Decimal, independent of LENDLATPCT.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDLATDAY() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDLATDAYField
            End Get
            Set
                If (Me.LENDLATDAYField.Equals(value) <> true) Then
                    Me.LENDLATDAYField = value
                    Me.RaisePropertyChanged("LENDLATDAY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDLATPCT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDLATPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDLATPCTField
            End Get
            Set
                If (Me.LENDLATPCTField.Equals(value) <> true) Then
                    Me.LENDLATPCTField = value
                    Me.RaisePropertyChanged("LENDLATPCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDNAME is a String member, independent of LENDSHNAME.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDNAME() As String
            Get
                Return Me.LENDNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDNAMEField, value) <> true) Then
                    Me.LENDNAMEField = value
                    Me.RaisePropertyChanged("LENDNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDPAYAT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPAYAT() As String
            Get
                Return Me.LENDPAYATField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDPAYATField, value) <> true) Then
                    Me.LENDPAYATField = value
                    Me.RaisePropertyChanged("LENDPAYAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDPHEXT1 is an extension string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHEXT1() As String
            Get
                Return Me.LENDPHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDPHEXT1Field, value) <> true) Then
                    Me.LENDPHEXT1Field = value
                    Me.RaisePropertyChanged("LENDPHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHEXT2() As String
            Get
                Return Me.LENDPHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDPHEXT2Field, value) <> true) Then
                    Me.LENDPHEXT2Field = value
                    Me.RaisePropertyChanged("LENDPHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDPHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHONE1() As String
            Get
                Return Me.LENDPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDPHONE1Field, value) <> true) Then
                    Me.LENDPHONE1Field = value
                    Me.RaisePropertyChanged("LENDPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHONE2() As String
            Get
                Return Me.LENDPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDPHONE2Field, value) <> true) Then
                    Me.LENDPHONE2Field = value
                    Me.RaisePropertyChanged("LENDPHONE2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDQUICK is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDQUICK() As String
            Get
                Return Me.LENDQUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDQUICKField, value) <> true) Then
                    Me.LENDQUICKField = value
                    Me.RaisePropertyChanged("LENDQUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDSHNAME is never derived from LENDNAME here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSHNAME() As String
            Get
                Return Me.LENDSHNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSHNAMEField, value) <> true) Then
                    Me.LENDSHNAMEField = value
                    Me.RaisePropertyChanged("LENDSHNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDSTATE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTATE() As String
            Get
                Return Me.LENDSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSTATEField, value) <> true) Then
                    Me.LENDSTATEField = value
                    Me.RaisePropertyChanged("LENDSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDSTRET1 is the first street line of the LEND* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTRET1() As String
            Get
                Return Me.LENDSTRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSTRET1Field, value) <> true) Then
                    Me.LENDSTRET1Field = value
                    Me.RaisePropertyChanged("LENDSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTRET2() As String
            Get
                Return Me.LENDSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSTRET2Field, value) <> true) Then
                    Me.LENDSTRET2Field = value
                    Me.RaisePropertyChanged("LENDSTRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDTRUSTE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDTRUSTE() As String
            Get
                Return Me.LENDTRUSTEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDTRUSTEField, value) <> true) Then
                    Me.LENDTRUSTEField = value
                    Me.RaisePropertyChanged("LENDTRUSTE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDVACLS is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDVACLS() As System.Nullable(Of Boolean)
            Get
                Return Me.LENDVACLSField
            End Get
            Set
                If (Me.LENDVACLSField.Equals(value) <> true) Then
                    Me.LENDVACLSField = value
                    Me.RaisePropertyChanged("LENDVACLS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDZIP() As String
            Get
                Return Me.LENDZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDZIPField, value) <> true) Then
                    Me.LENDZIPField = value
                    Me.RaisePropertyChanged("LENDZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LND2CARDSID is a Nullable Long member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2CARDSID() As System.Nullable(Of Long)
            Get
                Return Me.LND2CARDSIDField
            End Get
            Set
                If (Me.LND2CARDSIDField.Equals(value) <> true) Then
                    Me.LND2CARDSIDField = value
                    Me.RaisePropertyChanged("LND2CARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The LND2* address properties start here, under a prefix spelled differently from LEND2*.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2CITY() As String
            Get
                Return Me.LND2CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2CITYField, value) <> true) Then
                    Me.LND2CITYField = value
                    Me.RaisePropertyChanged("LND2CITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LND2COUNTY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2COUNTY() As String
            Get
                Return Me.LND2COUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2COUNTYField, value) <> true) Then
                    Me.LND2COUNTYField = value
                    Me.RaisePropertyChanged("LND2COUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2STATE() As String
            Get
                Return Me.LND2STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2STATEField, value) <> true) Then
                    Me.LND2STATEField = value
                    Me.RaisePropertyChanged("LND2STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2STRET1() As String
            Get
                Return Me.LND2STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2STRET1Field, value) <> true) Then
                    Me.LND2STRET1Field = value
                    Me.RaisePropertyChanged("LND2STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2STRET2() As String
            Get
                Return Me.LND2STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2STRET2Field, value) <> true) Then
                    Me.LND2STRET2Field = value
                    Me.RaisePropertyChanged("LND2STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LND2ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2ZIP() As String
            Get
                Return Me.LND2ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LND2ZIPField, value) <> true) Then
                    Me.LND2ZIPField = value
                    Me.RaisePropertyChanged("LND2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LNDCEQLOAN is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LNDCEQLOAN() As System.Nullable(Of Boolean)
            Get
                Return Me.LNDCEQLOANField
            End Get
            Set
                If (Me.LNDCEQLOANField.Equals(value) <> true) Then
                    Me.LNDCEQLOANField = value
                    Me.RaisePropertyChanged("LNDCEQLOAN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable Integer, not Decimal. It holds whole units only, up to 2,147,483,647. Assigning
        ''' a Decimal such as SALESPRICE needs an explicit conversion under Option Strict On. CInt
        ''' rounds half to even, so CInt(250000.5D) gives 250000.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANAMOUNT() As System.Nullable(Of Integer)
            Get
                Return Me.LOANAMOUNTField
            End Get
            Set
                ' Example: with 250000 stored, assigning 250000 raises nothing. Assigning Nothing
                ' clears it and reports LOANAMOUNT.
                If (Me.LOANAMOUNTField.Equals(value) <> true) Then
                    Me.LOANAMOUNTField = value
                    Me.RaisePropertyChanged("LOANAMOUNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LOANMONTHS is never computed from LOANYEARS.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANMONTHS() As System.Nullable(Of Integer)
            Get
                Return Me.LOANMONTHSField
            End Get
            Set
                ' Lifted multiplication such as LOANYEARS * 12 gives Nothing when LOANYEARS is
                ' empty, and assigning that result clears this member.
                If (Me.LOANMONTHSField.Equals(value) <> true) Then
                    Me.LOANMONTHSField = value
                    Me.RaisePropertyChanged("LOANMONTHS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LOANNO is a String, so leading zeros are kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANNO() As String
            Get
                Return Me.LOANNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LOANNOField, value) <> true) Then
                    Me.LOANNOField = value
                    Me.RaisePropertyChanged("LOANNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LOANYEARS is a Nullable Integer member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANYEARS() As System.Nullable(Of Integer)
            Get
                Return Me.LOANYEARSField
            End Get
            Set
                If (Me.LOANYEARSField.Equals(value) <> true) Then
                    Me.LOANYEARSField = value
                    Me.RaisePropertyChanged("LOANYEARS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MATURDATE is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MATURDATE() As System.Nullable(Of Date)
            Get
                Return Me.MATURDATEField
            End Get
            Set
                If (Me.MATURDATEField.Equals(value) <> true) Then
                    Me.MATURDATEField = value
                    Me.RaisePropertyChanged("MATURDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MLSFEE is a three-state flag, independent of the MLSFEE amounts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEE() As System.Nullable(Of Boolean)
            Get
                Return Me.MLSFEEField
            End Get
            Set
                If (Me.MLSFEEField.Equals(value) <> true) Then
                    Me.MLSFEEField = value
                    Me.RaisePropertyChanged("MLSFEE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MLSFEEAMT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEEAMTField
            End Get
            Set
                If (Me.MLSFEEAMTField.Equals(value) <> true) Then
                    Me.MLSFEEAMTField = value
                    Me.RaisePropertyChanged("MLSFEEAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MLSFEEPER is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEEPER() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEEPERField
            End Get
            Set
                If (Me.MLSFEEPERField.Equals(value) <> true) Then
                    Me.MLSFEEPERField = value
                    Me.RaisePropertyChanged("MLSFEEPER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MLSFEERED is a String among otherwise numeric MLSFEE members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEERED() As String
            Get
                Return Me.MLSFEEREDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MLSFEEREDField, value) <> true) Then
                    Me.MLSFEEREDField = value
                    Me.RaisePropertyChanged("MLSFEERED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MLSFEETOT is stored as given, not summed from the other MLSFEE members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEETOT() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEETOTField
            End Get
            Set
                ' Updating MLSFEEAMT does not reach this setter, so the total keeps its old value.
                If (Me.MLSFEETOTField.Equals(value) <> true) Then
                    Me.MLSFEETOTField = value
                    Me.RaisePropertyChanged("MLSFEETOT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NEEDTIME() As System.Nullable(Of System.TimeSpan)
            Get
                ' Returns the stored span by value. Nothing means no duration was set, not zero.
                Return Me.NEEDTIMEField
            End Get
            Set
                ' TimeSpan equality compares ticks. Nothing versus TimeSpan.Zero counts as a
                ' change, because an empty Nullable is not equal to a zero value.
                If (Me.NEEDTIMEField.Equals(value) <> true) Then
                    Me.NEEDTIMEField = value
                    Me.RaisePropertyChanged("NEEDTIME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' OFFICECODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OFFICECODE() As String
            Get
                Return Me.OFFICECODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OFFICECODEField, value) <> true) Then
                    Me.OFFICECODEField = value
                    Me.RaisePropertyChanged("OFFICECODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' OPERATOR is a VB keyword, so the property name must be written in brackets. The wire
        ''' member name and the PropertyChanged name are still plain "OPERATOR".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [OPERATOR]() As String
            Get
                ' Callers outside this class must also write the property as [OPERATOR] when they
                ' access it.
                Return Me.OPERATORField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OPERATORField, value) <> true) Then
                    Me.OPERATORField = value
                    Me.RaisePropertyChanged("OPERATOR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDBACKDAT is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBACKDAT() As System.Nullable(Of Date)
            Get
                Return Me.ORDBACKDATField
            End Get
            Set
                If (Me.ORDBACKDATField.Equals(value) <> true) Then
                    Me.ORDBACKDATField = value
                    Me.RaisePropertyChanged("ORDBACKDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared as Decimal even though the other *TIM members are Integer. A value like 14.5
        ''' survives here but would not in DUEBACKTIM or ORDMADETIM.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBACKTIM() As System.Nullable(Of Decimal)
            Get
                ' Returns a Decimal, so it can carry fractions that the Integer time members
                ' cannot.
                Return Me.ORDBACKTIMField
            End Get
            Set
                If (Me.ORDBACKTIMField.Equals(value) <> true) Then
                    Me.ORDBACKTIMField = value
                    Me.RaisePropertyChanged("ORDBACKTIM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDBYCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBYCODE() As String
            Get
                Return Me.ORDBYCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ORDBYCODEField, value) <> true) Then
                    Me.ORDBYCODEField = value
                    Me.RaisePropertyChanged("ORDBYCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDERCLASS is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERCLASS() As String
            Get
                Return Me.ORDERCLASSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ORDERCLASSField, value) <> true) Then
                    Me.ORDERCLASSField = value
                    Me.RaisePropertyChanged("ORDERCLASS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDEREDBY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDEREDBY() As String
            Get
                Return Me.ORDEREDBYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ORDEREDBYField, value) <> true) Then
                    Me.ORDEREDBYField = value
                    Me.RaisePropertyChanged("ORDEREDBY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDERMDTIME is a Nullable TimeSpan member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERMDTIME() As System.Nullable(Of System.TimeSpan)
            Get
                Return Me.ORDERMDTIMEField
            End Get
            Set
                ' Example: a span of 90 minutes and one of 1.5 hours both hold 54,000,000,000
                ' ticks, so assigning either over the other raises nothing.
                If (Me.ORDERMDTIMEField.Equals(value) <> true) Then
                    Me.ORDERMDTIMEField = value
                    Me.RaisePropertyChanged("ORDERMDTIME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDERSTIME is a Nullable TimeSpan, independent of ORDERMDTIME.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERSTIME() As System.Nullable(Of System.TimeSpan)
            Get
                Return Me.ORDERSTIMEField
            End Get
            Set
                If (Me.ORDERSTIMEField.Equals(value) <> true) Then
                    Me.ORDERSTIMEField = value
                    Me.RaisePropertyChanged("ORDERSTIME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDERTYPE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERTYPE() As String
            Get
                Return Me.ORDERTYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ORDERTYPEField, value) <> true) Then
                    Me.ORDERTYPEField = value
                    Me.RaisePropertyChanged("ORDERTYPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDMADEDAT is a Nullable Date, paired by name with the Integer ORDMADETIM.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMADEDAT() As System.Nullable(Of Date)
            Get
                Return Me.ORDMADEDATField
            End Get
            Set
                If (Me.ORDMADEDATField.Equals(value) <> true) Then
                    Me.ORDMADEDATField = value
                    Me.RaisePropertyChanged("ORDMADEDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDMADETIM is a Nullable Integer. It cannot be assigned directly from the TimeSpan
        ''' ORDERMDTIME under Option Strict On.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMADETIM() As System.Nullable(Of Integer)
            Get
                Return Me.ORDMADETIMField
            End Get
            Set
                If (Me.ORDMADETIMField.Equals(value) <> true) Then
                    Me.ORDMADETIMField = value
                    Me.RaisePropertyChanged("ORDMADETIM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDMKTREP is an Integer, while SRDMKTRE is a String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMKTREP() As System.Nullable(Of Integer)
            Get
                Return Me.ORDMKTREPField
            End Get
            Set
                If (Me.ORDMKTREPField.Equals(value) <> true) Then
                    Me.ORDMKTREPField = value
                    Me.RaisePropertyChanged("ORDMKTREP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDTAKENBY is an Integer, while SORDTAKENB is a String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDTAKENBY() As System.Nullable(Of Integer)
            Get
                Return Me.ORDTAKENBYField
            End Get
            Set
                If (Me.ORDTAKENBYField.Equals(value) <> true) Then
                    Me.ORDTAKENBYField = value
                    Me.RaisePropertyChanged("ORDTAKENBY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' OWNCEQSALE is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OWNCEQSALE() As System.Nullable(Of Boolean)
            Get
                Return Me.OWNCEQSALEField
            End Get
            Set
                If (Me.OWNCEQSALEField.Equals(value) <> true) Then
                    Me.OWNCEQSALEField = value
                    Me.RaisePropertyChanged("OWNCEQSALE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PAYSCHEDUL is a Nullable Integer code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYSCHEDUL() As System.Nullable(Of Integer)
            Get
                Return Me.PAYSCHEDULField
            End Get
            Set
                If (Me.PAYSCHEDULField.Equals(value) <> true) Then
                    Me.PAYSCHEDULField = value
                    Me.RaisePropertyChanged("PAYSCHEDUL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PIADJMENT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PIADJMENT() As System.Nullable(Of Decimal)
            Get
                Return Me.PIADJMENTField
            End Get
            Set
                If (Me.PIADJMENTField.Equals(value) <> true) Then
                    Me.PIADJMENTField = value
                    Me.RaisePropertyChanged("PIADJMENT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PIINITIAL is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PIINITIAL() As System.Nullable(Of Decimal)
            Get
                Return Me.PIINITIALField
            End Get
            Set
                If (Me.PIINITIALField.Equals(value) <> true) Then
                    Me.PIINITIALField = value
                    Me.RaisePropertyChanged("PIINITIAL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PMTADJMENT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PMTADJMENT() As System.Nullable(Of Decimal)
            Get
                Return Me.PMTADJMENTField
            End Get
            Set
                If (Me.PMTADJMENTField.Equals(value) <> true) Then
                    Me.PMTADJMENTField = value
                    Me.RaisePropertyChanged("PMTADJMENT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PREVFILENO is a String, never derived from FILENO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREVFILENO() As String
            Get
                Return Me.PREVFILENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PREVFILENOField, value) <> true) Then
                    Me.PREVFILENOField = value
                    Me.RaisePropertyChanged("PREVFILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyAddressSameAs is a String member whose text is kept verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyAddressSameAs() As String
            Get
                Return Me.PropertyAddressSameAsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyAddressSameAsField, value) <> true) Then
                    Me.PropertyAddressSameAsField = value
                    Me.RaisePropertyChanged("PropertyAddressSameAs")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTOR1QUICK is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTOR1QUICK() As String
            Get
                Return Me.REALTOR1QUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTOR1QUICKField, value) <> true) Then
                    Me.REALTOR1QUICKField = value
                    Me.RaisePropertyChanged("REALTOR1QUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTOR2QUICK is independent of REALTOR1QUICK.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTOR2QUICK() As String
            Get
                Return Me.REALTOR2QUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTOR2QUICKField, value) <> true) Then
                    Me.REALTOR2QUICKField = value
                    Me.RaisePropertyChanged("REALTOR2QUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTYAGT1 is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYAGT1() As String
            Get
                Return Me.REALTYAGT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYAGT1Field, value) <> true) Then
                    Me.REALTYAGT1Field = value
                    Me.RaisePropertyChanged("REALTYAGT1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTYAGT2 is independent of REALTYAGT1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYAGT2() As String
            Get
                Return Me.REALTYAGT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYAGT2Field, value) <> true) Then
                    Me.REALTYAGT2Field = value
                    Me.RaisePropertyChanged("REALTYAGT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTYCO1 is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO1() As String
            Get
                Return Me.REALTYCO1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYCO1Field, value) <> true) Then
                    Me.REALTYCO1Field = value
                    Me.RaisePropertyChanged("REALTYCO1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REALTYCO2 is independent of REALTYCO1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO2() As String
            Get
                Return Me.REALTYCO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.REALTYCO2Field, value) <> true) Then
                    Me.REALTYCO2Field = value
                    Me.RaisePropertyChanged("REALTYCO2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RECSNDATE is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECSNDATE() As System.Nullable(Of Date)
            Get
                Return Me.RECSNDATEField
            End Get
            Set
                If (Me.RECSNDATEField.Equals(value) <> true) Then
                    Me.RECSNDATEField = value
                    Me.RaisePropertyChanged("RECSNDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REFINANCE is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REFINANCE() As System.Nullable(Of Boolean)
            Get
                Return Me.REFINANCEField
            End Get
            Set
                If (Me.REFINANCEField.Equals(value) <> true) Then
                    Me.REFINANCEField = value
                    Me.RaisePropertyChanged("REFINANCE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REVERSEMTG is a three-state flag. Setting it does not clear REVMTGAMT.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REVERSEMTG() As System.Nullable(Of Boolean)
            Get
                Return Me.REVERSEMTGField
            End Get
            Set
                If (Me.REVERSEMTGField.Equals(value) <> true) Then
                    Me.REVERSEMTGField = value
                    Me.RaisePropertyChanged("REVERSEMTG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REVMTGAMT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REVMTGAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.REVMTGAMTField
            End Get
            Set
                If (Me.REVMTGAMTField.Equals(value) <> true) Then
                    Me.REVMTGAMTField = value
                    Me.RaisePropertyChanged("REVMTGAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RL12* address properties start here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12CITY() As String
            Get
                Return Me.RL12CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL12CITYField, value) <> true) Then
                    Me.RL12CITYField = value
                    Me.RaisePropertyChanged("RL12CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12STATE() As String
            Get
                Return Me.RL12STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL12STATEField, value) <> true) Then
                    Me.RL12STATEField = value
                    Me.RaisePropertyChanged("RL12STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12STRET1() As String
            Get
                Return Me.RL12STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL12STRET1Field, value) <> true) Then
                    Me.RL12STRET1Field = value
                    Me.RaisePropertyChanged("RL12STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12STRET2() As String
            Get
                Return Me.RL12STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL12STRET2Field, value) <> true) Then
                    Me.RL12STRET2Field = value
                    Me.RaisePropertyChanged("RL12STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RL12ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12ZIP() As String
            Get
                Return Me.RL12ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL12ZIPField, value) <> true) Then
                    Me.RL12ZIPField = value
                    Me.RaisePropertyChanged("RL12ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RL22* address properties are independent of RL12*.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22CITY() As String
            Get
                Return Me.RL22CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL22CITYField, value) <> true) Then
                    Me.RL22CITYField = value
                    Me.RaisePropertyChanged("RL22CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22STATE() As String
            Get
                Return Me.RL22STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL22STATEField, value) <> true) Then
                    Me.RL22STATEField = value
                    Me.RaisePropertyChanged("RL22STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22STRET1() As String
            Get
                Return Me.RL22STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL22STRET1Field, value) <> true) Then
                    Me.RL22STRET1Field = value
                    Me.RaisePropertyChanged("RL22STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22STRET2() As String
            Get
                Return Me.RL22STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL22STRET2Field, value) <> true) Then
                    Me.RL22STRET2Field = value
                    Me.RaisePropertyChanged("RL22STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RL22ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22ZIP() As String
            Get
                Return Me.RL22ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RL22ZIPField, value) <> true) Then
                    Me.RL22ZIPField = value
                    Me.RaisePropertyChanged("RL22ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RLT1* group starts here. Each property raises only its own name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTCOD() As String
            Get
                Return Me.RLT1AGTCODField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1AGTCODField, value) <> true) Then
                    Me.RLT1AGTCODField = value
                    Me.RaisePropertyChanged("RLT1AGTCOD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1AGTEML is stored verbatim, separate from RLT1EMAIL.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTEML() As String
            Get
                Return Me.RLT1AGTEMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1AGTEMLField, value) <> true) Then
                    Me.RLT1AGTEMLField = value
                    Me.RaisePropertyChanged("RLT1AGTEML")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1CARDSID is a Nullable Long member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CARDSID() As System.Nullable(Of Long)
            Get
                Return Me.RLT1CARDSIDField
            End Get
            Set
                If (Me.RLT1CARDSIDField.Equals(value) <> true) Then
                    Me.RLT1CARDSIDField = value
                    Me.RaisePropertyChanged("RLT1CARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1CITY is part of the RLT1* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CITY() As String
            Get
                Return Me.RLT1CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1CITYField, value) <> true) Then
                    Me.RLT1CITYField = value
                    Me.RaisePropertyChanged("RLT1CITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1CONTCT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CONTCT() As String
            Get
                Return Me.RLT1CONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1CONTCTField, value) <> true) Then
                    Me.RLT1CONTCTField = value
                    Me.RaisePropertyChanged("RLT1CONTCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1COUNTY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1COUNTY() As String
            Get
                Return Me.RLT1COUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1COUNTYField, value) <> true) Then
                    Me.RLT1COUNTYField = value
                    Me.RaisePropertyChanged("RLT1COUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1EMAIL is independent of RLT1AGTEML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1EMAIL() As String
            Get
                Return Me.RLT1EMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1EMAILField, value) <> true) Then
                    Me.RLT1EMAILField = value
                    Me.RaisePropertyChanged("RLT1EMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1FAX is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1FAX() As String
            Get
                Return Me.RLT1FAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1FAXField, value) <> true) Then
                    Me.RLT1FAXField = value
                    Me.RaisePropertyChanged("RLT1FAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1NAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1NAME() As String
            Get
                Return Me.RLT1NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1NAMEField, value) <> true) Then
                    Me.RLT1NAMEField = value
                    Me.RaisePropertyChanged("RLT1NAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1PHEXT1 is an extension string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHEXT1() As String
            Get
                Return Me.RLT1PHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1PHEXT1Field, value) <> true) Then
                    Me.RLT1PHEXT1Field = value
                    Me.RaisePropertyChanged("RLT1PHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHEXT2() As String
            Get
                Return Me.RLT1PHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1PHEXT2Field, value) <> true) Then
                    Me.RLT1PHEXT2Field = value
                    Me.RaisePropertyChanged("RLT1PHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1PHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHONE1() As String
            Get
                Return Me.RLT1PHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1PHONE1Field, value) <> true) Then
                    Me.RLT1PHONE1Field = value
                    Me.RaisePropertyChanged("RLT1PHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHONE2() As String
            Get
                Return Me.RLT1PHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1PHONE2Field, value) <> true) Then
                    Me.RLT1PHONE2Field = value
                    Me.RaisePropertyChanged("RLT1PHONE2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1STATE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STATE() As String
            Get
                Return Me.RLT1STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1STATEField, value) <> true) Then
                    Me.RLT1STATEField = value
                    Me.RaisePropertyChanged("RLT1STATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1STRET1 is the first street line of the RLT1* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STRET1() As String
            Get
                Return Me.RLT1STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1STRET1Field, value) <> true) Then
                    Me.RLT1STRET1Field = value
                    Me.RaisePropertyChanged("RLT1STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STRET2() As String
            Get
                Return Me.RLT1STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1STRET2Field, value) <> true) Then
                    Me.RLT1STRET2Field = value
                    Me.RaisePropertyChanged("RLT1STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1ZIP() As String
            Get
                Return Me.RLT1ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1ZIPField, value) <> true) Then
                    Me.RLT1ZIPField = value
                    Me.RaisePropertyChanged("RLT1ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RLT2* group starts here and mirrors RLT1* member for member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTCOD() As String
            Get
                Return Me.RLT2AGTCODField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2AGTCODField, value) <> true) Then
                    Me.RLT2AGTCODField = value
                    Me.RaisePropertyChanged("RLT2AGTCOD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2AGTEML is separate from RLT2EMAIL.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTEML() As String
            Get
                Return Me.RLT2AGTEMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2AGTEMLField, value) <> true) Then
                    Me.RLT2AGTEMLField = value
                    Me.RaisePropertyChanged("RLT2AGTEML")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2CARDSID can hold the same number as RLT1CARDSID. No uniqueness is checked.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2CARDSID() As System.Nullable(Of Long)
            Get
                Return Me.RLT2CARDSIDField
            End Get
            Set
                If (Me.RLT2CARDSIDField.Equals(value) <> true) Then
                    Me.RLT2CARDSIDField = value
                    Me.RaisePropertyChanged("RLT2CARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2CITY is part of the RLT2* address.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2CITY() As String
            Get
                Return Me.RLT2CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2CITYField, value) <> true) Then
                    Me.RLT2CITYField = value
                    Me.RaisePropertyChanged("RLT2CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2CONTCT() As String
            Get
                Return Me.RLT2CONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2CONTCTField, value) <> true) Then
                    Me.RLT2CONTCTField = value
                    Me.RaisePropertyChanged("RLT2CONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2COUNTY() As String
            Get
                Return Me.RLT2COUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2COUNTYField, value) <> true) Then
                    Me.RLT2COUNTYField = value
                    Me.RaisePropertyChanged("RLT2COUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2EMAIL is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2EMAIL() As String
            Get
                Return Me.RLT2EMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2EMAILField, value) <> true) Then
                    Me.RLT2EMAILField = value
                    Me.RaisePropertyChanged("RLT2EMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2FAX() As String
            Get
                Return Me.RLT2FAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2FAXField, value) <> true) Then
                    Me.RLT2FAXField = value
                    Me.RaisePropertyChanged("RLT2FAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2NAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2NAME() As String
            Get
                Return Me.RLT2NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2NAMEField, value) <> true) Then
                    Me.RLT2NAMEField = value
                    Me.RaisePropertyChanged("RLT2NAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2PHEXT1() As String
            Get
                Return Me.RLT2PHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2PHEXT1Field, value) <> true) Then
                    Me.RLT2PHEXT1Field = value
                    Me.RaisePropertyChanged("RLT2PHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2PHEXT2() As String
            Get
                Return Me.RLT2PHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2PHEXT2Field, value) <> true) Then
                    Me.RLT2PHEXT2Field = value
                    Me.RaisePropertyChanged("RLT2PHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2PHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2PHONE1() As String
            Get
                Return Me.RLT2PHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2PHONE1Field, value) <> true) Then
                    Me.RLT2PHONE1Field = value
                    Me.RaisePropertyChanged("RLT2PHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2PHONE2() As String
            Get
                Return Me.RLT2PHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2PHONE2Field, value) <> true) Then
                    Me.RLT2PHONE2Field = value
                    Me.RaisePropertyChanged("RLT2PHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2STATE() As String
            Get
                Return Me.RLT2STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2STATEField, value) <> true) Then
                    Me.RLT2STATEField = value
                    Me.RaisePropertyChanged("RLT2STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2STRET1() As String
            Get
                Return Me.RLT2STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2STRET1Field, value) <> true) Then
                    Me.RLT2STRET1Field = value
                    Me.RaisePropertyChanged("RLT2STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2STRET2() As String
            Get
                Return Me.RLT2STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2STRET2Field, value) <> true) Then
                    Me.RLT2STRET2Field = value
                    Me.RaisePropertyChanged("RLT2STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT2ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2ZIP() As String
            Get
                Return Me.RLT2ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2ZIPField, value) <> true) Then
                    Me.RLT2ZIPField = value
                    Me.RaisePropertyChanged("RLT2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SALESPERSN is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SALESPERSN() As String
            Get
                Return Me.SALESPERSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SALESPERSNField, value) <> true) Then
                    Me.SALESPERSNField = value
                    Me.RaisePropertyChanged("SALESPERSN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SALESPRICE is a Nullable Decimal, unlike the Integer LOANAMOUNT.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SALESPRICE() As System.Nullable(Of Decimal)
            Get
                Return Me.SALESPRICEField
            End Get
            Set
                ' Example: with 300000D stored, assigning 300000.00D compares equal, so the stored
                ' scale stays and no event fires.
                If (Me.SALESPRICEField.Equals(value) <> true) Then
                    Me.SALESPRICEField = value
                    Me.RaisePropertyChanged("SALESPRICE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SEARCHERQUICK is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SEARCHERQUICK() As String
            Get
                Return Me.SEARCHERQUICKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SEARCHERQUICKField, value) <> true) Then
                    Me.SEARCHERQUICKField = value
                    Me.RaisePropertyChanged("SEARCHERQUICK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SELPHONE keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SELPHONE() As String
            Get
                Return Me.SELPHONEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SELPHONEField, value) <> true) Then
                    Me.SELPHONEField = value
                    Me.RaisePropertyChanged("SELPHONE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The SETL* properties start here. SETLAGENT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLAGENT() As String
            Get
                Return Me.SETLAGENTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLAGENTField, value) <> true) Then
                    Me.SETLAGENTField = value
                    Me.RaisePropertyChanged("SETLAGENT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLCHRGS is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCHRGS() As System.Nullable(Of Boolean)
            Get
                Return Me.SETLCHRGSField
            End Get
            Set
                If (Me.SETLCHRGSField.Equals(value) <> true) Then
                    Me.SETLCHRGSField = value
                    Me.RaisePropertyChanged("SETLCHRGS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLCITYST holds city and state in one string, and nothing here splits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCITYST() As String
            Get
                Return Me.SETLCITYSTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLCITYSTField, value) <> true) Then
                    Me.SETLCITYSTField = value
                    Me.RaisePropertyChanged("SETLCITYST")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLCOUNTY is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCOUNTY() As String
            Get
                Return Me.SETLCOUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLCOUNTYField, value) <> true) Then
                    Me.SETLCOUNTYField = value
                    Me.RaisePropertyChanged("SETLCOUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLEMAIL is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLEMAIL() As String
            Get
                Return Me.SETLEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLEMAILField, value) <> true) Then
                    Me.SETLEMAILField = value
                    Me.RaisePropertyChanged("SETLEMAIL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLLICID is independent of SETLSIGNERLICID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLLICID() As String
            Get
                Return Me.SETLLICIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLLICIDField, value) <> true) Then
                    Me.SETLLICIDField = value
                    Me.RaisePropertyChanged("SETLLICID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLPHONE keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLPHONE() As String
            Get
                Return Me.SETLPHONEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLPHONEField, value) <> true) Then
                    Me.SETLPHONEField = value
                    Me.RaisePropertyChanged("SETLPHONE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLSERPROVIDER is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSERPROVIDER() As String
            Get
                Return Me.SETLSERPROVIDERField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLSERPROVIDERField, value) <> true) Then
                    Me.SETLSERPROVIDERField = value
                    Me.RaisePropertyChanged("SETLSERPROVIDER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLSIGNER is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSIGNER() As String
            Get
                Return Me.SETLSIGNERField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLSIGNERField, value) <> true) Then
                    Me.SETLSIGNERField = value
                    Me.RaisePropertyChanged("SETLSIGNER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLSIGNERLICID is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSIGNERLICID() As String
            Get
                Return Me.SETLSIGNERLICIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLSIGNERLICIDField, value) <> true) Then
                    Me.SETLSIGNERLICIDField = value
                    Me.RaisePropertyChanged("SETLSIGNERLICID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLSTREET is a single street line, with no second line in this group.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSTREET() As String
            Get
                Return Me.SETLSTREETField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLSTREETField, value) <> true) Then
                    Me.SETLSTREETField = value
                    Me.RaisePropertyChanged("SETLSTREET")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SITLEOPE is a String, unrelated to TITLEOPER.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SITLEOPE() As String
            Get
                Return Me.SITLEOPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SITLEOPEField, value) <> true) Then
                    Me.SITLEOPEField = value
                    Me.RaisePropertyChanged("SITLEOPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SNAMES is independent of BNAMES.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMES() As String
            Get
                Return Me.SNAMESField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SNAMESField, value) <> true) Then
                    Me.SNAMESField = value
                    Me.RaisePropertyChanged("SNAMES")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SNAMESAKA is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMESAKA() As String
            Get
                Return Me.SNAMESAKAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SNAMESAKAField, value) <> true) Then
                    Me.SNAMESAKAField = value
                    Me.RaisePropertyChanged("SNAMESAKA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SNAMESJOIN is stored as given and not built from SNAMES.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMESJOIN() As String
            Get
                Return Me.SNAMESJOINField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SNAMESJOINField, value) <> true) Then
                    Me.SNAMESJOINField = value
                    Me.RaisePropertyChanged("SNAMESJOIN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SORDTAKENB is a String, unlike the Integer ORDTAKENBY.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SORDTAKENB() As String
            Get
                Return Me.SORDTAKENBField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SORDTAKENBField, value) <> true) Then
                    Me.SORDTAKENBField = value
                    Me.RaisePropertyChanged("SORDTAKENB")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SPROACKNOW is kept as verbatim text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SPROACKNOW() As String
            Get
                Return Me.SPROACKNOWField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SPROACKNOWField, value) <> true) Then
                    Me.SPROACKNOWField = value
                    Me.RaisePropertyChanged("SPROACKNOW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHCARDSID is a Nullable Long member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCARDSID() As System.Nullable(Of Long)
            Get
                Return Me.SRCHCARDSIDField
            End Get
            Set
                If (Me.SRCHCARDSIDField.Equals(value) <> true) Then
                    Me.SRCHCARDSIDField = value
                    Me.RaisePropertyChanged("SRCHCARDSID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The SRCH* address and contact properties start here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCITY() As String
            Get
                Return Me.SRCHCITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHCITYField, value) <> true) Then
                    Me.SRCHCITYField = value
                    Me.RaisePropertyChanged("SRCHCITY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCODE() As String
            Get
                Return Me.SRCHCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHCODEField, value) <> true) Then
                    Me.SRCHCODEField = value
                    Me.RaisePropertyChanged("SRCHCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHCONTCT is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCONTCT() As String
            Get
                Return Me.SRCHCONTCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHCONTCTField, value) <> true) Then
                    Me.SRCHCONTCTField = value
                    Me.RaisePropertyChanged("SRCHCONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCOUNTY() As String
            Get
                Return Me.SRCHCOUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHCOUNTYField, value) <> true) Then
                    Me.SRCHCOUNTYField = value
                    Me.RaisePropertyChanged("SRCHCOUNTY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHEMAIL is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHEMAIL() As String
            Get
                Return Me.SRCHEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHEMAILField, value) <> true) Then
                    Me.SRCHEMAILField = value
                    Me.RaisePropertyChanged("SRCHEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHFAX() As String
            Get
                Return Me.SRCHFAXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHFAXField, value) <> true) Then
                    Me.SRCHFAXField = value
                    Me.RaisePropertyChanged("SRCHFAX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHNAME() As String
            Get
                Return Me.SRCHNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHNAMEField, value) <> true) Then
                    Me.SRCHNAMEField = value
                    Me.RaisePropertyChanged("SRCHNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHNTOS is kept as verbatim text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHNTOS() As String
            Get
                Return Me.SRCHNTOSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHNTOSField, value) <> true) Then
                    Me.SRCHNTOSField = value
                    Me.RaisePropertyChanged("SRCHNTOS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHEXT1() As String
            Get
                Return Me.SRCHPHEXT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHPHEXT1Field, value) <> true) Then
                    Me.SRCHPHEXT1Field = value
                    Me.RaisePropertyChanged("SRCHPHEXT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHEXT2() As String
            Get
                Return Me.SRCHPHEXT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHPHEXT2Field, value) <> true) Then
                    Me.SRCHPHEXT2Field = value
                    Me.RaisePropertyChanged("SRCHPHEXT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHPHONE1 keeps any formatting characters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHONE1() As String
            Get
                Return Me.SRCHPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHPHONE1Field, value) <> true) Then
                    Me.SRCHPHONE1Field = value
                    Me.RaisePropertyChanged("SRCHPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHONE2() As String
            Get
                Return Me.SRCHPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHPHONE2Field, value) <> true) Then
                    Me.SRCHPHONE2Field = value
                    Me.RaisePropertyChanged("SRCHPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHSTATE() As String
            Get
                Return Me.SRCHSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHSTATEField, value) <> true) Then
                    Me.SRCHSTATEField = value
                    Me.RaisePropertyChanged("SRCHSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHSTRET1() As String
            Get
                Return Me.SRCHSTRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHSTRET1Field, value) <> true) Then
                    Me.SRCHSTRET1Field = value
                    Me.RaisePropertyChanged("SRCHSTRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHSTRET2() As String
            Get
                Return Me.SRCHSTRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHSTRET2Field, value) <> true) Then
                    Me.SRCHSTRET2Field = value
                    Me.RaisePropertyChanged("SRCHSTRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHTYPE is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHTYPE() As String
            Get
                Return Me.SRCHTYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHTYPEField, value) <> true) Then
                    Me.SRCHTYPEField = value
                    Me.RaisePropertyChanged("SRCHTYPE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRCHZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHZIP() As String
            Get
                Return Me.SRCHZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRCHZIPField, value) <> true) Then
                    Me.SRCHZIPField = value
                    Me.RaisePropertyChanged("SRCHZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRDMKTRE is a String, unlike the Integer ORDMKTREP.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRDMKTRE() As String
            Get
                Return Me.SRDMKTREField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRDMKTREField, value) <> true) Then
                    Me.SRDMKTREField = value
                    Me.RaisePropertyChanged("SRDMKTRE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The SRH2* address properties are independent of SRCH*.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2CITY() As String
            Get
                Return Me.SRH2CITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2CITYField, value) <> true) Then
                    Me.SRH2CITYField = value
                    Me.RaisePropertyChanged("SRH2CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2COUNTY() As String
            Get
                Return Me.SRH2COUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2COUNTYField, value) <> true) Then
                    Me.SRH2COUNTYField = value
                    Me.RaisePropertyChanged("SRH2COUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2STATE() As String
            Get
                Return Me.SRH2STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2STATEField, value) <> true) Then
                    Me.SRH2STATEField = value
                    Me.RaisePropertyChanged("SRH2STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2STRET1() As String
            Get
                Return Me.SRH2STRET1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2STRET1Field, value) <> true) Then
                    Me.SRH2STRET1Field = value
                    Me.RaisePropertyChanged("SRH2STRET1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2STRET2() As String
            Get
                Return Me.SRH2STRET2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2STRET2Field, value) <> true) Then
                    Me.SRH2STRET2Field = value
                    Me.RaisePropertyChanged("SRH2STRET2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRH2ZIP is a String, so a leading zero is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2ZIP() As String
            Get
                Return Me.SRH2ZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SRH2ZIPField, value) <> true) Then
                    Me.SRH2ZIPField = value
                    Me.RaisePropertyChanged("SRH2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SSIGNHUD is independent of BSIGNHUD.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SSIGNHUD() As String
            Get
                Return Me.SSIGNHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SSIGNHUDField, value) <> true) Then
                    Me.SSIGNHUDField = value
                    Me.RaisePropertyChanged("SSIGNHUD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' STATEOFINC is free text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATEOFINC() As String
            Get
                Return Me.STATEOFINCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATEOFINCField, value) <> true) Then
                    Me.STATEOFINCField = value
                    Me.RaisePropertyChanged("STATEOFINC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TECHAPPLY is a three-state flag. It does not clear or set TECHFEE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TECHAPPLY() As System.Nullable(Of Boolean)
            Get
                Return Me.TECHAPPLYField
            End Get
            Set
                If (Me.TECHAPPLYField.Equals(value) <> true) Then
                    Me.TECHAPPLYField = value
                    Me.RaisePropertyChanged("TECHAPPLY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TECHFEE is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TECHFEE() As System.Nullable(Of Decimal)
            Get
                Return Me.TECHFEEField
            End Get
            Set
                If (Me.TECHFEEField.Equals(value) <> true) Then
                    Me.TECHFEEField = value
                    Me.RaisePropertyChanged("TECHFEE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TITLEOPER is a Nullable Integer code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEOPER() As System.Nullable(Of Integer)
            Get
                Return Me.TITLEOPERField
            End Get
            Set
                If (Me.TITLEOPERField.Equals(value) <> true) Then
                    Me.TITLEOPERField = value
                    Me.RaisePropertyChanged("TITLEOPER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TITLEVEST is kept as verbatim text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEVEST() As String
            Get
                Return Me.TITLEVESTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TITLEVESTField, value) <> true) Then
                    Me.TITLEVESTField = value
                    Me.RaisePropertyChanged("TITLEVEST")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOINCLUSIV is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOINCLUSIV() As System.Nullable(Of Boolean)
            Get
                Return Me.TOINCLUSIVField
            End Get
            Set
                If (Me.TOINCLUSIVField.Equals(value) <> true) Then
                    Me.TOINCLUSIVField = value
                    Me.RaisePropertyChanged("TOINCLUSIV")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOTCOMAMT is stored as given, not derived from TOTCOMBASE or TOTCOMPCT.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTCOMAMTField
            End Get
            Set
                If (Me.TOTCOMAMTField.Equals(value) <> true) Then
                    Me.TOTCOMAMTField = value
                    Me.RaisePropertyChanged("TOTCOMAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOTCOMBASE is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMBASE() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTCOMBASEField
            End Get
            Set
                If (Me.TOTCOMBASEField.Equals(value) <> true) Then
                    Me.TOTCOMBASEField = value
                    Me.RaisePropertyChanged("TOTCOMBASE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOTCOMPCT is a Nullable Decimal member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTCOMPCTField
            End Get
            Set
                If (Me.TOTCOMPCTField.Equals(value) <> true) Then
                    Me.TOTCOMPCTField = value
                    Me.RaisePropertyChanged("TOTCOMPCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TRACKNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TRACKNAME() As String
            Get
                Return Me.TRACKNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TRACKNAMEField, value) <> true) Then
                    Me.TRACKNAMEField = value
                    Me.RaisePropertyChanged("TRACKNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TYPEESTATE is a Nullable Integer code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TYPEESTATE() As System.Nullable(Of Integer)
            Get
                Return Me.TYPEESTATEField
            End Get
            Set
                If (Me.TYPEESTATEField.Equals(value) <> true) Then
                    Me.TYPEESTATEField = value
                    Me.RaisePropertyChanged("TYPEESTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The underscore is part of the wire element name, so the element is spelled UPDATE_BY
        ''' exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UPDATE_BY() As String
            Get
                Return Me.UPDATE_BYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UPDATE_BYField, value) <> true) Then
                    Me.UPDATE_BYField = value
                    Me.RaisePropertyChanged("UPDATE_BY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UPDATE_DATE is never stamped automatically when other members change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UPDATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me.UPDATE_DATEField
            End Get
            Set
                ' Example: assigning the same instant with another Kind over a stored value
                ' compares equal, so neither the value nor its Kind changes.
                If (Me.UPDATE_DATEField.Equals(value) <> true) Then
                    Me.UPDATE_DATEField = value
                    Me.RaisePropertyChanged("UPDATE_DATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Non-nullable Integer, so it is always written to the wire. It reads 0 when never set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property USENEWHUD() As Integer
            Get
                ' Returns 0 for a record whose message lacked USENEWHUD.
                Return Me.USENEWHUDField
            End Get
            Set
                ' Example: with 0 stored, assigning 1 stores it and reports USENEWHUD. Assigning 0
                ' back reports it again.
                If (Me.USENEWHUDField.Equals(value) <> true) Then
                    Me.USENEWHUDField = value
                    Me.RaisePropertyChanged("USENEWHUD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UWAREA is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWAREA() As String
            Get
                Return Me.UWAREAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWAREAField, value) <> true) Then
                    Me.UWAREAField = value
                    Me.RaisePropertyChanged("UWAREA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UWCODE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWCODE() As String
            Get
                Return Me.UWCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWCODEField, value) <> true) Then
                    Me.UWCODEField = value
                    Me.RaisePropertyChanged("UWCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UWNAME is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWNAME() As String
            Get
                Return Me.UWNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWNAMEField, value) <> true) Then
                    Me.UWNAMEField = value
                    Me.RaisePropertyChanged("UWNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UWSTUSE is a String member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTUSE() As String
            Get
                Return Me.UWSTUSEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWSTUSEField, value) <> true) Then
                    Me.UWSTUSEField = value
                    Me.RaisePropertyChanged("UWSTUSE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Lowercase-initial names sort after every uppercase-initial name in ordinal order. That
        ''' is why this group comes after UWSTUSE on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cancellationrate() As System.Nullable(Of Integer)
            Get
                ' Returns a Nullable Integer, so a rate with a fractional part cannot appear here.
                Return Me.cancellationrateField
            End Get
            Set
                If (Me.cancellationrateField.Equals(value) <> true) Then
                    Me.cancellationrateField = value
                    Me.RaisePropertyChanged("cancellationrate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' customerEmailAddress is independent of CUSTEMAIL, and its wire name keeps the lowercase
        ''' first letter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property customerEmailAddress() As String
            Get
                Return Me.customerEmailAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.customerEmailAddressField, value) <> true) Then
                    Me.customerEmailAddressField = value
                    Me.RaisePropertyChanged("customerEmailAddress")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' emdFile is a three-state flag, independent of uninsuredemd.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property emdFile() As System.Nullable(Of Boolean)
            Get
                Return Me.emdFileField
            End Get
            Set
                If (Me.emdFileField.Equals(value) <> true) Then
                    Me.emdFileField = value
                    Me.RaisePropertyChanged("emdFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of escrowDepositDeadlineApplicable. Setting either member never changes the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property escrowDepositDeadline() As System.Nullable(Of Date)
            Get
                Return Me.escrowDepositDeadlineField
            End Get
            Set
                If (Me.escrowDepositDeadlineField.Equals(value) <> true) Then
                    Me.escrowDepositDeadlineField = value
                    Me.RaisePropertyChanged("escrowDepositDeadline")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' escrowDepositDeadlineApplicable is a three-state flag. Setting it to False leaves
        ''' escrowDepositDeadline as it was.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property escrowDepositDeadlineApplicable() As System.Nullable(Of Boolean)
            Get
                Return Me.escrowDepositDeadlineApplicableField
            End Get
            Set
                If (Me.escrowDepositDeadlineApplicableField.Equals(value) <> true) Then
                    Me.escrowDepositDeadlineApplicableField = value
                    Me.RaisePropertyChanged("escrowDepositDeadlineApplicable")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' inspectionDeadline is a Nullable Date with no ordering rule against the other deadlines.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property inspectionDeadline() As System.Nullable(Of Date)
            Get
                Return Me.inspectionDeadlineField
            End Get
            Set
                If (Me.inspectionDeadlineField.Equals(value) <> true) Then
                    Me.inspectionDeadlineField = value
                    Me.RaisePropertyChanged("inspectionDeadline")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' isBilledToClientAtPerFileRate is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isBilledToClientAtPerFileRate() As System.Nullable(Of Boolean)
            Get
                Return Me.isBilledToClientAtPerFileRateField
            End Get
            Set
                If (Me.isBilledToClientAtPerFileRateField.Equals(value) <> true) Then
                    Me.isBilledToClientAtPerFileRateField = value
                    Me.RaisePropertyChanged("isBilledToClientAtPerFileRate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' isDataCallFile is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isDataCallFile() As System.Nullable(Of Boolean)
            Get
                Return Me.isDataCallFileField
            End Get
            Set
                If (Me.isDataCallFileField.Equals(value) <> true) Then
                    Me.isDataCallFileField = value
                    Me.RaisePropertyChanged("isDataCallFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' loanCommitmentDeadline is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property loanCommitmentDeadline() As System.Nullable(Of Date)
            Get
                Return Me.loanCommitmentDeadlineField
            End Get
            Set
                If (Me.loanCommitmentDeadlineField.Equals(value) <> true) Then
                    Me.loanCommitmentDeadlineField = value
                    Me.RaisePropertyChanged("loanCommitmentDeadline")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' priceplan is free text, and its wire name is all lowercase.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property priceplan() As String
            Get
                Return Me.priceplanField
            End Get
            Set
                If (Object.ReferenceEquals(Me.priceplanField, value) <> true) Then
                    Me.priceplanField = value
                    Me.RaisePropertyChanged("priceplan")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' processorEmailAddress is stored verbatim.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property processorEmailAddress() As String
            Get
                Return Me.processorEmailAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.processorEmailAddressField, value) <> true) Then
                    Me.processorEmailAddressField = value
                    Me.RaisePropertyChanged("processorEmailAddress")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' quoteFile is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property quoteFile() As System.Nullable(Of Boolean)
            Get
                Return Me.quoteFileField
            End Get
            Set
                If (Me.quoteFileField.Equals(value) <> true) Then
                    Me.quoteFileField = value
                    Me.RaisePropertyChanged("quoteFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of secondEscrowDepositDeadlineApplicable and of the first deadline pair. No
        ''' setter here touches another member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property secondEscrowDepositDeadline() As System.Nullable(Of Date)
            Get
                Return Me.secondEscrowDepositDeadlineField
            End Get
            Set
                If (Me.secondEscrowDepositDeadlineField.Equals(value) <> true) Then
                    Me.secondEscrowDepositDeadlineField = value
                    Me.RaisePropertyChanged("secondEscrowDepositDeadline")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' secondEscrowDepositDeadlineApplicable is a three-state flag that is not linked to the
        ''' first pair.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property secondEscrowDepositDeadlineApplicable() As System.Nullable(Of Boolean)
            Get
                Return Me.secondEscrowDepositDeadlineApplicableField
            End Get
            Set
                If (Me.secondEscrowDepositDeadlineApplicableField.Equals(value) <> true) Then
                    Me.secondEscrowDepositDeadlineApplicableField = value
                    Me.RaisePropertyChanged("secondEscrowDepositDeadlineApplicable")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' secondMtgFile is a three-state flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property secondMtgFile() As System.Nullable(Of Boolean)
            Get
                Return Me.secondMtgFileField
            End Get
            Set
                If (Me.secondMtgFileField.Equals(value) <> true) Then
                    Me.secondMtgFileField = value
                    Me.RaisePropertyChanged("secondMtgFile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' specialEffectiveDate is a Nullable Date member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property specialEffectiveDate() As System.Nullable(Of Date)
            Get
                Return Me.specialEffectiveDateField
            End Get
            Set
                If (Me.specialEffectiveDateField.Equals(value) <> true) Then
                    Me.specialEffectiveDateField = value
                    Me.RaisePropertyChanged("specialEffectiveDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' uninsured is independent of INSURED. Both can be True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property uninsured() As System.Nullable(Of Boolean)
            Get
                Return Me.uninsuredField
            End Get
            Set
                If (Me.uninsuredField.Equals(value) <> true) Then
                    Me.uninsuredField = value
                    Me.RaisePropertyChanged("uninsured")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' uninsuredemd is independent of uninsured and emdFile.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property uninsuredemd() As System.Nullable(Of Boolean)
            Get
                Return Me.uninsuredemdField
            End Get
            Set
                If (Me.uninsuredemdField.Equals(value) <> true) Then
                    Me.uninsuredemdField = value
                    Me.RaisePropertyChanged("uninsuredemd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' uninsuredother is the last member in ordinal order, so its element is written last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property uninsuredother() As System.Nullable(Of Boolean)
            Get
                Return Me.uninsuredotherField
            End Get
            Set
                ' Like the other guarded setters, only a real change among Nothing, False and True
                ' raises uninsuredother.
                If (Me.uninsuredotherField.Equals(value) <> true) Then
                    Me.uninsuredotherField = value
                    Me.RaisePropertyChanged("uninsuredother")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only by the data property setters, and only when the guard sees a change.
        ''' ExtensionData changes never raise it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can report changes to its own members under the same
        ''' event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Runs synchronously on the caller's thread, after the field is already assigned. An
            ' exception thrown by a handler propagates out of the setter, and the new value stays
            ' in place. With no subscribers, RaiseEvent does nothing. During deserialization the
            ' setters run but no handler can be attached yet.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
