' Carries one record of string, decimal and ID values across a WCF call as the CCMASTER data
' contract, with change notices for any UI bound to it. Each public property wraps one private
' field. The DataContractSerializer reads and writes the properties by name, in ordinal name
' order. The runtime formatters write the private fields instead. Every setter compares the new
' value with its own field, stores it, then calls RaisePropertyChanged, while ExtensionData
' carries any member the class does not declare through a read and a later send. No member is
' computed from another, so keeping related values in step is up to the caller.
Namespace WCFAtoms
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CCMASTER", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CCMASTER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CCMASTER is a WCF data contract. Its contract name and namespace must match what the
        ''' service sends, or the DataContractSerializer will not map the incoming element to this
        ''' type. The class is also marked Serializable, so the runtime formatters can write it,
        ''' each field under its own field name. DebuggerStepThrough makes the debugger step over
        ''' these members. The class is marked as tool-generated, so hand-written members belong in
        ''' a separate Partial Class part. The extension data slot is marked NonSerialized and is
        ''' left out of the runtime stream. Unknown members the service sent survive only on the
        ''' data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every data field carries OptionalField. A runtime-formatted stream that lacks a field
        ''' still reads, and the field keeps its default: Nothing for strings and nullable decimals,
        ''' 0 for Long and Integer. A field added later keeps older streams readable only if it
        ''' carries the same attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        ''' <summary>
        ''' AGNTCODE and AGENTCODE are separate fields with separate wire names. Setting one leaves
        ''' the other untouched, and nothing here keeps them in step.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTCODEField As String
        
        ''' <summary>
        ''' Backs AGNTFILENO. Under the runtime formatters this private field's name is the key in
        ''' the stream. Renaming it means a stream written under the old name no longer fills it.
        ''' Because the field carries OptionalField, such a read still completes and the field is
        ''' left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTFILENOField As String
        
        ''' <summary>
        ''' The class declares no constructor and no field initializer. A record made with New
        ''' therefore holds Nothing in this and every other String field, not an empty string, until
        ''' a caller or a read sets it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTNUMBERField As String
        
        ''' <summary>
        ''' The stored text is kept exactly as given. Nothing trims it, changes its case or limits
        ''' its length before it is stored or sent, and the same holds for every String member of
        ''' the record.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTREMITField As String
        
        ''' <summary>
        ''' Nullable(Of Decimal) keeps "no value" apart from zero. Nothing means no amount was sent,
        ''' while 0 is a real zero. Check HasValue before reading Value, which throws on Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTSEARCHField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Holds the rate as a bare decimal. The class does not fix whether 1.25 and 0.0125 mean
        ''' the same thing; it only stores and sends the number it is given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGNTUWRATEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A Nothing here still goes out on the wire. DataMember keeps its default of
        ''' EmitDefaultValue = True, so the element is written and marked nil. A receiver sees the
        ''' member present but empty, not absent, and the same holds for every nullable and String
        ''' member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASMPAMOUNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BASEFILEField As String
        
        ''' <summary>
        ''' Because BATCHID is text, a value such as "0042" keeps its leading zeros. The class never
        ''' compares it as a number, so "42" and "0042" are different stored values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        ''' <summary>
        ''' BNAMES, BNAMESAKA and BNAMESJOIN are three independent strings. None is built from the
        ''' others, so a caller who changes BNAMES must update the other two as well if they are
        ''' meant to agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESAKAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNAMESJOINField As String
        
        ''' <summary>
        ''' BPROACKNOW and BSIGNHUD are strings, not Boolean flags. The class treats no value as
        ''' true or false, and no setter reacts to what they hold.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BPROACKNOWField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSIGNHUDField As String
        
        ''' <summary>
        ''' Dates in this record are held as String, not DateTime. Nothing here parses or checks
        ''' them, so an empty or malformed date reaches callers exactly as the service sent it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CANCELEDDTField As String
        
        ''' <summary>
        ''' A free code string that nothing here looks up or checks against a list. Any text, or
        ''' Nothing, is stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CBANKCODEField As String
        
        ''' <summary>
        ''' CCMasterID is a plain Long, not nullable. An absent value and a real ID of zero both
        ''' read back as 0, and this class cannot tell them apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' CLOSEDATE, CLOSEOFCR, CLOSEPREP, CLOSETIME and CLOSETYPE share only a name prefix.
        ''' Setting CLOSEDATE leaves CLOSETIME as it was, so a new date can sit beside a time set
        ''' for an earlier one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEDATEField As String
        
        ''' <summary>
        ''' CLOSEOFCR and CLOSEPREP are separate strings. Both may hold the same text, and changing
        ''' one raises a notice only for that one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEOFCRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSEPREPField As String
        
        ''' <summary>
        ''' Times here are Decimal, not a time type, and the class puts no range on them. A negative
        ''' or fractional value is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETIMEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A code held as a decimal, not as an enumeration. The class accepts any number here,
        ''' including 2.5 or -1, and gives no value a meaning.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSETYPEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Unlike the numeric CCMasterID and ClientID, this identifier is text and has no zero
        ''' default. An unset or unsent value stays Nothing, which a caller can tell apart from any
        ''' real value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        ''' <summary>
        ''' Starts the CPL group: city, name, state, two street lines and ZIP. Nothing checks that
        ''' these parts agree, for example that a ZIP is present when a state is set.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLZIPField As String
        
        ''' <summary>
        ''' Decimal holds base-ten fractions exactly, so an amount such as 1234567.89 is stored with
        ''' no binary rounding, which Double would not do. Values beyond the Decimal range cannot be
        ''' read into this member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSHIONAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Starts the CUST block. On the wire it is followed directly by the CUT2 block, because
        ''' CUS sorts before CUT, and CUSHIONAMT comes ahead of both because H sorts before T.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCITYField As String
        
        ''' <summary>
        ''' CUSTCLASS and CUSTCODE are free strings. Neither is checked against the other or against
        ''' ORDERCLASS.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCLASSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCODEField As String
        
        ''' <summary>
        ''' CUSTCONTCT and CUSTNAME are independent. The class has no rule that one must be set
        ''' whenever the other is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTCONTCTField As String
        
        ''' <summary>
        ''' Stored as given with no format check. A value with no @ sign is kept and sent like any
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTNAMEField As String
        
        ''' <summary>
        ''' Phone numbers and their extensions are separate strings. An extension can be set while
        ''' its number is Nothing, and nothing here joins the two into one value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHEXT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHEXT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHONE1Field As String
        
        ''' <summary>
        ''' The second phone and extension are not filled from the first. Clearing CUSTPHONE1 leaves
        ''' CUSTPHONE2 as it was.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTRET1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTSTRET2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSTZIPField As String
        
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
        ''' ClientID is a plain Integer. As with CCMasterID, a missing value reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        ''' <summary>
        ''' Held as text, not as a number or a date. Any arithmetic or comparison on it needs the
        ''' caller to parse it first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DAYSELLERField As String
        
        ''' <summary>
        ''' Because dates here are text, comparing two of them as strings orders them by character,
        ''' not by time. For example "12/01" sorts before "2/01", since the character '1' comes
        ''' before '2'.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DISBURSEDTField As String
        
        ''' <summary>
        ''' A text date that nothing checks against ORDMADEDAT or any other date in the record. A
        ''' due date earlier than the order date is stored without complaint.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DUEBACKDATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DUEBACKTIMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EQTYAMOUNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FHAVACASNOField As String
        
        ''' <summary>
        ''' FILELOCKED is only a stored string. No setter in this class checks it, so every other
        ''' property can still be changed while it holds any value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILELOCKEDField As String
        
        ''' <summary>
        ''' FILENO, AGNTFILENO, BASEFILE and PREVFILENO are four separate strings. Changing FILENO
        ''' does not move the old value into PREVFILENO or touch the other two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        ''' <summary>
        ''' Free text. The class has no list of allowed statuses and raises no error for a value it
        ''' does not recognise.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILESTATUSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FSTPAYDATEField As String
        
        ''' <summary>
        ''' INSURED and LENDINSURE are separate strings. Setting one does not fill the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSUREDField As String
        
        ''' <summary>
        ''' On the wire the INT2 block sorts before INTBEGDATE and the INTER members, because the
        ''' digit 2 comes before every uppercase letter in ordinal order.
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
        ''' INTBEGDATE is a text date separate from INTERFMDAT and INTERTODAT. Setting one does not
        ''' move the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTBEGDATEField As String
        
        ''' <summary>
        ''' The class puts no range on this count. Zero and negative values are stored like any
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERDAYYRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A text date like INTBEGDATE. A from date later than INTERTODAT is stored without
        ''' complaint.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERFMDATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERPERDYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERTODATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTERTYPEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The caller sets this amount. It is not worked out from INTRATE, LOANAMOUNT and
        ''' INTERPERDY here, so a rate of 6 on 100000 over 30 days leaves it at whatever it held,
        ''' Nothing included.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINTERSTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTRATEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Starts the INVT block, which mixes address, contact and code members such as INVTRCODE.
        ''' Like the CUST block, each one is stored and announced on its own.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDATTACHField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDATTMNTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCITYField As String
        
        ''' <summary>
        ''' A free string. Setting it does not select or fill the LEND name, address or contact
        ''' members, which must each be set separately.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCONTCTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCOUNTYField As String
        
        ''' <summary>
        ''' Because this is a decimal, a fractional count such as 1.5 is accepted, as with
        ''' LOANMONTHS.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDDAYINSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDFAXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDINSUREField As String
        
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
        
        ''' <summary>
        ''' Kept apart from LENDNAME. A short name is not cut from the long one here, so the two can
        ''' disagree.
        ''' </summary>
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDVACLSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDZIPField As String
        
        ''' <summary>
        ''' On the wire the LND2 block comes after every LEND member, because N sorts after E, and
        ''' before LNDCEQLOAN, because the digit 2 sorts before C.
        ''' </summary>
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LNDCEQLOANField As String
        
        ''' <summary>
        ''' LOANAMOUNT, LOANMONTHS and LOANYEARS are stored independently. Nothing in this class
        ''' derives one from another, so they can disagree: for example, 30 years with 240 months.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMOUNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANMONTHSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' LOANNO is text and has no link to LOANAMOUNT beyond the name prefix. On the wire it sits
        ''' between LOANMONTHS and LOANYEARS, because N sorts between M and Y.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANYEARSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A text date that nothing derives from FSTPAYDATE or the loan term. Changing LOANYEARS or
        ''' LOANMONTHS leaves it unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MATURDATEField As String
        
        ''' <summary>
        ''' MLSFEE, MLSFEEAMT, MLSFEEPER, MLSFEERED and MLSFEETOT are independent members. MLSFEETOT
        ''' is not computed here from the amount or the percentage.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEField As String
        
        ''' <summary>
        ''' On the wire MLSFEE comes first, then MLSFEEAMT, MLSFEEPER, MLSFEERED and MLSFEETOT. A
        ''' name that is a prefix of another sorts before it, and the rest follow letter by letter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEPERField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A string among otherwise numeric MLSFEE members. Any text is stored, and none of the
        ''' amounts reacts to it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEEREDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MLSFEETOTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OFFICECODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBACKDATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBACKTIMField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ORDBYCODE and ORDEREDBY are separate strings. A code here does not fill ORDEREDBY.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDBYCODEField As String
        
        ''' <summary>
        ''' ORDERCLASS and ORDERTYPE are free strings. Neither is checked against the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERCLASSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDEREDBYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDERTYPEField As String
        
        ''' <summary>
        ''' A text date the record never fills on its own. It holds no clock and stamps no value
        ''' when other members change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMADEDATField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMADETIMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDMKTREPField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ORDTAKENBY is a Decimal, while SORDTAKENB is a String. They are unrelated members on the
        ''' wire, and neither is copied into the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ORDTAKENBYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OWNCEQSALEField As String
        
        ''' <summary>
        ''' This member is a decimal, so its wire element must hold a number. A text value such as
        ''' "abc" cannot be read into it, and the read fails instead of leaving Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYSCHEDULField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PIADJMENTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PIINITIALField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PMTADJMENTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREVFILENOField As String
        
        ''' <summary>
        ''' REALTYAGT1, REALTYAGT2, REALTYCO1 and REALTYCO2 are stored apart from the RLT1 and RLT2
        ''' blocks. Setting REALTYAGT1 does not fill RLT1NAME or any RLT1 member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYAGT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYAGT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REALTYCO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECSNDATEField As String
        
        ''' <summary>
        ''' A string, not a Boolean. "Y", "N", an empty string and Nothing are four different stored
        ''' values, and each move between them raises a notice.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REFINANCEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REVERSEMTGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REVMTGAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' On the wire RL12 and RL22 come before RLT1 and RLT2, because the digits 1 and 2 sort
        ''' before T.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTCODField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTEMLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CONTCTField As String
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CONTCTField As String
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SALESPRICEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Starts the SETL block. Unlike the other address groups, it has a single SETLSTREET and a
        ''' combined SETLCITYST in place of two street lines and separate city, state and ZIP
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLAGENTField As String
        
        ''' <summary>
        ''' Held as text, not as a decimal, so nothing checks that it is a number. "12.50" and
        ''' "12.5" are different stored values, and changing one to the other raises a notice.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCHRGSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCITYSTField As String
        
        ''' <summary>
        ''' SETLCOUNTY is separate from SETLCITYST. County text is neither added to nor taken from
        ''' that combined string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCOUNTYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLPHONEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSIGNERField As String
        
        ''' <summary>
        ''' There is one street line here, where other blocks carry STRET1 and STRET2. A second line
        ''' has no member of its own in this block.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSTREETField As String
        
        ''' <summary>
        ''' SITLEOPE is a String and TITLEOPER is a Decimal. They are separate members, and setting
        ''' one never changes the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SITLEOPEField As String
        
        ''' <summary>
        ''' SNAMES, SNAMESAKA and SNAMESJOIN match the BNAMES trio in form but are separate members.
        ''' Copying between the two trios is left to callers.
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
        ''' Separate from BPROACKNOW, and also a string rather than a flag. The two are not kept
        ''' equal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SPROACKNOWField As String
        
        ''' <summary>
        ''' Starts the SRCH block. SRCHCODE does not fill the SRCH name, contact or address members.
        ''' </summary>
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRCHZIPField As String
        
        ''' <summary>
        ''' On the wire SRDMKTRE sits between the SRCH and SRH2 blocks, because D falls between C
        ''' and H.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SRDMKTREField As String
        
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
        
        ''' <summary>
        ''' Separate from BSIGNHUD, and also a string rather than a flag. Setting one does not set
        ''' the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSIGNHUDField As String
        
        ''' <summary>
        ''' Free text outside every address block. Nothing checks it against any of the STATE
        ''' members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATEOFINCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TECHAPPLYField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TECHFEEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEOPERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLEVESTField As String
        
        ''' <summary>
        ''' A string, not a Boolean or a date. Any text is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOINCLUSIVField As String
        
        ''' <summary>
        ''' TOTCOMAMT, TOTCOMBASE and TOTCOMPCT are not derived from one another here. For example,
        ''' a base of 200000 and a percentage of 3 do not set an amount of 6000; the caller must set
        ''' each one.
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
        ''' A decimal code that the class maps to no meaning. Fractions such as 1.5 are accepted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TYPEESTATEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private USENEWHUDField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' UWAREA, UWCODE and UWSTUSE are separate strings. None is derived from another or from
        ''' AGNTUWRATE.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTUSEField As String
        
        ''' <summary>
        ''' ExtensionData holds members the service sent that this class has no property for. The
        ''' serializer fills it on read and writes it back on send, so a record read and sent back
        ''' keeps members this class does not know. Replacing or clearing it drops those members
        ''' from the next send. Unlike the data properties, setting it raises no PropertyChanged
        ''' notice. Browsable(False) keeps it out of designer property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored object itself, so the caller and the record share the same
                ' unknown-member data. On a record made with New it is Nothing.
                Return Me.extensionDataField
            End Get
            Set
                ' Any ExtensionDataObject, or Nothing, is accepted without a check. Assigning
                ' another record's object makes this record send that record's unknown members on
                ' its next send.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each DataMember here uses default settings. The wire name equals the property name, the
        ''' member is optional, and with no Order set the serializer writes members in ordinal name
        ''' order. That is why ClientID comes after CUT2ZIP: lowercase letters sort after uppercase.
        ''' Renaming a property changes its wire name, and the service will then no longer fill it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                ' Returns the stored reference as it is. Reading never supplies a default, so a
                ' member the sender left out reads as Nothing.
                Return Me.AGENTCODEField
            End Get
            Set
                ' Strings are compared by reference, not by text. Setting the same instance again
                ' raises no notice. A new string with equal text, such as "A1" read from a second
                ' message, counts as a change: the field is replaced and PropertyChanged fires
                ' even though the value looks the same. Setting Nothing over Nothing raises
                ' nothing. Every String property below follows this rule.
                If Not Object.ReferenceEquals(Me.AGENTCODEField, value) Then
                    ' The field is written before the notice is raised, so handlers that read the
                    ' property see the new value.
                    Me.AGENTCODEField = value
                    ' When the serializer fills a fresh instance it goes through these setters. No
                    ' handler can be attached to that instance yet, so listeners get no notices
                    ' during a read.
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The reader expects members in the ordinal order these names give. If a sender writes
        ''' AGNTCODE before AGENTCODE, AGNTCODE is read and the later AGENTCODE element no longer
        ''' matches. It is treated as unknown, lands in ExtensionData, and AGENTCODE keeps its
        ''' default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTCODE() As String
            Get
                Return Me.AGNTCODEField
            End Get
            Set
                ' The compare is against AGNTCODE's own field only. Setting it to the text already
                ' in AGENTCODE still counts as a change here, and the notice names "AGNTCODE",
                ' never "AGENTCODE".
                If Not Object.ReferenceEquals(Me.AGNTCODEField, value) Then
                    Me.AGNTCODEField = value
                    Me.RaisePropertyChanged("AGNTCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTFILENO() As String
            Get
                Return Me.AGNTFILENOField
            End Get
            Set
                ' An empty string set over Nothing is a change: the references differ, so the
                ' field becomes "" and a notice fires. Setting Nothing back fires a second notice.
                If Not Object.ReferenceEquals(Me.AGNTFILENOField, value) Then
                    Me.AGNTFILENOField = value
                    Me.RaisePropertyChanged("AGNTFILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTNUMBER() As String
            Get
                Return Me.AGNTNUMBERField
            End Get
            Set
                ' String literals with the same text in one program are interned, so setting "12"
                ' from code twice passes the same reference. The second assignment finds it
                ' already stored and raises nothing.
                If Not Object.ReferenceEquals(Me.AGNTNUMBERField, value) Then
                    Me.AGNTNUMBERField = value
                    Me.RaisePropertyChanged("AGNTNUMBER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTREMIT() As String
            Get
                Return Me.AGNTREMITField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.AGNTREMITField, value) Then
                    Me.AGNTREMITField = value
                    Me.RaisePropertyChanged("AGNTREMIT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AGNTSEARCH is a Nullable(Of Decimal) like the other amounts. Its setter uses the value
        ''' comparison described below, not a reference check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTSEARCH() As System.Nullable(Of Decimal)
            Get
                Return Me.AGNTSEARCHField
            End Get
            Set
                ' Nullable(Of Decimal).Equals compares by value. Nothing equals Nothing, and
                ' Nothing differs from 0, so clearing a zero raises a notice. Decimal equality
                ' ignores scale. Setting 5.00 over a stored 5 counts as no change: the field keeps
                ' 5, and later reads and sends return 5, not 5.00. Every Nullable(Of Decimal)
                ' property below follows this rule.
                If Not Me.AGNTSEARCHField.Equals(value) Then
                    ' The assignment runs only after a real change in value, so an unchanged value
                    ' leaves the stored instance untouched.
                    Me.AGNTSEARCHField = value
                    Me.RaisePropertyChanged("AGNTSEARCH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGNTUWRATE() As System.Nullable(Of Decimal)
            Get
                Return Me.AGNTUWRATEField
            End Get
            Set
                If Not Me.AGNTUWRATEField.Equals(value) Then
                    Me.AGNTUWRATEField = value
                    Me.RaisePropertyChanged("AGNTUWRATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ASMPAMOUNT() As System.Nullable(Of Decimal)
            Get
                ' In VB, arithmetic on nullable values yields Nothing when either side is Nothing,
                ' so ASMPAMOUNT + EQTYAMOUNT is Nothing if either amount is missing. Call
                ' GetValueOrDefault on each part to count a missing amount as 0.
                Return Me.ASMPAMOUNTField
            End Get
            Set
                If Not Me.ASMPAMOUNTField.Equals(value) Then
                    Me.ASMPAMOUNTField = value
                    Me.RaisePropertyChanged("ASMPAMOUNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BASEFILE() As String
            Get
                Return Me.BASEFILEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BASEFILEField, value) Then
                    Me.BASEFILEField = value
                    Me.RaisePropertyChanged("BASEFILE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BATCHID() As String
            Get
                Return Me.BATCHIDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BATCHIDField, value) Then
                    Me.BATCHIDField = value
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMES() As String
            Get
                Return Me.BNAMESField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BNAMESField, value) Then
                    Me.BNAMESField = value
                    Me.RaisePropertyChanged("BNAMES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMESAKA() As String
            Get
                Return Me.BNAMESAKAField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BNAMESAKAField, value) Then
                    Me.BNAMESAKAField = value
                    Me.RaisePropertyChanged("BNAMESAKA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BNAMESJOIN() As String
            Get
                Return Me.BNAMESJOINField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BNAMESJOINField, value) Then
                    Me.BNAMESJOINField = value
                    Me.RaisePropertyChanged("BNAMESJOIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BPROACKNOW() As String
            Get
                Return Me.BPROACKNOWField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BPROACKNOWField, value) Then
                    Me.BPROACKNOWField = value
                    Me.RaisePropertyChanged("BPROACKNOW")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSIGNHUD() As String
            Get
                Return Me.BSIGNHUDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.BSIGNHUDField, value) Then
                    Me.BSIGNHUDField = value
                    Me.RaisePropertyChanged("BSIGNHUD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CANCELEDDT and FILESTATUS are separate members. Setting a cancel date does not change
        ''' the status, and changing the status does not clear or fill the date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CANCELEDDT() As String
            Get
                Return Me.CANCELEDDTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CANCELEDDTField, value) Then
                    Me.CANCELEDDTField = value
                    Me.RaisePropertyChanged("CANCELEDDT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CBANKCODE() As String
            Get
                Return Me.CBANKCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CBANKCODEField, value) Then
                    Me.CBANKCODEField = value
                    Me.RaisePropertyChanged("CBANKCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Long setter compares by value. Setting the same ID again raises no notice, and
        ''' setting 0 over 0 does nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals with a Long argument compares the numbers directly. Setting 42 over
                ' 42 returns early. Setting 0 over a stored 42 raises a notice, and the record
                ' then reads like one that never had an ID.
                If Not Me.CCMasterIDField.Equals(value) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire CCMasterID sits between CBANKCODE and CLOSEDATE. At the second character, C
        ''' falls between B and L, so the lowercase letters later in the name never affect its
        ''' place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEDATE() As String
            Get
                Return Me.CLOSEDATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CLOSEDATEField, value) Then
                    Me.CLOSEDATEField = value
                    Me.RaisePropertyChanged("CLOSEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEOFCR() As String
            Get
                Return Me.CLOSEOFCRField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CLOSEOFCRField, value) Then
                    Me.CLOSEOFCRField = value
                    Me.RaisePropertyChanged("CLOSEOFCR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSEPREP() As String
            Get
                Return Me.CLOSEPREPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CLOSEPREPField, value) Then
                    Me.CLOSEPREPField = value
                    Me.RaisePropertyChanged("CLOSEPREP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETIME() As System.Nullable(Of Decimal)
            Get
                Return Me.CLOSETIMEField
            End Get
            Set
                If Not Me.CLOSETIMEField.Equals(value) Then
                    Me.CLOSETIMEField = value
                    Me.RaisePropertyChanged("CLOSETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSETYPE() As System.Nullable(Of Decimal)
            Get
                Return Me.CLOSETYPEField
            End Get
            Set
                If Not Me.CLOSETYPEField.Equals(value) Then
                    Me.CLOSETYPEField = value
                    Me.RaisePropertyChanged("CLOSETYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.COMPANYIDField, value) Then
                    Me.COMPANYIDField = value
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLCITY() As String
            Get
                Return Me.CPLCITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CPLCITYField, value) Then
                    Me.CPLCITYField = value
                    Me.RaisePropertyChanged("CPLCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLNAME() As String
            Get
                Return Me.CPLNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CPLNAMEField, value) Then
                    Me.CPLNAMEField = value
                    Me.RaisePropertyChanged("CPLNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLSTATE() As String
            Get
                Return Me.CPLSTATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CPLSTATEField, value) Then
                    Me.CPLSTATEField = value
                    Me.RaisePropertyChanged("CPLSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLSTRET1() As String
            Get
                Return Me.CPLSTRET1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CPLSTRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.CPLSTRET2Field, value) Then
                    Me.CPLSTRET2Field = value
                    Me.RaisePropertyChanged("CPLSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLZIP() As String
            Get
                Return Me.CPLZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CPLZIPField, value) Then
                    Me.CPLZIPField = value
                    Me.RaisePropertyChanged("CPLZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSHIONAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.CUSHIONAMTField
            End Get
            Set
                If Not Me.CUSHIONAMTField.Equals(value) Then
                    Me.CUSHIONAMTField = value
                    Me.RaisePropertyChanged("CUSHIONAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Address parts such as CUSTCITY, CUSTSTATE, CUSTSTRET1, CUSTSTRET2 and CUSTZIP are set
        ''' one at a time, and each raises its own notice. A handler that reacts to one part can see
        ''' the address half-updated: for example, a new city with the old ZIP.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCITY() As String
            Get
                Return Me.CUSTCITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTCITYField, value) Then
                    Me.CUSTCITYField = value
                    Me.RaisePropertyChanged("CUSTCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCLASS() As String
            Get
                Return Me.CUSTCLASSField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTCLASSField, value) Then
                    Me.CUSTCLASSField = value
                    Me.RaisePropertyChanged("CUSTCLASS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCODE() As String
            Get
                Return Me.CUSTCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTCODEField, value) Then
                    Me.CUSTCODEField = value
                    Me.RaisePropertyChanged("CUSTCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTCONTCT() As String
            Get
                Return Me.CUSTCONTCTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTCONTCTField, value) Then
                    Me.CUSTCONTCTField = value
                    Me.RaisePropertyChanged("CUSTCONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTEMAIL() As String
            Get
                Return Me.CUSTEMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTEMAILField, value) Then
                    Me.CUSTEMAILField = value
                    Me.RaisePropertyChanged("CUSTEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTFAX() As String
            Get
                Return Me.CUSTFAXField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTFAXField, value) Then
                    Me.CUSTFAXField = value
                    Me.RaisePropertyChanged("CUSTFAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTNAME() As String
            Get
                Return Me.CUSTNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTNAMEField, value) Then
                    Me.CUSTNAMEField = value
                    Me.RaisePropertyChanged("CUSTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHEXT1() As String
            Get
                Return Me.CUSTPHEXT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTPHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.CUSTPHEXT2Field, value) Then
                    Me.CUSTPHEXT2Field = value
                    Me.RaisePropertyChanged("CUSTPHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHONE1() As String
            Get
                Return Me.CUSTPHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTPHONE1Field, value) Then
                    Me.CUSTPHONE1Field = value
                    Me.RaisePropertyChanged("CUSTPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTPHONE2() As String
            Get
                Return Me.CUSTPHONE2Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTPHONE2Field, value) Then
                    Me.CUSTPHONE2Field = value
                    Me.RaisePropertyChanged("CUSTPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTSTATE() As String
            Get
                Return Me.CUSTSTATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTSTATEField, value) Then
                    Me.CUSTSTATEField = value
                    Me.RaisePropertyChanged("CUSTSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTSTRET1() As String
            Get
                Return Me.CUSTSTRET1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTSTRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.CUSTSTRET2Field, value) Then
                    Me.CUSTSTRET2Field = value
                    Me.RaisePropertyChanged("CUSTSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSTZIP() As String
            Get
                Return Me.CUSTZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUSTZIPField, value) Then
                    Me.CUSTZIPField = value
                    Me.RaisePropertyChanged("CUSTZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The CUT2 address fields are a separate set of members from the CUST fields. Setting one
        ''' set never fills the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2CITY() As String
            Get
                Return Me.CUT2CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUT2CITYField, value) Then
                    Me.CUT2CITYField = value
                    Me.RaisePropertyChanged("CUT2CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2STATE() As String
            Get
                Return Me.CUT2STATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUT2STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.CUT2STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.CUT2STRET2Field, value) Then
                    Me.CUT2STRET2Field = value
                    Me.RaisePropertyChanged("CUT2STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUT2ZIP() As String
            Get
                Return Me.CUT2ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.CUT2ZIPField, value) Then
                    Me.CUT2ZIPField = value
                    Me.RaisePropertyChanged("CUT2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ClientID is compared by value like CCMasterID. Setting the same number again raises no
        ''' notice.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                ' Returns 0 both when no ClientID was sent and when 0 was sent. Only a wire value
                ' inside Integer range can reach this field, since a number such as 3000000000
                ' makes the read fail before the setter runs.
                Return Me.ClientIDField
            End Get
            Set
                If Not Me.ClientIDField.Equals(value) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DAYSELLER() As String
            Get
                Return Me.DAYSELLERField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.DAYSELLERField, value) Then
                    Me.DAYSELLERField = value
                    Me.RaisePropertyChanged("DAYSELLER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DISBURSEDT() As String
            Get
                Return Me.DISBURSEDTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.DISBURSEDTField, value) Then
                    Me.DISBURSEDTField = value
                    Me.RaisePropertyChanged("DISBURSEDT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DUEBACKDAT() As String
            Get
                Return Me.DUEBACKDATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.DUEBACKDATField, value) Then
                    Me.DUEBACKDATField = value
                    Me.RaisePropertyChanged("DUEBACKDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DUEBACKTIM is stored apart from DUEBACKDAT. Changing the date does not reset the time,
        ''' so the two can describe different moments.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DUEBACKTIM() As System.Nullable(Of Decimal)
            Get
                Return Me.DUEBACKTIMField
            End Get
            Set
                If Not Me.DUEBACKTIMField.Equals(value) Then
                    Me.DUEBACKTIMField = value
                    Me.RaisePropertyChanged("DUEBACKTIM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EQTYAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.EQTYAMOUNTField
            End Get
            Set
                If Not Me.EQTYAMOUNTField.Equals(value) Then
                    Me.EQTYAMOUNTField = value
                    Me.RaisePropertyChanged("EQTYAMOUNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FHAVACASNO() As String
            Get
                Return Me.FHAVACASNOField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.FHAVACASNOField, value) Then
                    Me.FHAVACASNOField = value
                    Me.RaisePropertyChanged("FHAVACASNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILELOCKED() As String
            Get
                Return Me.FILELOCKEDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.FILELOCKEDField, value) Then
                    Me.FILELOCKEDField = value
                    Me.RaisePropertyChanged("FILELOCKED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.FILENOField, value) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILESTATUS() As String
            Get
                Return Me.FILESTATUSField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.FILESTATUSField, value) Then
                    Me.FILESTATUSField = value
                    Me.RaisePropertyChanged("FILESTATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FSTPAYDATE() As String
            Get
                Return Me.FSTPAYDATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.FSTPAYDATEField, value) Then
                    Me.FSTPAYDATEField = value
                    Me.RaisePropertyChanged("FSTPAYDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSURED() As String
            Get
                Return Me.INSUREDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INSUREDField, value) Then
                    Me.INSUREDField = value
                    Me.RaisePropertyChanged("INSURED")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The INT2 address fields are independent of the INVT ones. Each part raises its own
        ''' notice when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2CITY() As String
            Get
                Return Me.INT2CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INT2CITYField, value) Then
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
                If Not Object.ReferenceEquals(Me.INT2STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.INT2STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.INT2STRET2Field, value) Then
                    Me.INT2STRET2Field = value
                    Me.RaisePropertyChanged("INT2STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INT2ZIP() As String
            Get
                Return Me.INT2ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INT2ZIPField, value) Then
                    Me.INT2ZIPField = value
                    Me.RaisePropertyChanged("INT2ZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTBEGDATE() As String
            Get
                Return Me.INTBEGDATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INTBEGDATEField, value) Then
                    Me.INTBEGDATEField = value
                    Me.RaisePropertyChanged("INTBEGDATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The interest members INTERDAYYR, INTERFMDAT, INTERPERDY, INTERTODAT, INTERTYPE and
        ''' INTINTERST are not tied together here. Changing the from or to date does not recompute
        ''' INTERPERDY or INTINTERST.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERDAYYR() As System.Nullable(Of Decimal)
            Get
                Return Me.INTERDAYYRField
            End Get
            Set
                If Not Me.INTERDAYYRField.Equals(value) Then
                    Me.INTERDAYYRField = value
                    Me.RaisePropertyChanged("INTERDAYYR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERFMDAT() As String
            Get
                Return Me.INTERFMDATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INTERFMDATField, value) Then
                    Me.INTERFMDATField = value
                    Me.RaisePropertyChanged("INTERFMDAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERPERDY() As System.Nullable(Of Decimal)
            Get
                Return Me.INTERPERDYField
            End Get
            Set
                If Not Me.INTERPERDYField.Equals(value) Then
                    Me.INTERPERDYField = value
                    Me.RaisePropertyChanged("INTERPERDY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERTODAT() As String
            Get
                Return Me.INTERTODATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INTERTODATField, value) Then
                    Me.INTERTODATField = value
                    Me.RaisePropertyChanged("INTERTODAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTERTYPE() As System.Nullable(Of Decimal)
            Get
                Return Me.INTERTYPEField
            End Get
            Set
                If Not Me.INTERTYPEField.Equals(value) Then
                    Me.INTERTYPEField = value
                    Me.RaisePropertyChanged("INTERTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINTERST() As System.Nullable(Of Decimal)
            Get
                Return Me.INTINTERSTField
            End Get
            Set
                If Not Me.INTINTERSTField.Equals(value) Then
                    Me.INTINTERSTField = value
                    Me.RaisePropertyChanged("INTINTERST")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INTRATE accepts any decimal, including zero or negative. No range is applied here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTRATE() As System.Nullable(Of Decimal)
            Get
                ' Reads as Nothing when no rate is stored. INTRATE.GetValueOrDefault() returns 0
                ' in that case, which hides the difference between no rate and a zero rate that
                ' the nullable type keeps.
                Return Me.INTRATEField
            End Get
            Set
                If Not Me.INTRATEField.Equals(value) Then
                    Me.INTRATEField = value
                    Me.RaisePropertyChanged("INTRATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTCITY() As String
            Get
                Return Me.INVTCITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTCITYField, value) Then
                    Me.INVTCITYField = value
                    Me.RaisePropertyChanged("INVTCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTCONTCT() As String
            Get
                Return Me.INVTCONTCTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTCONTCTField, value) Then
                    Me.INVTCONTCTField = value
                    Me.RaisePropertyChanged("INVTCONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTEMAIL() As String
            Get
                Return Me.INVTEMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTEMAILField, value) Then
                    Me.INVTEMAILField = value
                    Me.RaisePropertyChanged("INVTEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTFAX() As String
            Get
                Return Me.INVTFAXField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTFAXField, value) Then
                    Me.INVTFAXField = value
                    Me.RaisePropertyChanged("INVTFAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTNAME() As String
            Get
                Return Me.INVTNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTNAMEField, value) Then
                    Me.INVTNAMEField = value
                    Me.RaisePropertyChanged("INVTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHEXT1() As String
            Get
                Return Me.INVTPHEXT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTPHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.INVTPHEXT2Field, value) Then
                    Me.INVTPHEXT2Field = value
                    Me.RaisePropertyChanged("INVTPHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTPHONE1() As String
            Get
                Return Me.INVTPHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTPHONE1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.INVTPHONE2Field, value) Then
                    Me.INVTPHONE2Field = value
                    Me.RaisePropertyChanged("INVTPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTRCODE() As String
            Get
                Return Me.INVTRCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTRCODEField, value) Then
                    Me.INVTRCODEField = value
                    Me.RaisePropertyChanged("INVTRCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTATE() As String
            Get
                Return Me.INVTSTATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTSTATEField, value) Then
                    Me.INVTSTATEField = value
                    Me.RaisePropertyChanged("INVTSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTRET1() As String
            Get
                Return Me.INVTSTRET1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTSTRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.INVTSTRET2Field, value) Then
                    Me.INVTSTRET2Field = value
                    Me.RaisePropertyChanged("INVTSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTZIP() As String
            Get
                Return Me.INVTZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.INVTZIPField, value) Then
                    Me.INVTZIPField = value
                    Me.RaisePropertyChanged("INVTZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDATTACH and LENDATTMNT are two different members with their own wire names. Setting
        ''' one leaves the other as it was.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDATTACH() As String
            Get
                Return Me.LENDATTACHField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDATTACHField, value) Then
                    Me.LENDATTACHField = value
                    Me.RaisePropertyChanged("LENDATTACH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDATTMNT follows LENDATTACH on the wire, because at the eighth character A sorts
        ''' before M.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDATTMNT() As String
            Get
                Return Me.LENDATTMNTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDATTMNTField, value) Then
                    Me.LENDATTMNTField = value
                    Me.RaisePropertyChanged("LENDATTMNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCITY() As String
            Get
                Return Me.LENDCITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDCITYField, value) Then
                    Me.LENDCITYField = value
                    Me.RaisePropertyChanged("LENDCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCODE() As String
            Get
                Return Me.LENDCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDCODEField, value) Then
                    Me.LENDCODEField = value
                    Me.RaisePropertyChanged("LENDCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCONTCT() As String
            Get
                Return Me.LENDCONTCTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDCONTCTField, value) Then
                    Me.LENDCONTCTField = value
                    Me.RaisePropertyChanged("LENDCONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCOUNTY() As String
            Get
                Return Me.LENDCOUNTYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDCOUNTYField, value) Then
                    Me.LENDCOUNTYField = value
                    Me.RaisePropertyChanged("LENDCOUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDDAYINS() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDDAYINSField
            End Get
            Set
                If Not Me.LENDDAYINSField.Equals(value) Then
                    Me.LENDDAYINSField = value
                    Me.RaisePropertyChanged("LENDDAYINS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDEMAIL() As String
            Get
                Return Me.LENDEMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDEMAILField, value) Then
                    Me.LENDEMAILField = value
                    Me.RaisePropertyChanged("LENDEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDFAX() As String
            Get
                Return Me.LENDFAXField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDFAXField, value) Then
                    Me.LENDFAXField = value
                    Me.RaisePropertyChanged("LENDFAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDINSURE() As String
            Get
                Return Me.LENDINSUREField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDINSUREField, value) Then
                    Me.LENDINSUREField = value
                    Me.RaisePropertyChanged("LENDINSURE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LENDLATDAY and LENDLATPCT are nullable and independent. Either can hold Nothing while
        ''' the other has a value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDLATDAY() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDLATDAYField
            End Get
            Set
                If Not Me.LENDLATDAYField.Equals(value) Then
                    Me.LENDLATDAYField = value
                    Me.RaisePropertyChanged("LENDLATDAY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDLATPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.LENDLATPCTField
            End Get
            Set
                If Not Me.LENDLATPCTField.Equals(value) Then
                    Me.LENDLATPCTField = value
                    Me.RaisePropertyChanged("LENDLATPCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDNAME() As String
            Get
                Return Me.LENDNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDNAMEField, value) Then
                    Me.LENDNAMEField = value
                    Me.RaisePropertyChanged("LENDNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPAYAT() As String
            Get
                Return Me.LENDPAYATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDPAYATField, value) Then
                    Me.LENDPAYATField = value
                    Me.RaisePropertyChanged("LENDPAYAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHEXT1() As String
            Get
                Return Me.LENDPHEXT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDPHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.LENDPHEXT2Field, value) Then
                    Me.LENDPHEXT2Field = value
                    Me.RaisePropertyChanged("LENDPHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDPHONE1() As String
            Get
                Return Me.LENDPHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDPHONE1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.LENDPHONE2Field, value) Then
                    Me.LENDPHONE2Field = value
                    Me.RaisePropertyChanged("LENDPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSHNAME() As String
            Get
                Return Me.LENDSHNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDSHNAMEField, value) Then
                    Me.LENDSHNAMEField = value
                    Me.RaisePropertyChanged("LENDSHNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTATE() As String
            Get
                Return Me.LENDSTATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDSTATEField, value) Then
                    Me.LENDSTATEField = value
                    Me.RaisePropertyChanged("LENDSTATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTRET1() As String
            Get
                Return Me.LENDSTRET1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDSTRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.LENDSTRET2Field, value) Then
                    Me.LENDSTRET2Field = value
                    Me.RaisePropertyChanged("LENDSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDTRUSTE() As String
            Get
                Return Me.LENDTRUSTEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDTRUSTEField, value) Then
                    Me.LENDTRUSTEField = value
                    Me.RaisePropertyChanged("LENDTRUSTE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDVACLS() As String
            Get
                Return Me.LENDVACLSField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDVACLSField, value) Then
                    Me.LENDVACLSField = value
                    Me.RaisePropertyChanged("LENDVACLS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDZIP() As String
            Get
                Return Me.LENDZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LENDZIPField, value) Then
                    Me.LENDZIPField = value
                    Me.RaisePropertyChanged("LENDZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The LND2 address fields are separate from the LEND address fields. Neither set is copied
        ''' from the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2CITY() As String
            Get
                Return Me.LND2CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LND2CITYField, value) Then
                    Me.LND2CITYField = value
                    Me.RaisePropertyChanged("LND2CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2COUNTY() As String
            Get
                Return Me.LND2COUNTYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LND2COUNTYField, value) Then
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
                If Not Object.ReferenceEquals(Me.LND2STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.LND2STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.LND2STRET2Field, value) Then
                    Me.LND2STRET2Field = value
                    Me.RaisePropertyChanged("LND2STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LND2ZIP() As String
            Get
                Return Me.LND2ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LND2ZIPField, value) Then
                    Me.LND2ZIPField = value
                    Me.RaisePropertyChanged("LND2ZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LNDCEQLOAN() As String
            Get
                Return Me.LNDCEQLOANField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LNDCEQLOANField, value) Then
                    Me.LNDCEQLOANField = value
                    Me.RaisePropertyChanged("LNDCEQLOAN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANAMOUNT() As System.Nullable(Of Decimal)
            Get
                Return Me.LOANAMOUNTField
            End Get
            Set
                If Not Me.LOANAMOUNTField.Equals(value) Then
                    Me.LOANAMOUNTField = value
                    Me.RaisePropertyChanged("LOANAMOUNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LOANMONTHS is Decimal, so a fractional value such as 240.5 is stored without complaint.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANMONTHS() As System.Nullable(Of Decimal)
            Get
                ' Math on this value must unwrap it. LOANMONTHS.Value / 12 gives 20 for a stored
                ' 240, but throws InvalidOperationException when no value is stored.
                Return Me.LOANMONTHSField
            End Get
            Set
                If Not Me.LOANMONTHSField.Equals(value) Then
                    Me.LOANMONTHSField = value
                    Me.RaisePropertyChanged("LOANMONTHS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANNO() As String
            Get
                Return Me.LOANNOField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.LOANNOField, value) Then
                    Me.LOANNOField = value
                    Me.RaisePropertyChanged("LOANNO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting LOANYEARS does not update LOANMONTHS. For example, changing it to 30 leaves
        ''' LOANMONTHS at whatever it held, such as Nothing or 240.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANYEARS() As System.Nullable(Of Decimal)
            Get
                Return Me.LOANYEARSField
            End Get
            Set
                If Not Me.LOANYEARSField.Equals(value) Then
                    ' When a caller sets LOANYEARS and then LOANMONTHS, listeners get two notices
                    ' in that order. A handler that runs on the first one sees the new years
                    ' beside the old months.
                    Me.LOANYEARSField = value
                    Me.RaisePropertyChanged("LOANYEARS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MATURDATE() As String
            Get
                Return Me.MATURDATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.MATURDATEField, value) Then
                    Me.MATURDATEField = value
                    Me.RaisePropertyChanged("MATURDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEE() As String
            Get
                Return Me.MLSFEEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.MLSFEEField, value) Then
                    Me.MLSFEEField = value
                    Me.RaisePropertyChanged("MLSFEE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEEAMTField
            End Get
            Set
                If Not Me.MLSFEEAMTField.Equals(value) Then
                    Me.MLSFEEAMTField = value
                    Me.RaisePropertyChanged("MLSFEEAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEEPER() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEEPERField
            End Get
            Set
                If Not Me.MLSFEEPERField.Equals(value) Then
                    Me.MLSFEEPERField = value
                    Me.RaisePropertyChanged("MLSFEEPER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEERED() As String
            Get
                Return Me.MLSFEEREDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.MLSFEEREDField, value) Then
                    Me.MLSFEEREDField = value
                    Me.RaisePropertyChanged("MLSFEERED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MLSFEETOT() As System.Nullable(Of Decimal)
            Get
                Return Me.MLSFEETOTField
            End Get
            Set
                If Not Me.MLSFEETOTField.Equals(value) Then
                    Me.MLSFEETOTField = value
                    Me.RaisePropertyChanged("MLSFEETOT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OFFICECODE() As String
            Get
                Return Me.OFFICECODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.OFFICECODEField, value) Then
                    Me.OFFICECODEField = value
                    Me.RaisePropertyChanged("OFFICECODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBACKDAT() As String
            Get
                Return Me.ORDBACKDATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDBACKDATField, value) Then
                    Me.ORDBACKDATField = value
                    Me.RaisePropertyChanged("ORDBACKDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDBACKTIM is stored apart from ORDBACKDAT. The date and time can be changed
        ''' independently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBACKTIM() As System.Nullable(Of Decimal)
            Get
                Return Me.ORDBACKTIMField
            End Get
            Set
                If Not Me.ORDBACKTIMField.Equals(value) Then
                    Me.ORDBACKTIMField = value
                    Me.RaisePropertyChanged("ORDBACKTIM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDBYCODE() As String
            Get
                Return Me.ORDBYCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDBYCODEField, value) Then
                    Me.ORDBYCODEField = value
                    Me.RaisePropertyChanged("ORDBYCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERCLASS() As String
            Get
                Return Me.ORDERCLASSField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDERCLASSField, value) Then
                    Me.ORDERCLASSField = value
                    Me.RaisePropertyChanged("ORDERCLASS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDEREDBY() As String
            Get
                Return Me.ORDEREDBYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDEREDBYField, value) Then
                    Me.ORDEREDBYField = value
                    Me.RaisePropertyChanged("ORDEREDBY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDERTYPE() As String
            Get
                Return Me.ORDERTYPEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDERTYPEField, value) Then
                    Me.ORDERTYPEField = value
                    Me.RaisePropertyChanged("ORDERTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMADEDAT() As String
            Get
                Return Me.ORDMADEDATField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.ORDMADEDATField, value) Then
                    Me.ORDMADEDATField = value
                    Me.RaisePropertyChanged("ORDMADEDAT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDMADETIM is stored apart from ORDMADEDAT, in the same way as the other date and time
        ''' pairs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMADETIM() As System.Nullable(Of Decimal)
            Get
                Return Me.ORDMADETIMField
            End Get
            Set
                If Not Me.ORDMADETIMField.Equals(value) Then
                    Me.ORDMADETIMField = value
                    Me.RaisePropertyChanged("ORDMADETIM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ORDMKTREP is a Decimal, while SRDMKTRE is a String. They are unrelated members on the
        ''' wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDMKTREP() As System.Nullable(Of Decimal)
            Get
                Return Me.ORDMKTREPField
            End Get
            Set
                If Not Me.ORDMKTREPField.Equals(value) Then
                    Me.ORDMKTREPField = value
                    Me.RaisePropertyChanged("ORDMKTREP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ORDTAKENBY() As System.Nullable(Of Decimal)
            Get
                Return Me.ORDTAKENBYField
            End Get
            Set
                If Not Me.ORDTAKENBYField.Equals(value) Then
                    Me.ORDTAKENBYField = value
                    Me.RaisePropertyChanged("ORDTAKENBY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OWNCEQSALE() As String
            Get
                Return Me.OWNCEQSALEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.OWNCEQSALEField, value) Then
                    Me.OWNCEQSALEField = value
                    Me.RaisePropertyChanged("OWNCEQSALE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYSCHEDUL() As System.Nullable(Of Decimal)
            Get
                Return Me.PAYSCHEDULField
            End Get
            Set
                If Not Me.PAYSCHEDULField.Equals(value) Then
                    Me.PAYSCHEDULField = value
                    Me.RaisePropertyChanged("PAYSCHEDUL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PIADJMENT, PIINITIAL and PMTADJMENT are independent values. None of them is computed
        ''' from LOANAMOUNT, INTRATE or the term here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PIADJMENT() As System.Nullable(Of Decimal)
            Get
                Return Me.PIADJMENTField
            End Get
            Set
                If Not Me.PIADJMENTField.Equals(value) Then
                    Me.PIADJMENTField = value
                    Me.RaisePropertyChanged("PIADJMENT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PIINITIAL() As System.Nullable(Of Decimal)
            Get
                Return Me.PIINITIALField
            End Get
            Set
                If Not Me.PIINITIALField.Equals(value) Then
                    Me.PIINITIALField = value
                    Me.RaisePropertyChanged("PIINITIAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PMTADJMENT() As System.Nullable(Of Decimal)
            Get
                Return Me.PMTADJMENTField
            End Get
            Set
                If Not Me.PMTADJMENTField.Equals(value) Then
                    Me.PMTADJMENTField = value
                    Me.RaisePropertyChanged("PMTADJMENT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREVFILENO() As String
            Get
                Return Me.PREVFILENOField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.PREVFILENOField, value) Then
                    Me.PREVFILENOField = value
                    Me.RaisePropertyChanged("PREVFILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYAGT1() As String
            Get
                Return Me.REALTYAGT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REALTYAGT1Field, value) Then
                    Me.REALTYAGT1Field = value
                    Me.RaisePropertyChanged("REALTYAGT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYAGT2() As String
            Get
                Return Me.REALTYAGT2Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REALTYAGT2Field, value) Then
                    Me.REALTYAGT2Field = value
                    Me.RaisePropertyChanged("REALTYAGT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO1() As String
            Get
                Return Me.REALTYCO1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REALTYCO1Field, value) Then
                    Me.REALTYCO1Field = value
                    Me.RaisePropertyChanged("REALTYCO1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REALTYCO2() As String
            Get
                Return Me.REALTYCO2Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REALTYCO2Field, value) Then
                    Me.REALTYCO2Field = value
                    Me.RaisePropertyChanged("REALTYCO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECSNDATE() As String
            Get
                Return Me.RECSNDATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RECSNDATEField, value) Then
                    Me.RECSNDATEField = value
                    Me.RaisePropertyChanged("RECSNDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REFINANCE() As String
            Get
                Return Me.REFINANCEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REFINANCEField, value) Then
                    Me.REFINANCEField = value
                    Me.RaisePropertyChanged("REFINANCE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REVERSEMTG and REVMTGAMT are not linked. An amount can be set while the string is empty,
        ''' and clearing the string leaves the amount.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REVERSEMTG() As String
            Get
                Return Me.REVERSEMTGField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.REVERSEMTGField, value) Then
                    Me.REVERSEMTGField = value
                    Me.RaisePropertyChanged("REVERSEMTG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REVMTGAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.REVMTGAMTField
            End Get
            Set
                If Not Me.REVMTGAMTField.Equals(value) Then
                    Me.REVMTGAMTField = value
                    Me.RaisePropertyChanged("REVMTGAMT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RL12 and RL22 address fields are separate from the RLT1 and RLT2 fields. Setting one
        ''' set never fills another.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12CITY() As String
            Get
                Return Me.RL12CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RL12CITYField, value) Then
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
                If Not Object.ReferenceEquals(Me.RL12STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.RL12STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RL12STRET2Field, value) Then
                    Me.RL12STRET2Field = value
                    Me.RaisePropertyChanged("RL12STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL12ZIP() As String
            Get
                Return Me.RL12ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RL12ZIPField, value) Then
                    Me.RL12ZIPField = value
                    Me.RaisePropertyChanged("RL12ZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22CITY() As String
            Get
                Return Me.RL22CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RL22CITYField, value) Then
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
                If Not Object.ReferenceEquals(Me.RL22STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.RL22STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RL22STRET2Field, value) Then
                    Me.RL22STRET2Field = value
                    Me.RaisePropertyChanged("RL22STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RL22ZIP() As String
            Get
                Return Me.RL22ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RL22ZIPField, value) Then
                    Me.RL22ZIPField = value
                    Me.RaisePropertyChanged("RL22ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1AGTCOD and RLT1AGTEML sit beside RLT1CONTCT and RLT1EMAIL as distinct members. Each
        ''' is set and sent on its own.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTCOD() As String
            Get
                Return Me.RLT1AGTCODField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1AGTCODField, value) Then
                    Me.RLT1AGTCODField = value
                    Me.RaisePropertyChanged("RLT1AGTCOD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTEML() As String
            Get
                Return Me.RLT1AGTEMLField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1AGTEMLField, value) Then
                    Me.RLT1AGTEMLField = value
                    Me.RaisePropertyChanged("RLT1AGTEML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CITY() As String
            Get
                Return Me.RLT1CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1CITYField, value) Then
                    Me.RLT1CITYField = value
                    Me.RaisePropertyChanged("RLT1CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CONTCT() As String
            Get
                Return Me.RLT1CONTCTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1CONTCTField, value) Then
                    Me.RLT1CONTCTField = value
                    Me.RaisePropertyChanged("RLT1CONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1EMAIL() As String
            Get
                Return Me.RLT1EMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1EMAILField, value) Then
                    Me.RLT1EMAILField = value
                    Me.RaisePropertyChanged("RLT1EMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1FAX() As String
            Get
                Return Me.RLT1FAXField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1FAXField, value) Then
                    Me.RLT1FAXField = value
                    Me.RaisePropertyChanged("RLT1FAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1NAME() As String
            Get
                Return Me.RLT1NAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1NAMEField, value) Then
                    Me.RLT1NAMEField = value
                    Me.RaisePropertyChanged("RLT1NAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHEXT1() As String
            Get
                Return Me.RLT1PHEXT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1PHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT1PHEXT2Field, value) Then
                    Me.RLT1PHEXT2Field = value
                    Me.RaisePropertyChanged("RLT1PHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1PHONE1() As String
            Get
                Return Me.RLT1PHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1PHONE1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT1PHONE2Field, value) Then
                    Me.RLT1PHONE2Field = value
                    Me.RaisePropertyChanged("RLT1PHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STATE() As String
            Get
                Return Me.RLT1STATEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1STATEField, value) Then
                    Me.RLT1STATEField = value
                    Me.RaisePropertyChanged("RLT1STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STRET1() As String
            Get
                Return Me.RLT1STRET1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT1STRET2Field, value) Then
                    Me.RLT1STRET2Field = value
                    Me.RaisePropertyChanged("RLT1STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1ZIP() As String
            Get
                Return Me.RLT1ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT1ZIPField, value) Then
                    Me.RLT1ZIPField = value
                    Me.RaisePropertyChanged("RLT1ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The RLT2 members mirror the RLT1 members but are stored separately. Copying between them
        ''' is left to the caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTCOD() As String
            Get
                Return Me.RLT2AGTCODField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2AGTCODField, value) Then
                    Me.RLT2AGTCODField = value
                    Me.RaisePropertyChanged("RLT2AGTCOD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTEML() As String
            Get
                Return Me.RLT2AGTEMLField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2AGTEMLField, value) Then
                    Me.RLT2AGTEMLField = value
                    Me.RaisePropertyChanged("RLT2AGTEML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2CITY() As String
            Get
                Return Me.RLT2CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2CITYField, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2CONTCTField, value) Then
                    Me.RLT2CONTCTField = value
                    Me.RaisePropertyChanged("RLT2CONTCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2EMAIL() As String
            Get
                Return Me.RLT2EMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2EMAILField, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2FAXField, value) Then
                    Me.RLT2FAXField = value
                    Me.RaisePropertyChanged("RLT2FAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2NAME() As String
            Get
                Return Me.RLT2NAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2NAMEField, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2PHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2PHEXT2Field, value) Then
                    Me.RLT2PHEXT2Field = value
                    Me.RaisePropertyChanged("RLT2PHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2PHONE1() As String
            Get
                Return Me.RLT2PHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2PHONE1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2PHONE2Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.RLT2STRET2Field, value) Then
                    Me.RLT2STRET2Field = value
                    Me.RaisePropertyChanged("RLT2STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2ZIP() As String
            Get
                Return Me.RLT2ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.RLT2ZIPField, value) Then
                    Me.RLT2ZIPField = value
                    Me.RaisePropertyChanged("RLT2ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SALESPRICE is independent of LOANAMOUNT, ASMPAMOUNT and EQTYAMOUNT. The class does not
        ''' check that they add up.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SALESPRICE() As System.Nullable(Of Decimal)
            Get
                ' In VB, SALESPRICE = LOANAMOUNT yields Nothing when either side is Nothing, and
                ' an If on that result takes the False branch even when both are Nothing.
                ' SALESPRICE.Equals(LOANAMOUNT) returns True in that case.
                Return Me.SALESPRICEField
            End Get
            Set
                ' Setting SALESPRICE to 300000 while LOANAMOUNT is 240000 raises one notice, for
                ' SALESPRICE only. LOANAMOUNT, ASMPAMOUNT and EQTYAMOUNT keep their values.
                If Not Me.SALESPRICEField.Equals(value) Then
                    Me.SALESPRICEField = value
                    Me.RaisePropertyChanged("SALESPRICE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLAGENT() As String
            Get
                Return Me.SETLAGENTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLAGENTField, value) Then
                    Me.SETLAGENTField = value
                    Me.RaisePropertyChanged("SETLAGENT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCHRGS() As String
            Get
                Return Me.SETLCHRGSField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLCHRGSField, value) Then
                    Me.SETLCHRGSField = value
                    Me.RaisePropertyChanged("SETLCHRGS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SETLCITYST holds city and state in one string, unlike the split address fields. Nothing
        ''' here splits or checks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCITYST() As String
            Get
                Return Me.SETLCITYSTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLCITYSTField, value) Then
                    Me.SETLCITYSTField = value
                    Me.RaisePropertyChanged("SETLCITYST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCOUNTY() As String
            Get
                Return Me.SETLCOUNTYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLCOUNTYField, value) Then
                    Me.SETLCOUNTYField = value
                    Me.RaisePropertyChanged("SETLCOUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLPHONE() As String
            Get
                Return Me.SETLPHONEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLPHONEField, value) Then
                    Me.SETLPHONEField = value
                    Me.RaisePropertyChanged("SETLPHONE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSIGNER() As String
            Get
                Return Me.SETLSIGNERField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLSIGNERField, value) Then
                    Me.SETLSIGNERField = value
                    Me.RaisePropertyChanged("SETLSIGNER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSTREET() As String
            Get
                Return Me.SETLSTREETField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SETLSTREETField, value) Then
                    Me.SETLSTREETField = value
                    Me.RaisePropertyChanged("SETLSTREET")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SITLEOPE() As String
            Get
                Return Me.SITLEOPEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SITLEOPEField, value) Then
                    Me.SITLEOPEField = value
                    Me.RaisePropertyChanged("SITLEOPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMES() As String
            Get
                Return Me.SNAMESField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SNAMESField, value) Then
                    Me.SNAMESField = value
                    Me.RaisePropertyChanged("SNAMES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMESAKA() As String
            Get
                Return Me.SNAMESAKAField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SNAMESAKAField, value) Then
                    Me.SNAMESAKAField = value
                    Me.RaisePropertyChanged("SNAMESAKA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SNAMESJOIN() As String
            Get
                Return Me.SNAMESJOINField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SNAMESJOINField, value) Then
                    Me.SNAMESJOINField = value
                    Me.RaisePropertyChanged("SNAMESJOIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SORDTAKENB() As String
            Get
                Return Me.SORDTAKENBField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SORDTAKENBField, value) Then
                    Me.SORDTAKENBField = value
                    Me.RaisePropertyChanged("SORDTAKENB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SPROACKNOW() As String
            Get
                Return Me.SPROACKNOWField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SPROACKNOWField, value) Then
                    Me.SPROACKNOWField = value
                    Me.RaisePropertyChanged("SPROACKNOW")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCITY() As String
            Get
                Return Me.SRCHCITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHCITYField, value) Then
                    Me.SRCHCITYField = value
                    Me.RaisePropertyChanged("SRCHCITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCODE() As String
            Get
                Return Me.SRCHCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHCODEField, value) Then
                    Me.SRCHCODEField = value
                    Me.RaisePropertyChanged("SRCHCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHCONTCT() As String
            Get
                Return Me.SRCHCONTCTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHCONTCTField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHCOUNTYField, value) Then
                    Me.SRCHCOUNTYField = value
                    Me.RaisePropertyChanged("SRCHCOUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHEMAIL() As String
            Get
                Return Me.SRCHEMAILField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHEMAILField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHFAXField, value) Then
                    Me.SRCHFAXField = value
                    Me.RaisePropertyChanged("SRCHFAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHNAME() As String
            Get
                Return Me.SRCHNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHNAMEField, value) Then
                    Me.SRCHNAMEField = value
                    Me.RaisePropertyChanged("SRCHNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHEXT1() As String
            Get
                Return Me.SRCHPHEXT1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHPHEXT1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHPHEXT2Field, value) Then
                    Me.SRCHPHEXT2Field = value
                    Me.RaisePropertyChanged("SRCHPHEXT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHPHONE1() As String
            Get
                Return Me.SRCHPHONE1Field
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHPHONE1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHPHONE2Field, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHSTATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHSTRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.SRCHSTRET2Field, value) Then
                    Me.SRCHSTRET2Field = value
                    Me.RaisePropertyChanged("SRCHSTRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRCHZIP() As String
            Get
                Return Me.SRCHZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRCHZIPField, value) Then
                    Me.SRCHZIPField = value
                    Me.RaisePropertyChanged("SRCHZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SRDMKTRE is a String, unlike ORDMKTREP. They are separate wire members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRDMKTRE() As String
            Get
                Return Me.SRDMKTREField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRDMKTREField, value) Then
                    Me.SRDMKTREField = value
                    Me.RaisePropertyChanged("SRDMKTRE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The SRH2 address fields are separate from the SRCH fields. Each part raises its own
        ''' notice when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2CITY() As String
            Get
                Return Me.SRH2CITYField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRH2CITYField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRH2COUNTYField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRH2STATEField, value) Then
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
                If Not Object.ReferenceEquals(Me.SRH2STRET1Field, value) Then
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
                If Not Object.ReferenceEquals(Me.SRH2STRET2Field, value) Then
                    Me.SRH2STRET2Field = value
                    Me.RaisePropertyChanged("SRH2STRET2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SRH2ZIP() As String
            Get
                Return Me.SRH2ZIPField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SRH2ZIPField, value) Then
                    Me.SRH2ZIPField = value
                    Me.RaisePropertyChanged("SRH2ZIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SSIGNHUD() As String
            Get
                Return Me.SSIGNHUDField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.SSIGNHUDField, value) Then
                    Me.SSIGNHUDField = value
                    Me.RaisePropertyChanged("SSIGNHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATEOFINC() As String
            Get
                Return Me.STATEOFINCField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.STATEOFINCField, value) Then
                    Me.STATEOFINCField = value
                    Me.RaisePropertyChanged("STATEOFINC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TECHAPPLY and TECHFEE are stored independently. No fee is computed from TECHAPPLY here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TECHAPPLY() As System.Nullable(Of Decimal)
            Get
                Return Me.TECHAPPLYField
            End Get
            Set
                If Not Me.TECHAPPLYField.Equals(value) Then
                    Me.TECHAPPLYField = value
                    Me.RaisePropertyChanged("TECHAPPLY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TECHFEE() As System.Nullable(Of Decimal)
            Get
                Return Me.TECHFEEField
            End Get
            Set
                If Not Me.TECHFEEField.Equals(value) Then
                    Me.TECHFEEField = value
                    Me.RaisePropertyChanged("TECHFEE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEOPER() As System.Nullable(Of Decimal)
            Get
                Return Me.TITLEOPERField
            End Get
            Set
                If Not Me.TITLEOPERField.Equals(value) Then
                    Me.TITLEOPERField = value
                    Me.RaisePropertyChanged("TITLEOPER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLEVEST() As String
            Get
                Return Me.TITLEVESTField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.TITLEVESTField, value) Then
                    Me.TITLEVESTField = value
                    Me.RaisePropertyChanged("TITLEVEST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOINCLUSIV() As String
            Get
                Return Me.TOINCLUSIVField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.TOINCLUSIVField, value) Then
                    Me.TOINCLUSIVField = value
                    Me.RaisePropertyChanged("TOINCLUSIV")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMAMT() As System.Nullable(Of Decimal)
            Get
                ' A test such as TOTCOMAMT > 0 on a stored Nothing yields Nothing in VB, and an If
                ' on it takes the False branch. A missing amount therefore acts like a
                ' non-positive one unless the caller checks HasValue first.
                Return Me.TOTCOMAMTField
            End Get
            Set
                If Not Me.TOTCOMAMTField.Equals(value) Then
                    Me.TOTCOMAMTField = value
                    Me.RaisePropertyChanged("TOTCOMAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMBASE() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTCOMBASEField
            End Get
            Set
                If Not Me.TOTCOMBASEField.Equals(value) Then
                    Me.TOTCOMBASEField = value
                    Me.RaisePropertyChanged("TOTCOMBASE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTCOMPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTCOMPCTField
            End Get
            Set
                If Not Me.TOTCOMPCTField.Equals(value) Then
                    Me.TOTCOMPCTField = value
                    Me.RaisePropertyChanged("TOTCOMPCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TRACKNAME() As String
            Get
                Return Me.TRACKNAMEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.TRACKNAMEField, value) Then
                    Me.TRACKNAMEField = value
                    Me.RaisePropertyChanged("TRACKNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TYPEESTATE() As System.Nullable(Of Decimal)
            Get
                Return Me.TYPEESTATEField
            End Get
            Set
                If Not Me.TYPEESTATEField.Equals(value) Then
                    Me.TYPEESTATEField = value
                    Me.RaisePropertyChanged("TYPEESTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' USENEWHUD is a Nullable(Of Decimal), not a Boolean. Any decimal, or Nothing, is
        ''' accepted, and the class gives no value special meaning.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property USENEWHUD() As System.Nullable(Of Decimal)
            Get
                Return Me.USENEWHUDField
            End Get
            Set
                If Not Me.USENEWHUDField.Equals(value) Then
                    Me.USENEWHUDField = value
                    Me.RaisePropertyChanged("USENEWHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWAREA() As String
            Get
                Return Me.UWAREAField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.UWAREAField, value) Then
                    Me.UWAREAField = value
                    Me.RaisePropertyChanged("UWAREA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWCODE() As String
            Get
                Return Me.UWCODEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.UWCODEField, value) Then
                    Me.UWCODEField = value
                    Me.RaisePropertyChanged("UWCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTUSE() As String
            Get
                Return Me.UWSTUSEField
            End Get
            Set
                If Not Object.ReferenceEquals(Me.UWSTUSEField, value) Then
                    Me.UWSTUSEField = value
                    ' RaisePropertyChanged is Protected and checks nothing itself. A call such as
                    ' RaisePropertyChanged("UWSTUSE") made without changing the field still sends
                    ' a notice, and listeners cannot tell it from a real change.
                    Me.RaisePropertyChanged("UWSTUSE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Notices carry the property name as a literal string in each setter. If a property is
        ''' renamed without changing that string, the old name is still raised, and bindings
        ''' listening for the new name never update.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaisePropertyChanged runs handlers synchronously on the thread that called the setter.
        ''' With no handler attached, RaiseEvent does nothing. It is Protected, so another partial
        ''' part or a subclass can raise notices for members it adds. There is no locking: setters
        ''' called from several threads can race between the compare and the assign, and notices can
        ''' arrive in any order.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The field is already written when this runs. If a handler throws, the exception
            ' reaches the caller of the setter, but the new value stays stored.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
