' Defines a flat record that DataContractSerializer reads from and writes to XML, one element per
' DataMember property, and that reports edits to bound listeners through INotifyPropertyChanged.
' Every DataMember property wraps one private field: its getter returns the field, and its setter
' compares the old and new values, stores the new one, then calls RaisePropertyChanged with the
' property's own name, which raises PropertyChanged. Numeric, flag and date members compare by
' value through Equals, while String members compare by reference. Elements the contract does not
' declare are kept in ExtensionData so they can be written back out. No member is computed from,
' copied to or checked against another.
Option Strict On
Option Explicit On


Namespace ccLink
    
    ''' <summary>
    ''' The Name and Namespace are what the serializer matches against the service's XML. If either
    ''' changes, the service's elements are no longer recognised as this type. DataContract is
    ''' present, so DataContractSerializer ignores Serializable and works through the DataMember
    ''' properties. Serializable only matters to BinaryFormatter-style formatters, which copy the
    ''' private fields directly and never run the setters. DebuggerStepThrough makes the debugger
    ''' step over these accessors when stepping into a property access.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DISCLOSURE", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class DISCLOSURE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps BinaryFormatter-style formatters from writing the extension data.
        ''' After a binary round trip ExtensionData is Nothing, and any elements this class does not
        ''' declare are lost. DataContractSerializer reaches the same data through the ExtensionData
        ''' property, not this field, so that serializer still carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField only affects BinaryFormatter-style reading: a stream that lacks this field
        ''' still loads and leaves it Nothing. Those formatters key on the field name. Renaming
        ''' ADDLASSUMPField therefore loses its value in existing binary streams, even though the
        ''' XML element name ADDLASSUMP stays the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLASSUMPField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A new DISCLOSURE, and one deserialized by DataContractSerializer, starts with every
        ''' Nullable and String member at Nothing and every Long at 0. No constructor or field
        ''' initializer sets anything else.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLDEMANDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' An incoming value outside the Integer range, for example 3000000000, makes
        ''' deserialization of the whole message fail rather than truncating this one member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLESCROWField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Integer? like every ADDL member except ADDLLATPCT. With Option Strict on, a Decimal must
        ''' be converted before it is assigned here, and CInt rounds halves to the even neighbour,
        ''' so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLESCRSNField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Until something sets it, ADDLLATDAY holds Nothing. GetValueOrDefault turns that into 0,
        ''' which then looks the same as a real 0, so code that must tell the two apart tests
        ''' HasValue instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLLATDAYField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Decimal keeps the scale it was given, so a value stored as 2.500 is written as 2.500.
        ''' Nothing limits the range: negative values and values above 100 are stored and sent
        ''' unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLLATPCTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ADDLNEG and ADDLPART sort after ADDLLATPCT because N and P come after L, so the one
        ''' Decimal member of the ADDL group sits between Integer members in the element order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLNEGField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Integer arithmetic in VB is overflow-checked, so adding 1 to a stored 2147483647 after
        ''' unwrapping it throws OverflowException instead of wrapping round to a negative number.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ADDLPARTField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' AGGBUYER, AGGSELLER and AGGTOTAL are Decimal?, while AGGPAYEE, which sorts between them,
        ''' is a String; code that walks the AGG members by prefix meets two different types.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGGBUYERField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' String members have no length or format check here. Whatever text is set, including
        ''' Nothing or an empty string, is stored and sent as is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGGPAYEEField As String
        
        ''' <summary>
        ''' VB's + on two Decimal? values yields Nothing when either side is Nothing, so an AGGBUYER
        ''' of 100 plus an unset AGGSELLER gives Nothing rather than 100. Calling GetValueOrDefault
        ''' on each side first gives 100.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGGSELLERField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' No member of this class is computed from another. AGGBUYER, AGGSELLER and AGGTOTAL are
        ''' each stored as set, so AGGTOTAL can differ from any sum of the other two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGGTOTALField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The AIR members are independent of each other. Each is stored as set, and no relation
        ''' between any two of them, AIRINDEX and AIRINDEXKY included, is checked here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRIIRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' AIRINDEX is a prefix of AIRINDEXKY, and a name that is a prefix of another sorts first
        ''' in ordinal order, so AIRINDEX's element is written before AIRINDEXKY's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRINDEXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRINDEXKYField As String
        
        ''' <summary>
        ''' AIRINTFRST, AIRINTMIN and AIRINTSUBS sort by the letter after AIRINT, F then M then S,
        ''' and their elements are written and expected in that order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRINTFRSTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRINTMINField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRINTSUBSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' AIRMARGIN sorts before AIRMAXIIR because, after the shared AIRMA, R comes before X.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRMARGINField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRMAXIIRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' When AIRMINIIR is Nothing, a VB comparison such as AIRMINIIR &gt; AIRMAXIIR yields
        ''' Nothing, and an If treats that as False, so a test of that shape passes quietly on an
        ''' unset value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AIRMINIIRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Boolean? has three states. Nothing, False and True are all distinct, each is written to
        ''' the XML (Nothing as a nil element), and moving between any two of them raises
        ''' PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APOPTPAYField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Decimal? rather than Double, so a value such as 6.125 is held exactly. Under Option
        ''' Strict a Double needs an explicit CDec before it can be assigned here, and the result is
        ''' only as exact as the Double it came from.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' APSEAPAY and APSTEPPAY are separate flags; both True, both False, or any mix with
        ''' Nothing is stored and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APSEAPAYField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APSTEPPAYField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' BALINC, INTINC, LOANINC, PAYINC and PENINC each pair a Boolean? with Integer or Decimal
        ''' members of the same prefix. Setting the flag to False or Nothing leaves those members as
        ''' they are, and they are still sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BALINCField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' BALINC is a prefix of BALINCMAX and BALINCMON, so the flag's element comes first, then
        ''' MAX, then MON, since A sorts before O.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BALINCMAXField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BALINCMONField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' CCMasterID and DisclosureID are the only value members that are not Nullable. Each reads
        ''' as 0 on a new instance, after a message that omits it, and after a binary stream that
        ''' lacks it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Each CLOS...CHG Boolean? has a CLOS...RSN String with the same middle letters, such as
        ''' CLOSADJCHG with CLOSADJRSN. Nothing here keeps a pair consistent, so either can be set
        ''' while the other is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSADJCHGField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Each RSN member is written straight after its CHG partner, because after the shared
        ''' group letters C sorts before R: CLOSADJCHG, then CLOSADJRSN.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSADJRSNField As String
        
        ''' <summary>
        ''' The CLOS groups are written in the order of their middle letters: ADJ, BWR, CST, DEP,
        ''' DWN, FIN, POC, SEL.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSBWRCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSBWRRSNField As String
        
        ''' <summary>
        ''' Within the CST group the element order is CHG, RSN, TOL, following the letters C, R and
        ''' T.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSCSTCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSCSTRSNField As String
        
        ''' <summary>
        ''' Only the CST group has a third member; the other CLOS groups consist of just the CHG and
        ''' RSN pair.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSCSTTOLField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' DEP sorts before DWN because E precedes W, so both DEP elements come before both DWN
        ''' elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSDEPCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSDEPRSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSDWNCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSDWNRSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSFINCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSFINRSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSPOCCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSPOCRSNField As String
        
        ''' <summary>
        ''' SEL is the last CLOS group, so CLOSSELRSN is the final CLOS element, and COMLSTPCT is
        ''' the element that follows it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSSELCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLOSSELRSNField As String
        
        ''' <summary>
        ''' COMLSTPCT precedes COMSELPCT because L sorts before S. Neither setter looks at the
        ''' other, so the two can hold any pair of values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMLSTPCTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMSELPCTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' This is the only date member. BinaryFormatter-style formatters keep its Kind with the
        ''' field. The XML form carries only the zone suffix chosen from that Kind when it is
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DATEISSUEDField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The trailing digit is part of the element name: only an element spelled DISCLOSURE1
        ''' binds to this member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DISCLOSURE1Field As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' DOCSDEED and DOCSMTG are Integer?, while TOTALDEED and TOTALMTG further down are
        ''' Decimal?, so moving a value from a TOTAL member into a DOCS member needs an explicit
        ''' conversion under Option Strict.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOCSDEEDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOCSMTGField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The mixed case in DisclosureID and CCMasterID is part of the element name. The service
        ''' compares element names case-sensitively, so DISCLOSUREID would not match.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisclosureIDField As Long
        
        ''' <summary>
        ''' ESCWAIVER is the first element after DisclosureID and the last before the EST block.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESCWAIVERField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The EST and FIN members pair up by suffix, from ESTCLOSADJ with FINCLOSADJ to ESTCLOSSEL
        ''' with FINCLOSSEL; this class never copies, compares or reconciles them. ESTCLOSCSH and
        ''' FINCLOSCSH are the only suffix with no CLOS...CHG partner.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSADJField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSBWRField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ESTCLOSCSH sorts between ESTCLOSBWR and ESTCLOSCST, since after CS the letter H precedes
        ''' T.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSCSHField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSCSTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSDEPField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSDWNField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The EST block ends with ESTLOANAMT and ESTPAYOFFS; FINANCEAMT and FINANCECHR then come
        ''' before the FIN CLOS block, because after FIN the letter A sorts before C.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSFINField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSPOCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTCLOSSELField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ESTLOANAMT and FINANCEAMT are stored apart; a difference between them is neither
        ''' detected nor reported here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTLOANAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' ESTPAYOFFS and PAYOFFAMT are separate members far apart in the element order, and
        ''' setting one leaves the other as it was.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTPAYOFFSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINANCEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINANCECHRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSADJField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSBWRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSCSHField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSCSTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSDEPField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSDWNField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSFINField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSPOCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FINCLOSSELField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' FORECLOSE, HOMEOWN and HOMEOWNESC are independent flags; no combination of True, False
        ''' and Nothing among them is rejected.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FORECLOSEField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMEOWNField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' HOMEOWN is a prefix of HOMEOWNESC, so HOMEOWN's element comes first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMEOWNESCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INIESCROWField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINCField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The INTINC group mixes types: INTINCMON and INTINCSTYR are Integer?, while INTINCMXYR
        ''' and INTINCPCT are Decimal?. Their elements follow the flag in the order MON, MXYR, PCT,
        ''' STYR.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINCMONField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINCMXYRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINCPCTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INTINCSTYRField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The INVT, LEND, RLT1, RLT2 and SETL members, and MICNO, are Strings. Leading zeros,
        ''' letters and spaces in an identifier such as 0012345 survive; passing one through a
        ''' numeric type would change what is sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTCTNMLSField As String
        
        ''' <summary>
        ''' INVTNMLSID sorts after INVTCTNMLS because N follows C, and before the two STLIC members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTNMLSIDField As String
        
        ''' <summary>
        ''' INVTSTLIC is a prefix of INVTSTLICC, so it is written first; the two hold separate text
        ''' and a value set on one never reaches the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTSTLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INVTSTLICCField As String
        
        ''' <summary>
        ''' LATEDAYS and ADDLLATDAY are separate members; neither is copied into or compared with
        ''' the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LATEDAYSField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDAGTSTLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDCTNMLSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDNMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSTLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LENDSTLICCField As String
        
        ''' <summary>
        ''' LNDCRDBAC and LNDCRDBPOC use the AC and POC endings also found on several TOTAL members,
        ''' but nothing here links them to any TOTAL member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LNDCRDBACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LNDCRDBPOCField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' LOANAMTCHG with LOANAMTRSN, and PAYOFFSCHG with PAYOFFSRSN, follow the CHG and RSN
        ''' pattern of the CLOS groups under other prefixes, so code that looks only for names
        ''' starting with CLOS misses them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMTCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANAMTRSNField As String
        
        ''' <summary>
        ''' LOANINC is followed by LOANINCMAX and LOANINCMON only; unlike INTINC, this group has no
        ''' PCT member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANINCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANINCMAXField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOANINCMONField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MICNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MONTHESCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NOESCPROPField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGESDEEDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGESMTGField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PAYINC has the most related members of the INC flags: PAYINCINTO, PAYINCMAX, PAYINCMAXY,
        ''' PAYINCMON and PAYINCYR, written in that order because PAYINCMAX is a prefix of
        ''' PAYINCMAXY. Only PAYINCMAX is Decimal?.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCINTOField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCMAXField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCMAXYField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCMONField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYINCYRField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYOFFAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYOFFSCHGField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYOFFSRSNField As String
        
        ''' <summary>
        ''' Any Integer is kept as sent; no set of allowed values is checked here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAYPERIODField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PENINC has the same shape as BALINC and LOANINC, a flag with MAX and MON members, but
        ''' each member of each group has its own field and setter, so a change made to one group's
        ''' code does not carry over to the others.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PENINCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PENINCMAXField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PENINCMONField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PRODUCT is not matched against any list here; any text the service sends is kept and
        ''' sent back unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PRODUCTField As String
        
        ''' <summary>
        ''' The PROJ members ending in 1 to 4 form four parallel sets. Nothing keeps them in step:
        ''' set 3 can be filled while set 2 is empty, and no order between any members of a set is
        ''' checked.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJEND1Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJEND2Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJEND3Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJEND4Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Elements are grouped by kind, not by set: all four PROJEND elements come before the four
        ''' PROJESC elements, so one set's values are spread through the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESC1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESC2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESC3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESC4Field As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PROJESTMN sorts before PROJESTMX because N precedes X. No check keeps a PROJESTMN value
        ''' at or below the PROJESTMX value with the same digit.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMN1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMN2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMN3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMN4Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMX1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMX2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMX3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJESTMX4Field As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PROJFINPY exists only for sets 2 to 4. There is no PROJFINPY1 member, so set 1 has
        ''' nothing in that position.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJFINPY2Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJFINPY3Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJFINPY4Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PROJINTOLY is a single member with no set number, unlike the numbered PROJ members
        ''' around it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJINTOLYField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The order is PROJMAXPI, then PROJMI, then PROJMINPI: MA precedes MI, and PROJMI1
        ''' precedes PROJMINPI1 because the digit 1 sorts before the letter N.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMAXPI1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMAXPI2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMAXPI3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMAXPI4Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMI1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMI2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMI3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMI4Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMINPI1Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMINPI2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMINPI3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJMINPI4Field As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Which property holds which set is decided only by the digit in the member name. The
        ''' PROJSEQ values are stored as sent and do not reorder anything here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSEQ1Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSEQ2Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSEQ3Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSEQ4Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PROJSTART follows PROJSEQ in the element order. PROJSTART1 is never compared with
        ''' PROJEND1, so a start above the end is stored and sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSTART1Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSTART2Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSTART3Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PROJSTART4 is the last numbered PROJ element; PROJTOTAL is written right after it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJSTART4Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' PROJTOTAL is not computed from the four sets; it holds whatever was set or received.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROJTOTALField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PROPESCROW and PROPNONESC are kept apart from MONTHESC and NOESCPROP; no sum or split
        ''' across them is enforced.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPESCROWField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPNONESCField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' PROPTAXES is a prefix of PROPTAXESC and is written first; the two flags are set
        ''' independently.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPTAXESField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PROPTAXESCField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PURPOSEDESField As String
        
        ''' <summary>
        ''' RLT1 and RLT2 use the same four suffixes, and SETL has those four plus SETLEMAIL. LEND
        ''' and INVT use other spellings (NMLSID, CTNMLS, STLIC, STLICC, and AGTSTLIC for LEND
        ''' only), so code that builds member names from a group prefix must handle each spelling.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1AGTSTLField As String
        
        ''' <summary>
        ''' RLT1 elements are written in the order AGTSTL, CTNMLSID, NMLSID, STLIC, and every RLT1
        ''' element precedes every RLT2 element, since 1 sorts before 2.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1CTNMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1NMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT1STLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2AGTSTLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2CTNMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2NMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RLT2STLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLAGTSTLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLCTNMLSIDField As String
        
        ''' <summary>
        ''' SETLEMAIL is stored and sent as plain text; no address format is checked here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLEMAILField As String
        
        ''' <summary>
        ''' SETLEMAIL sorts between SETLCTNMLSID and SETLNMLSID because E falls between C and N, so
        ''' the extra SETL member lands in the middle of the four shared suffixes rather than at the
        ''' end.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLNMLSIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SETLSTLICField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TIPField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TITLSLRCRD sorts after TIP because, after TI, P precedes T.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TITLSLRCRDField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The TOTAL members are independent: none is derived here from the others or from any
        ''' other member. Each must be set or received on its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALABField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALAOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALASField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALBBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALBOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALBSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Each TOTAL letter from A to J has at least a B, an O and an S member; TOTALCB, TOTALCO
        ''' and TOTALCS are written in that order.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALCBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALCOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALCSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDBField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Some TOTAL letters carry AC and POC variants, such as TOTALDBAC and TOTALDBPOC. The J
        ''' group adds JC variants with shortened endings, such as TOTALJCBPO and TOTALJCSPO. Each
        ''' spelling is its own element name, so the exact letters matter when mapping them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDBACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDBPOCField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TOTALDEED falls between TOTALDBPOC and TOTALDO, since after TOTALD the letter E lies
        ''' between B and O.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDEEDField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDSACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALDSPOCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALEBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALEOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALESField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALFBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALFOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALFSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALGBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALGOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALGSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALHBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALHOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALHSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALIBField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TOTALIBAC and TOTALIBPOC sort directly after TOTALIB, which is a prefix of both, and
        ''' before TOTALIO.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALIBACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALIBPOCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALIOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALISField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALISACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALISPOCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJBField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJBACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJBPOCField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' All JC members come after every JB member, because C follows B after TOTALJ; within JC
        ''' the order is BAC, BPO, O, SAC, SPO.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJCBACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJCBPOField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' There is no plain TOTALJCB or TOTALJCS member, only their BAC, BPO, SAC and SPO
        ''' variants, while TOTALJCO exists only in its plain form.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJCOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJCSACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJCSPOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJOField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJSACField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALJSPOCField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TOTALK through TOTALN have plain single-letter endings with no B, O or S split.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALKField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALLField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALMField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' TOTALM is a prefix of TOTALMTG, so TOTALM is written first, and TOTALN follows TOTALMTG.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALMTGField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALNField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The fields and the properties are listed in the same ordinal name order, which is also
        ''' the order in which the properties' elements are written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TOTALPYMNTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids and from the columns that
        ''' TypeDescriptor-based binding generates. Grids bound to DISCLOSURE therefore show only
        ''' the data members.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The returned object is opaque. It can be kept and handed back, but its contents
                ' cannot be read or edited through this class.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every data member, this setter raises no PropertyChanged. Setting
                ' Nothing, or copying the data members into a new DISCLOSURE without this value,
                ' drops every undeclared element the service sent, and the next message to the
                ' service omits them.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sets no Name, so the XML element is named exactly ADDLASSUMP, case included.
        ''' It sets no Order, so members are written in ordinal name order: CCMasterID comes before
        ''' CLOSADJCHG, and DisclosureID comes after DOCSMTG because lowercase letters sort after
        ''' uppercase. Incoming elements must follow that order; one that arrives out of place is
        ''' not matched to its property and ends up in ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLASSUMP() As System.Nullable(Of Integer)
            Get
                ' The Nullable is returned as stored. Reading .Value while it is Nothing throws
                ' InvalidOperationException, so HasValue has to be tested first.
                Return Me.ADDLASSUMPField
            End Get
            Set
                ' Nullable equality treats two Nothing values as equal, and Nothing against any
                ' value, 0 included, as different. Setting Nothing over Nothing raises nothing;
                ' setting 0 over Nothing, or Nothing over 0, raises PropertyChanged.
                If (Me.ADDLASSUMPField.Equals(value) <> true) Then
                    ' The field is assigned before the event, so handlers that read ADDLASSUMP see
                    ' the new value. Swapping these two lines would hand listeners the old one.
                    Me.ADDLASSUMPField = value
                    ' Handlers run synchronously on the thread that called the setter. If one
                    ' throws, the exception leaves the setter with the new value already stored
                    ' and the remaining handlers not called.
                    Me.RaisePropertyChanged("ADDLASSUMP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired is left False, so a message without ADDLDEMAND still deserializes and leaves
        ''' it Nothing. EmitDefaultValue is left True, so Nothing is still written out as a nil
        ''' element rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLDEMAND() As System.Nullable(Of Integer)
            Get
                ' Returns a copy of the stored Nullable; changing the copy a caller holds does not
                ' touch the field, so every update has to go back through the setter to be stored
                ' and reported.
                Return Me.ADDLDEMANDField
            End Get
            Set
                ' With 5 stored, setting 5 again raises nothing. Setting 6 stores 6 and raises
                ' PropertyChanged with PropertyName ADDLDEMAND.
                If (Me.ADDLDEMANDField.Equals(value) <> true) Then
                    Me.ADDLDEMANDField = value
                    Me.RaisePropertyChanged("ADDLDEMAND")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a Long here needs CInt under Option Strict, and CInt of 5000000000 throws
        ''' OverflowException before the setter is reached, leaving ADDLESCROW as it was.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLESCROW() As System.Nullable(Of Integer)
            Get
                Return Me.ADDLESCROWField
            End Get
            Set
                ' The check boxes value and calls Nullable's Equals, which reports an unset field
                ' equal to a boxed Nothing, so clearing an already cleared ADDLESCROW returns at
                ' once.
                If (Me.ADDLESCROWField.Equals(value) <> true) Then
                    Me.ADDLESCROWField = value
                    Me.RaisePropertyChanged("ADDLESCROW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The string passed to RaisePropertyChanged in each setter is typed separately from the
        ''' property name; renaming only the property leaves listeners receiving the old name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLESCRSN() As System.Nullable(Of Integer)
            Get
                Return Me.ADDLESCRSNField
            End Get
            Set
                ' With ADDLESCRSN unset, both ADDLESCRSN = 1 and ADDLESCRSN <> 1 yield Nothing in
                ' VB, and an If treats each as False, so neither test of such a pair passes.
                If (Me.ADDLESCRSNField.Equals(value) <> true) Then
                    Me.ADDLESCRSNField = value
                    Me.RaisePropertyChanged("ADDLESCRSN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting ADDLLATDAY does not touch LATEDAYS and raises no event for it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLLATDAY() As System.Nullable(Of Integer)
            Get
                Return Me.ADDLLATDAYField
            End Get
            Set
                ' With 30 stored, assigning 30 raises nothing; assigning Nothing stores it and
                ' raises once, and a second Nothing raises nothing.
                If (Me.ADDLLATDAYField.Equals(value) <> true) Then
                    Me.ADDLLATDAYField = value
                    Me.RaisePropertyChanged("ADDLLATDAY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No range or scale is imposed: 5, 5.0 and 0.05 are all accepted, and only the numeric
        ''' value decides whether a change is reported.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLLATPCT() As System.Nullable(Of Decimal)
            Get
                ' VB's * on Decimal? carries Nothing through, so ADDLLATPCT * 2 is Nothing while
                ' ADDLLATPCT is unset, not 0.
                Return Me.ADDLLATPCTField
            End Get
            Set
                ' Decimal equality compares numeric value, not scale. With 6.5 stored, setting
                ' 6.50 raises nothing and keeps 6.5, which is then written to the XML as 6.5. A
                ' change of scale alone never reaches the stored value or the message.
                If (Me.ADDLLATPCTField.Equals(value) <> true) Then
                    Me.ADDLLATPCTField = value
                    Me.RaisePropertyChanged("ADDLLATPCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Any Integer is accepted, including negatives; nothing here restricts the sign.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLNEG() As System.Nullable(Of Integer)
            Get
                Return Me.ADDLNEGField
            End Get
            Set
                If (Me.ADDLNEGField.Equals(value) <> true) Then
                    Me.ADDLNEGField = value
                    Me.RaisePropertyChanged("ADDLNEG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer literal such as 3 can be assigned directly, since Integer widens to Integer?;
        ''' a Long such as 3L needs CInt under Option Strict.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ADDLPART() As System.Nullable(Of Integer)
            Get
                Return Me.ADDLPARTField
            End Get
            Set
                If (Me.ADDLPARTField.Equals(value) <> true) Then
                    Me.ADDLPARTField = value
                    Me.RaisePropertyChanged("ADDLPART")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Rounding an amount before assigning it is up to the caller: Math.Round(1234.565D, 2)
        ''' gives 1234.56 because it rounds halves to even, while MidpointRounding.AwayFromZero
        ''' gives 1234.57.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGGBUYER() As System.Nullable(Of Decimal)
            Get
                Return Me.AGGBUYERField
            End Get
            Set
                If (Me.AGGBUYERField.Equals(value) <> true) Then
                    ' An Integer such as 100 widens to Decimal? and can be assigned directly, but
                    ' a Double literal such as 99.5 cannot under Option Strict; it must be written
                    ' 99.5D or converted with CDec.
                    Me.AGGBUYERField = value
                    Me.RaisePropertyChanged("AGGBUYER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Equal text assigned here raises PropertyChanged, while an equal number assigned to a
        ''' numeric member does not. Copying every member from another DISCLOSURE therefore reports
        ''' events for the String members even when nothing visible changed.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGGPAYEE() As String
            Get
                ' VB's = operator treats Nothing and an empty string as equal, so AGGPAYEE = "" is
                ' True for both, whereas the setter treats a switch between them as a change.
                Return Me.AGGPAYEEField
            End Get
            Set
                ' Strings are compared by reference, not by text. Two separately created strings
                ' with the same text, such as two deserialized copies, count as a change and raise
                ' PropertyChanged. Only the identical instance, or Nothing over Nothing, is
                ' skipped.
                If (Object.ReferenceEquals(Me.AGGPAYEEField, value) <> true) Then
                    ' Nothing and an empty string are different both here and on the wire. Nothing
                    ' is written as a nil element and an empty string as an empty element, and
                    ' switching between them raises PropertyChanged.
                    Me.AGGPAYEEField = value
                    Me.RaisePropertyChanged("AGGPAYEE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGGSELLER() As System.Nullable(Of Decimal)
            Get
                Return Me.AGGSELLERField
            End Get
            Set
                ' ToString on an unset AGGSELLER returns an empty string rather than throwing, so
                ' a label showing it goes blank instead of showing 0.
                If (Me.AGGSELLERField.Equals(value) <> true) Then
                    Me.AGGSELLERField = value
                    Me.RaisePropertyChanged("AGGSELLER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting AGGBUYER or AGGSELLER neither updates AGGTOTAL nor raises PropertyChanged for
        ''' it. A listener showing AGGTOTAL only hears of a value set here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGGTOTAL() As System.Nullable(Of Decimal)
            Get
                ' Returns only what was stored: with AGGBUYER 100 and AGGSELLER 50 set and
                ' AGGTOTAL never set, this returns Nothing, not 150.
                Return Me.AGGTOTALField
            End Get
            Set
                If (Me.AGGTOTALField.Equals(value) <> true) Then
                    Me.AGGTOTALField = value
                    Me.RaisePropertyChanged("AGGTOTAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRIIR() As System.Nullable(Of Decimal)
            Get
                ' Decimal's ToString follows the current culture, so 4.5 displays as 4,5 on a
                ' machine that uses a decimal comma, while the XML form uses a period whatever the
                ' machine's culture.
                Return Me.AIRIIRField
            End Get
            Set
                If (Me.AIRIIRField.Equals(value) <> true) Then
                    Me.AIRIIRField = value
                    Me.RaisePropertyChanged("AIRIIR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRINDEX() As String
            Get
                ' Returns the stored reference; strings are immutable, so a caller cannot change
                ' the stored text through it.
                Return Me.AIRINDEXField
            End Get
            Set
                ' A literal such as "X" assigned twice is the same interned instance, so the
                ' second assignment raises nothing; text built at run time, for example by
                ' concatenation, is a new instance each time and raises even when the text
                ' matches.
                If (Object.ReferenceEquals(Me.AIRINDEXField, value) <> true) Then
                    Me.AIRINDEXField = value
                    Me.RaisePropertyChanged("AIRINDEX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRINDEXKY() As String
            Get
                Return Me.AIRINDEXKYField
            End Get
            Set
                ' Writing back the value just read from AIRINDEXKY passes the same reference, so a
                ' loop that copies unchanged values back raises nothing for them.
                If (Object.ReferenceEquals(Me.AIRINDEXKYField, value) <> true) Then
                    Me.AIRINDEXKYField = value
                    Me.RaisePropertyChanged("AIRINDEXKY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRINTFRST() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRINTFRSTField
            End Get
            Set
                ' With 3.25 stored, assigning 3.26 stores it and raises AIRINTFRST once; assigning
                ' 3.26 again raises nothing.
                If (Me.AIRINTFRSTField.Equals(value) <> true) Then
                    Me.AIRINTFRSTField = value
                    Me.RaisePropertyChanged("AIRINTFRST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRINTMIN() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRINTMINField
            End Get
            Set
                If (Me.AIRINTMINField.Equals(value) <> true) Then
                    Me.AIRINTMINField = value
                    Me.RaisePropertyChanged("AIRINTMIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRINTSUBS() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRINTSUBSField
            End Get
            Set
                ' A handler that responds to AIRINTSUBS by assigning it a different value
                ' re-enters this setter before the outer call returns, raising a nested AIRINTSUBS
                ' event; assigning the value already stored ends the chain.
                If (Me.AIRINTSUBSField.Equals(value) <> true) Then
                    Me.AIRINTSUBSField = value
                    Me.RaisePropertyChanged("AIRINTSUBS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRMARGIN() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRMARGINField
            End Get
            Set
                ' Decimal multiplication adds scales, so an AIRMARGIN of 1.10 times 1.10 is
                ' 1.2100; if that product is assigned here it is stored and sent with four decimal
                ' places.
                If (Me.AIRMARGINField.Equals(value) <> true) Then
                    Me.AIRMARGINField = value
                    Me.RaisePropertyChanged("AIRMARGIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRMAXIIR() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRMAXIIRField
            End Get
            Set
                ' Decimal division yields up to 28 decimal places, so 1D / 3D assigned here is
                ' stored as 0.3333333333333333333333333333 and sent with every digit unless the
                ' caller rounds first.
                If (Me.AIRMAXIIRField.Equals(value) <> true) Then
                    Me.AIRMAXIIRField = value
                    Me.RaisePropertyChanged("AIRMAXIIR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AIRMINIIR() As System.Nullable(Of Decimal)
            Get
                Return Me.AIRMINIIRField
            End Get
            Set
                ' Only the stored value decides the event: replacing 4 with -4 raises AIRMINIIR,
                ' and nothing compares the new value with AIRMAXIIR first.
                If (Me.AIRMINIIRField.Equals(value) <> true) Then
                    Me.AIRMINIIRField = value
                    Me.RaisePropertyChanged("AIRMINIIR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB's If treats a Boolean? that is Nothing as False. Code that tests APOPTPAY that way
        ''' cannot tell an unset value from False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property APOPTPAY() As System.Nullable(Of Boolean)
            Get
                ' GetValueOrDefault turns an unset APOPTPAY into False, which gives a plain
                ' Boolean but loses the difference between unset and False.
                Return Me.APOPTPAYField
            End Get
            Set
                ' Nullable(Of Boolean).Equals counts False and Nothing as different, so clearing a
                ' False APOPTPAY to Nothing stores Nothing and raises APOPTPAY.
                If (Me.APOPTPAYField.Equals(value) <> true) Then
                    Me.APOPTPAYField = value
                    Me.RaisePropertyChanged("APOPTPAY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The value is stored and sent with the scale it was given: 6.125 stays 6.125 and 6.1250
        ''' stays 6.1250. No rounding is applied here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property APR() As System.Nullable(Of Decimal)
            Get
                ' VB's comparison APR > 5 yields Nothing while APR is unset, and an If takes that
                ' as False, so an unset APR behaves as if it were not above 5.
                Return Me.APRField
            End Get
            Set
                If (Me.APRField.Equals(value) <> true) Then
                    Me.APRField = value
                    Me.RaisePropertyChanged("APR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property APSEAPAY() As System.Nullable(Of Boolean)
            Get
                ' True and False are written to the XML as the lowercase words true and false.
                Return Me.APSEAPAYField
            End Get
            Set
                ' VB's Or on Boolean? values follows three-valued logic: APSEAPAY Or APSTEPPAY is
                ' True when either is True, even if the other is Nothing, and Nothing when one is
                ' Nothing and the other False.
                If (Me.APSEAPAYField.Equals(value) <> true) Then
                    Me.APSEAPAYField = value
                    Me.RaisePropertyChanged("APSEAPAY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property APSTEPPAY() As System.Nullable(Of Boolean)
            Get
                Return Me.APSTEPPAYField
            End Get
            Set
                ' Likewise And gives False when either flag is False, even if the other is
                ' Nothing, and Nothing when one is Nothing and the other True.
                If (Me.APSTEPPAYField.Equals(value) <> true) Then
                    Me.APSTEPPAYField = value
                    Me.RaisePropertyChanged("APSTEPPAY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BALINC() As System.Nullable(Of Boolean)
            Get
                ' Not applied to an unset BALINC gives Nothing, not True, so Not BALINC in an If
                ' is False both when the flag is True and when it is unset.
                Return Me.BALINCField
            End Get
            Set
                If (Me.BALINCField.Equals(value) <> true) Then
                    Me.BALINCField = value
                    Me.RaisePropertyChanged("BALINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BALINCMAX() As System.Nullable(Of Decimal)
            Get
                Return Me.BALINCMAXField
            End Get
            Set
                ' Setting BALINCMAX does not set BALINC; a caller that fills the amount has to set
                ' the flag with its own call if both are to be sent filled.
                If (Me.BALINCMAXField.Equals(value) <> true) Then
                    Me.BALINCMAXField = value
                    Me.RaisePropertyChanged("BALINCMAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BALINCMON() As System.Nullable(Of Integer)
            Get
                Return Me.BALINCMONField
            End Get
            Set
                ' Only whole numbers fit here; a Decimal such as 12.5 has to be converted first,
                ' and CInt turns it into 12 by rounding the half to the even neighbour.
                If (Me.BALINCMONField.Equals(value) <> true) Then
                    Me.BALINCMONField = value
                    Me.RaisePropertyChanged("BALINCMON")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The getter can never return Nothing, so this property alone cannot show whether the
        ''' service sent 0 or sent no CCMasterID at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                ' Returns the Long as stored; with no HasValue to test, 0 is the only sign that
                ' nothing was set.
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long equality is a plain value comparison. Only a different number raises
                ' PropertyChanged; setting 0 on a fresh instance raises nothing.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    ' Long holds values up to 9223372036854775807; VB converts an Integer to Long
                    ' implicitly, but a Decimal or Double needs CLng under Option Strict.
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' During a read, CLOSADJCHG is filled before CLOSADJRSN because its element comes first,
        ''' so a setter-side view of the pair sees the flag before the text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSADJCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSADJCHGField
            End Get
            Set
                ' With True stored, assigning True raises nothing; assigning False stores False
                ' and raises CLOSADJCHG, and assigning Nothing after that raises again.
                If (Me.CLOSADJCHGField.Equals(value) <> true) Then
                    Me.CLOSADJCHGField = value
                    Me.RaisePropertyChanged("CLOSADJCHG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this leaves CLOSADJCHG untouched, and no single event names both members. A
        ''' listener for one does not hear about the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSADJRSN() As String
            Get
                ' Len(CLOSADJRSN) returns 0 for Nothing without throwing, while CLOSADJRSN.Length
                ' throws NullReferenceException when the member is unset.
                Return Me.CLOSADJRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSADJRSNField, value) <> true) Then
                    Me.CLOSADJRSNField = value
                    Me.RaisePropertyChanged("CLOSADJRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSBWRCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSBWRCHGField
            End Get
            Set
                If (Me.CLOSBWRCHGField.Equals(value) <> true) Then
                    Me.CLOSBWRCHGField = value
                    Me.RaisePropertyChanged("CLOSBWRCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSBWRRSN() As String
            Get
                Return Me.CLOSBWRRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSBWRRSNField, value) <> true) Then
                    Me.CLOSBWRRSNField = value
                    Me.RaisePropertyChanged("CLOSBWRRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSCSTCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSCSTCHGField
            End Get
            Set
                If (Me.CLOSCSTCHGField.Equals(value) <> true) Then
                    Me.CLOSCSTCHGField = value
                    Me.RaisePropertyChanged("CLOSCSTCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSCSTRSN() As String
            Get
                ' Returns the same reference that was assigned, so Object.ReferenceEquals can show
                ' whether the member still holds the instance a caller last set.
                Return Me.CLOSCSTRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSCSTRSNField, value) <> true) Then
                    Me.CLOSCSTRSNField = value
                    Me.RaisePropertyChanged("CLOSCSTRSN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CLOSCSTTOL is the only Decimal? among the CLOS members; all the others are Boolean? or
        ''' String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSCSTTOL() As System.Nullable(Of Decimal)
            Get
                Return Me.CLOSCSTTOLField
            End Get
            Set
                ' Handlers are called in the order they were attached, each receiving this
                ' DISCLOSURE as sender and CLOSCSTTOL as PropertyName.
                If (Me.CLOSCSTTOLField.Equals(value) <> true) Then
                    Me.CLOSCSTTOLField = value
                    Me.RaisePropertyChanged("CLOSCSTTOL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSDEPCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSDEPCHGField
            End Get
            Set
                If (Me.CLOSDEPCHGField.Equals(value) <> true) Then
                    Me.CLOSDEPCHGField = value
                    Me.RaisePropertyChanged("CLOSDEPCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSDEPRSN() As String
            Get
                Return Me.CLOSDEPRSNField
            End Get
            Set
                ' CLOSDEPRSN & "" returns an empty string for an unset value; assigning that back
                ' replaces Nothing with an empty string, raises CLOSDEPRSN and changes the element
                ' from nil to empty.
                If (Object.ReferenceEquals(Me.CLOSDEPRSNField, value) <> true) Then
                    Me.CLOSDEPRSNField = value
                    Me.RaisePropertyChanged("CLOSDEPRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSDWNCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSDWNCHGField
            End Get
            Set
                ' Setting CLOSDWNCHG to True does not fill ESTCLOSDWN or FINCLOSDWN; each of those
                ' is set on its own.
                If (Me.CLOSDWNCHGField.Equals(value) <> true) Then
                    Me.CLOSDWNCHGField = value
                    Me.RaisePropertyChanged("CLOSDWNCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSDWNRSN() As String
            Get
                Return Me.CLOSDWNRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSDWNRSNField, value) <> true) Then
                    Me.CLOSDWNRSNField = value
                    Me.RaisePropertyChanged("CLOSDWNRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSFINCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSFINCHGField
            End Get
            Set
                ' CLOSFINCHG and ESTCLOSFIN sit far apart in the element order, the CLOS members
                ' near the top and the EST members after ESCWAIVER.
                If (Me.CLOSFINCHGField.Equals(value) <> true) Then
                    Me.CLOSFINCHGField = value
                    Me.RaisePropertyChanged("CLOSFINCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSFINRSN() As String
            Get
                Return Me.CLOSFINRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSFINRSNField, value) <> true) Then
                    Me.CLOSFINRSNField = value
                    Me.RaisePropertyChanged("CLOSFINRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSPOCCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSPOCCHGField
            End Get
            Set
                If (Me.CLOSPOCCHGField.Equals(value) <> true) Then
                    Me.CLOSPOCCHGField = value
                    Me.RaisePropertyChanged("CLOSPOCCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSPOCRSN() As String
            Get
                Return Me.CLOSPOCRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSPOCRSNField, value) <> true) Then
                    Me.CLOSPOCRSNField = value
                    Me.RaisePropertyChanged("CLOSPOCRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSSELCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.CLOSSELCHGField
            End Get
            Set
                If (Me.CLOSSELCHGField.Equals(value) <> true) Then
                    Me.CLOSSELCHGField = value
                    Me.RaisePropertyChanged("CLOSSELCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLOSSELRSN() As String
            Get
                Return Me.CLOSSELRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CLOSSELRSNField, value) <> true) Then
                    Me.CLOSSELRSNField = value
                    Me.RaisePropertyChanged("CLOSSELRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMLSTPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.COMLSTPCTField
            End Get
            Set
                If (Me.COMLSTPCTField.Equals(value) <> true) Then
                    Me.COMLSTPCTField = value
                    Me.RaisePropertyChanged("COMLSTPCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMSELPCT() As System.Nullable(Of Decimal)
            Get
                ' Summing COMLSTPCT and COMSELPCT is left to the caller; with 3 and 2.5 set, their
                ' sum 5.5 is not kept anywhere in this class.
                Return Me.COMSELPCTField
            End Get
            Set
                If (Me.COMSELPCTField.Equals(value) <> true) Then
                    Me.COMSELPCTField = value
                    Me.RaisePropertyChanged("COMSELPCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The time of day is kept and sent along with the date. The XML shows a nonzero time
        ''' unless the value was set at midnight.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DATEISSUED() As System.Nullable(Of Date)
            Get
                ' GetValueOrDefault on an unset DATEISSUED returns DateTime.MinValue, which is
                ' easy to mistake for a real date if it reaches a display or a comparison.
                Return Me.DATEISSUEDField
            End Get
            Set
                ' DateTime equality compares ticks and ignores Kind. Setting a Utc value over a
                ' Local one with the same ticks raises nothing, and the Local value stays. The
                ' stored Kind decides how the date is written: Utc with a Z, Local with the
                ' machine's offset, Unspecified with no zone.
                If (Me.DATEISSUEDField.Equals(value) <> true) Then
                    ' DateTime is a structure, so the value is copied in; later changes to the
                    ' caller's variable do not reach this field.
                    Me.DATEISSUEDField = value
                    Me.RaisePropertyChanged("DATEISSUED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DISCLOSURE1() As System.Nullable(Of Decimal)
            Get
                Return Me.DISCLOSURE1Field
            End Get
            Set
                ' Setting DISCLOSURE1 leaves CCMasterID and DisclosureID as they are; the three
                ' are separate members with no shared state.
                If (Me.DISCLOSURE1Field.Equals(value) <> true) Then
                    Me.DISCLOSURE1Field = value
                    Me.RaisePropertyChanged("DISCLOSURE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DOCSDEED() As System.Nullable(Of Integer)
            Get
                ' DOCSDEED and PAGESDEED are separate Integer? members; neither is computed from
                ' the other.
                Return Me.DOCSDEEDField
            End Get
            Set
                If (Me.DOCSDEEDField.Equals(value) <> true) Then
                    Me.DOCSDEEDField = value
                    Me.RaisePropertyChanged("DOCSDEED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DOCSMTG() As System.Nullable(Of Integer)
            Get
                Return Me.DOCSMTGField
            End Get
            Set
                If (Me.DOCSMTGField.Equals(value) <> true) Then
                    Me.DOCSMTGField = value
                    Me.RaisePropertyChanged("DOCSMTG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire DisclosureID follows DOCSMTG and precedes ESCWAIVER. Spelled in capitals,
        ''' DISCLOSUREID would move ahead of DOCSDEED and would no longer match the element name the
        ''' service uses.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisclosureID() As Long
            Get
                Return Me.DisclosureIDField
            End Get
            Set
                If (Me.DisclosureIDField.Equals(value) <> true) Then
                    Me.DisclosureIDField = value
                    ' The event name keeps the mixed case DisclosureID; a listener comparing names
                    ' ordinally against DISCLOSUREID would not match.
                    Me.RaisePropertyChanged("DisclosureID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESCWAIVER() As System.Nullable(Of Decimal)
            Get
                Return Me.ESCWAIVERField
            End Get
            Set
                If (Me.ESCWAIVERField.Equals(value) <> true) Then
                    Me.ESCWAIVERField = value
                    Me.RaisePropertyChanged("ESCWAIVER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Negative amounts are accepted and sent with their sign; no sign rule exists for any
        ''' Decimal member here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSADJ() As System.Nullable(Of Decimal)
            Get
                ' FINCLOSADJ - ESTCLOSADJ with VB's lifted minus gives Nothing if either member is
                ' unset, not the value of the other one.
                Return Me.ESTCLOSADJField
            End Get
            Set
                If (Me.ESTCLOSADJField.Equals(value) <> true) Then
                    Me.ESTCLOSADJField = value
                    Me.RaisePropertyChanged("ESTCLOSADJ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSBWR() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSBWRField
            End Get
            Set
                If (Me.ESTCLOSBWRField.Equals(value) <> true) Then
                    Me.ESTCLOSBWRField = value
                    Me.RaisePropertyChanged("ESTCLOSBWR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSCSH() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSCSHField
            End Get
            Set
                If (Me.ESTCLOSCSHField.Equals(value) <> true) Then
                    Me.ESTCLOSCSHField = value
                    Me.RaisePropertyChanged("ESTCLOSCSH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSCST() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSCSTField
            End Get
            Set
                If (Me.ESTCLOSCSTField.Equals(value) <> true) Then
                    Me.ESTCLOSCSTField = value
                    Me.RaisePropertyChanged("ESTCLOSCST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSDEP() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSDEPField
            End Get
            Set
                If (Me.ESTCLOSDEPField.Equals(value) <> true) Then
                    Me.ESTCLOSDEPField = value
                    Me.RaisePropertyChanged("ESTCLOSDEP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSDWN() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSDWNField
            End Get
            Set
                If (Me.ESTCLOSDWNField.Equals(value) <> true) Then
                    Me.ESTCLOSDWNField = value
                    Me.RaisePropertyChanged("ESTCLOSDWN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSFIN() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSFINField
            End Get
            Set
                If (Me.ESTCLOSFINField.Equals(value) <> true) Then
                    Me.ESTCLOSFINField = value
                    Me.RaisePropertyChanged("ESTCLOSFIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSPOCField
            End Get
            Set
                If (Me.ESTCLOSPOCField.Equals(value) <> true) Then
                    Me.ESTCLOSPOCField = value
                    Me.RaisePropertyChanged("ESTCLOSPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTCLOSSEL() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTCLOSSELField
            End Get
            Set
                If (Me.ESTCLOSSELField.Equals(value) <> true) Then
                    Me.ESTCLOSSELField = value
                    Me.RaisePropertyChanged("ESTCLOSSEL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTLOANAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTLOANAMTField
            End Get
            Set
                ' Amounts such as 250000 fit Decimal with room to spare; the type overflows only
                ' past about 7.9 times ten to the twenty-eighth, where arithmetic throws
                ' OverflowException.
                If (Me.ESTLOANAMTField.Equals(value) <> true) Then
                    Me.ESTLOANAMTField = value
                    Me.RaisePropertyChanged("ESTLOANAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTPAYOFFS() As System.Nullable(Of Decimal)
            Get
                Return Me.ESTPAYOFFSField
            End Get
            Set
                If (Me.ESTPAYOFFSField.Equals(value) <> true) Then
                    Me.ESTPAYOFFSField = value
                    Me.RaisePropertyChanged("ESTPAYOFFS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal holds amounts such as 250000.00 exactly. Converting to Double before arithmetic
        ''' brings in binary rounding, where 0.1 + 0.2 no longer equals 0.3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINANCEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.FINANCEAMTField
            End Get
            Set
                If (Me.FINANCEAMTField.Equals(value) <> true) Then
                    Me.FINANCEAMTField = value
                    Me.RaisePropertyChanged("FINANCEAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINANCECHR() As System.Nullable(Of Decimal)
            Get
                Return Me.FINANCECHRField
            End Get
            Set
                ' FINANCECHR is set independently of FINANCEAMT and APR; no formula links the
                ' three here.
                If (Me.FINANCECHRField.Equals(value) <> true) Then
                    Me.FINANCECHRField = value
                    Me.RaisePropertyChanged("FINANCECHR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSADJ() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSADJField
            End Get
            Set
                If (Me.FINCLOSADJField.Equals(value) <> true) Then
                    Me.FINCLOSADJField = value
                    Me.RaisePropertyChanged("FINCLOSADJ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSBWR() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSBWRField
            End Get
            Set
                If (Me.FINCLOSBWRField.Equals(value) <> true) Then
                    Me.FINCLOSBWRField = value
                    Me.RaisePropertyChanged("FINCLOSBWR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSCSH() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSCSHField
            End Get
            Set
                ' FINCLOSCSH sorts between FINCLOSBWR and FINCLOSCST, matching the position of
                ' ESTCLOSCSH in the EST block.
                If (Me.FINCLOSCSHField.Equals(value) <> true) Then
                    Me.FINCLOSCSHField = value
                    Me.RaisePropertyChanged("FINCLOSCSH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSCST() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSCSTField
            End Get
            Set
                If (Me.FINCLOSCSTField.Equals(value) <> true) Then
                    Me.FINCLOSCSTField = value
                    Me.RaisePropertyChanged("FINCLOSCST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSDEP() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSDEPField
            End Get
            Set
                If (Me.FINCLOSDEPField.Equals(value) <> true) Then
                    Me.FINCLOSDEPField = value
                    Me.RaisePropertyChanged("FINCLOSDEP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSDWN() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSDWNField
            End Get
            Set
                If (Me.FINCLOSDWNField.Equals(value) <> true) Then
                    Me.FINCLOSDWNField = value
                    Me.RaisePropertyChanged("FINCLOSDWN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSFIN() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSFINField
            End Get
            Set
                If (Me.FINCLOSFINField.Equals(value) <> true) Then
                    Me.FINCLOSFINField = value
                    Me.RaisePropertyChanged("FINCLOSFIN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSPOCField
            End Get
            Set
                If (Me.FINCLOSPOCField.Equals(value) <> true) Then
                    Me.FINCLOSPOCField = value
                    Me.RaisePropertyChanged("FINCLOSPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FINCLOSSEL() As System.Nullable(Of Decimal)
            Get
                Return Me.FINCLOSSELField
            End Get
            Set
                ' FINCLOSSEL is the last FIN member; FORECLOSE follows it in the element order.
                If (Me.FINCLOSSELField.Equals(value) <> true) Then
                    Me.FINCLOSSELField = value
                    Me.RaisePropertyChanged("FINCLOSSEL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FORECLOSE() As System.Nullable(Of Boolean)
            Get
                Return Me.FORECLOSEField
            End Get
            Set
                ' Code that must treat an unset FORECLOSE as True can read
                ' FORECLOSE.GetValueOrDefault(True), which returns True for Nothing and the stored
                ' value otherwise.
                If (Me.FORECLOSEField.Equals(value) <> true) Then
                    Me.FORECLOSEField = value
                    Me.RaisePropertyChanged("FORECLOSE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMEOWN() As System.Nullable(Of Boolean)
            Get
                Return Me.HOMEOWNField
            End Get
            Set
                If (Me.HOMEOWNField.Equals(value) <> true) Then
                    Me.HOMEOWNField = value
                    Me.RaisePropertyChanged("HOMEOWN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMEOWNESC() As System.Nullable(Of Boolean)
            Get
                Return Me.HOMEOWNESCField
            End Get
            Set
                If (Me.HOMEOWNESCField.Equals(value) <> true) Then
                    Me.HOMEOWNESCField = value
                    Me.RaisePropertyChanged("HOMEOWNESC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INIESCROW() As System.Nullable(Of Decimal)
            Get
                Return Me.INIESCROWField
            End Get
            Set
                ' INIESCROW holds a single amount; it is not derived from MONTHESC or any PROJESC
                ' member.
                If (Me.INIESCROWField.Equals(value) <> true) Then
                    Me.INIESCROWField = value
                    Me.RaisePropertyChanged("INIESCROW")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINC() As System.Nullable(Of Boolean)
            Get
                Return Me.INTINCField
            End Get
            Set
                ' INTINC set to True while INTINCPCT is unset is accepted; the flag and its
                ' numbers are never checked for agreement.
                If (Me.INTINCField.Equals(value) <> true) Then
                    Me.INTINCField = value
                    Me.RaisePropertyChanged("INTINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINCMON() As System.Nullable(Of Integer)
            Get
                Return Me.INTINCMONField
            End Get
            Set
                ' With 12 stored, assigning 12 raises nothing and assigning 24 stores it and
                ' raises INTINCMON once.
                If (Me.INTINCMONField.Equals(value) <> true) Then
                    Me.INTINCMONField = value
                    Me.RaisePropertyChanged("INTINCMON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINCMXYR() As System.Nullable(Of Decimal)
            Get
                Return Me.INTINCMXYRField
            End Get
            Set
                If (Me.INTINCMXYRField.Equals(value) <> true) Then
                    Me.INTINCMXYRField = value
                    Me.RaisePropertyChanged("INTINCMXYR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINCPCT() As System.Nullable(Of Decimal)
            Get
                Return Me.INTINCPCTField
            End Get
            Set
                If (Me.INTINCPCTField.Equals(value) <> true) Then
                    Me.INTINCPCTField = value
                    Me.RaisePropertyChanged("INTINCPCT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INTINCSTYR() As System.Nullable(Of Integer)
            Get
                Return Me.INTINCSTYRField
            End Get
            Set
                ' Any whole number is kept, and INTINCSTYR is never compared with INTINCMON or
                ' INTINCMXYR.
                If (Me.INTINCSTYRField.Equals(value) <> true) Then
                    Me.INTINCSTYRField = value
                    Me.RaisePropertyChanged("INTINCSTYR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Leading and trailing spaces are kept. The same identifier with a trailing space is a
        ''' different value, both to this setter and in the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTCTNMLS() As String
            Get
                Return Me.INVTCTNMLSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTCTNMLSField, value) <> true) Then
                    Me.INVTCTNMLSField = value
                    Me.RaisePropertyChanged("INVTCTNMLS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTNMLSID() As String
            Get
                Return Me.INVTNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTNMLSIDField, value) <> true) Then
                    Me.INVTNMLSIDField = value
                    Me.RaisePropertyChanged("INVTNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTLIC() As String
            Get
                Return Me.INVTSTLICField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTSTLICField, value) <> true) Then
                    Me.INVTSTLICField = value
                    Me.RaisePropertyChanged("INVTSTLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INVTSTLICC() As String
            Get
                Return Me.INVTSTLICCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INVTSTLICCField, value) <> true) Then
                    Me.INVTSTLICCField = value
                    Me.RaisePropertyChanged("INVTSTLICC")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Any Integer is accepted, 0 and negatives included. 0 is sent as 0, while Nothing is sent
        ''' as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LATEDAYS() As System.Nullable(Of Integer)
            Get
                ' GetValueOrDefault(n) returns n for an unset LATEDAYS without storing anything,
                ' so the element is still written as nil.
                Return Me.LATEDAYSField
            End Get
            Set
                If (Me.LATEDAYSField.Equals(value) <> true) Then
                    Me.LATEDAYSField = value
                    Me.RaisePropertyChanged("LATEDAYS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDAGTSTLIC() As String
            Get
                Return Me.LENDAGTSTLICField
            End Get
            Set
                ' LENDAGTSTLIC exists for LEND only; INVT has no AGTSTLIC member, so code copying
                ' LEND members into INVT members has nowhere to put it.
                If (Object.ReferenceEquals(Me.LENDAGTSTLICField, value) <> true) Then
                    Me.LENDAGTSTLICField = value
                    Me.RaisePropertyChanged("LENDAGTSTLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDCTNMLS() As String
            Get
                Return Me.LENDCTNMLSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDCTNMLSField, value) <> true) Then
                    Me.LENDCTNMLSField = value
                    Me.RaisePropertyChanged("LENDCTNMLS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDNMLSID() As String
            Get
                Return Me.LENDNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDNMLSIDField, value) <> true) Then
                    Me.LENDNMLSIDField = value
                    Me.RaisePropertyChanged("LENDNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTLIC() As String
            Get
                Return Me.LENDSTLICField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSTLICField, value) <> true) Then
                    Me.LENDSTLICField = value
                    Me.RaisePropertyChanged("LENDSTLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LENDSTLICC() As String
            Get
                Return Me.LENDSTLICCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LENDSTLICCField, value) <> true) Then
                    Me.LENDSTLICCField = value
                    Me.RaisePropertyChanged("LENDSTLICC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LNDCRDBAC() As System.Nullable(Of Decimal)
            Get
                Return Me.LNDCRDBACField
            End Get
            Set
                ' LNDCRDBAC and LNDCRDBPOC are set independently; their sum is not stored anywhere
                ' in this class.
                If (Me.LNDCRDBACField.Equals(value) <> true) Then
                    Me.LNDCRDBACField = value
                    Me.RaisePropertyChanged("LNDCRDBAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LNDCRDBPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.LNDCRDBPOCField
            End Get
            Set
                If (Me.LNDCRDBPOCField.Equals(value) <> true) Then
                    Me.LNDCRDBPOCField = value
                    Me.RaisePropertyChanged("LNDCRDBPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANAMTCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.LOANAMTCHGField
            End Get
            Set
                ' LOANAMTCHG sorts before LOANAMTRSN, and both come before LOANINC, because after
                ' LOAN the letter A precedes I.
                If (Me.LOANAMTCHGField.Equals(value) <> true) Then
                    Me.LOANAMTCHGField = value
                    Me.RaisePropertyChanged("LOANAMTCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANAMTRSN() As String
            Get
                Return Me.LOANAMTRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LOANAMTRSNField, value) <> true) Then
                    Me.LOANAMTRSNField = value
                    Me.RaisePropertyChanged("LOANAMTRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANINC() As System.Nullable(Of Boolean)
            Get
                Return Me.LOANINCField
            End Get
            Set
                If (Me.LOANINCField.Equals(value) <> true) Then
                    Me.LOANINCField = value
                    Me.RaisePropertyChanged("LOANINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANINCMAX() As System.Nullable(Of Decimal)
            Get
                Return Me.LOANINCMAXField
            End Get
            Set
                If (Me.LOANINCMAXField.Equals(value) <> true) Then
                    Me.LOANINCMAXField = value
                    Me.RaisePropertyChanged("LOANINCMAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOANINCMON() As System.Nullable(Of Integer)
            Get
                Return Me.LOANINCMONField
            End Get
            Set
                If (Me.LOANINCMONField.Equals(value) <> true) Then
                    Me.LOANINCMONField = value
                    Me.RaisePropertyChanged("LOANINCMON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MICNO() As String
            Get
                ' Returns the text exactly as stored; removing separators or padding with zeros,
                ' if wanted, is left to callers.
                Return Me.MICNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MICNOField, value) <> true) Then
                    Me.MICNOField = value
                    Me.RaisePropertyChanged("MICNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MONTHESC() As System.Nullable(Of Decimal)
            Get
                Return Me.MONTHESCField
            End Get
            Set
                ' MONTHESC precedes NOESCPROP in the element order; the two are stored without
                ' reference to each other.
                If (Me.MONTHESCField.Equals(value) <> true) Then
                    Me.MONTHESCField = value
                    Me.RaisePropertyChanged("MONTHESC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NOESCPROP() As System.Nullable(Of Decimal)
            Get
                Return Me.NOESCPROPField
            End Get
            Set
                If (Me.NOESCPROPField.Equals(value) <> true) Then
                    Me.NOESCPROPField = value
                    Me.RaisePropertyChanged("NOESCPROP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGESDEED() As System.Nullable(Of Integer)
            Get
                Return Me.PAGESDEEDField
            End Get
            Set
                ' PAGESDEED and PAGESMTG pair with DOCSDEED and DOCSMTG only by name; setting one
                ' pair does not touch the other.
                If (Me.PAGESDEEDField.Equals(value) <> true) Then
                    Me.PAGESDEEDField = value
                    Me.RaisePropertyChanged("PAGESDEED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGESMTG() As System.Nullable(Of Integer)
            Get
                Return Me.PAGESMTGField
            End Get
            Set
                If (Me.PAGESMTGField.Equals(value) <> true) Then
                    Me.PAGESMTGField = value
                    Me.RaisePropertyChanged("PAGESMTG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINC() As System.Nullable(Of Boolean)
            Get
                Return Me.PAYINCField
            End Get
            Set
                If (Me.PAYINCField.Equals(value) <> true) Then
                    Me.PAYINCField = value
                    Me.RaisePropertyChanged("PAYINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINCINTO() As System.Nullable(Of Integer)
            Get
                Return Me.PAYINCINTOField
            End Get
            Set
                If (Me.PAYINCINTOField.Equals(value) <> true) Then
                    Me.PAYINCINTOField = value
                    Me.RaisePropertyChanged("PAYINCINTO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINCMAX() As System.Nullable(Of Decimal)
            Get
                Return Me.PAYINCMAXField
            End Get
            Set
                If (Me.PAYINCMAXField.Equals(value) <> true) Then
                    Me.PAYINCMAXField = value
                    Me.RaisePropertyChanged("PAYINCMAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINCMAXY() As System.Nullable(Of Integer)
            Get
                Return Me.PAYINCMAXYField
            End Get
            Set
                ' PAYINCMAXY is Integer? while PAYINCMAX just before it is Decimal?; under Option
                ' Strict, assigning PAYINCMAX to PAYINCMAXY does not compile, while the reverse
                ' does, since Integer widens to Decimal.
                If (Me.PAYINCMAXYField.Equals(value) <> true) Then
                    Me.PAYINCMAXYField = value
                    Me.RaisePropertyChanged("PAYINCMAXY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINCMON() As System.Nullable(Of Integer)
            Get
                Return Me.PAYINCMONField
            End Get
            Set
                If (Me.PAYINCMONField.Equals(value) <> true) Then
                    Me.PAYINCMONField = value
                    Me.RaisePropertyChanged("PAYINCMON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYINCYR() As System.Nullable(Of Integer)
            Get
                Return Me.PAYINCYRField
            End Get
            Set
                If (Me.PAYINCYRField.Equals(value) <> true) Then
                    Me.PAYINCYRField = value
                    Me.RaisePropertyChanged("PAYINCYR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYOFFAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.PAYOFFAMTField
            End Get
            Set
                If (Me.PAYOFFAMTField.Equals(value) <> true) Then
                    Me.PAYOFFAMTField = value
                    Me.RaisePropertyChanged("PAYOFFAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYOFFSCHG() As System.Nullable(Of Boolean)
            Get
                Return Me.PAYOFFSCHGField
            End Get
            Set
                ' PAYOFFSCHG precedes PAYOFFSRSN, and both follow PAYOFFAMT, since after PAYOFF
                ' the letter A sorts before S.
                If (Me.PAYOFFSCHGField.Equals(value) <> true) Then
                    Me.PAYOFFSCHGField = value
                    Me.RaisePropertyChanged("PAYOFFSCHG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYOFFSRSN() As String
            Get
                Return Me.PAYOFFSRSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAYOFFSRSNField, value) <> true) Then
                    Me.PAYOFFSRSNField = value
                    Me.RaisePropertyChanged("PAYOFFSRSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAYPERIOD() As System.Nullable(Of Integer)
            Get
                ' A PAYPERIOD used as a divisor needs a test first: dividing by an unset PAYPERIOD
                ' gives Nothing, while integer division by 0 with the \ operator throws
                ' DivideByZeroException.
                Return Me.PAYPERIODField
            End Get
            Set
                If (Me.PAYPERIODField.Equals(value) <> true) Then
                    Me.PAYPERIODField = value
                    Me.RaisePropertyChanged("PAYPERIOD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PENINC() As System.Nullable(Of Boolean)
            Get
                Return Me.PENINCField
            End Get
            Set
                If (Me.PENINCField.Equals(value) <> true) Then
                    Me.PENINCField = value
                    Me.RaisePropertyChanged("PENINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PENINCMAX() As System.Nullable(Of Decimal)
            Get
                Return Me.PENINCMAXField
            End Get
            Set
                If (Me.PENINCMAXField.Equals(value) <> true) Then
                    Me.PENINCMAXField = value
                    Me.RaisePropertyChanged("PENINCMAX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PENINCMON() As System.Nullable(Of Integer)
            Get
                Return Me.PENINCMONField
            End Get
            Set
                If (Me.PENINCMONField.Equals(value) <> true) Then
                    Me.PENINCMONField = value
                    Me.RaisePropertyChanged("PENINCMON")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PRODUCT() As String
            Get
                ' Returns Nothing until set or received; calling a method such as ToUpper on it
                ' then throws NullReferenceException.
                Return Me.PRODUCTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PRODUCTField, value) <> true) Then
                    Me.PRODUCTField = value
                    Me.RaisePropertyChanged("PRODUCT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting PROJEND1 never touches PROJSTART1 or any other set-1 member, and no event
        ''' reports a set as a whole. A listener that redraws a set must watch each of its members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJEND1() As System.Nullable(Of Integer)
            Get
                ' Returns the set-1 end value alone; rebuilding a whole set means reading
                ' PROJEND1, PROJESC1, PROJESTMN1, PROJESTMX1, PROJMAXPI1, PROJMI1, PROJMINPI1,
                ' PROJSEQ1 and PROJSTART1 one by one.
                Return Me.PROJEND1Field
            End Get
            Set
                If (Me.PROJEND1Field.Equals(value) <> true) Then
                    Me.PROJEND1Field = value
                    Me.RaisePropertyChanged("PROJEND1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJEND2() As System.Nullable(Of Integer)
            Get
                Return Me.PROJEND2Field
            End Get
            Set
                If (Me.PROJEND2Field.Equals(value) <> true) Then
                    Me.PROJEND2Field = value
                    Me.RaisePropertyChanged("PROJEND2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJEND3() As System.Nullable(Of Integer)
            Get
                Return Me.PROJEND3Field
            End Get
            Set
                If (Me.PROJEND3Field.Equals(value) <> true) Then
                    Me.PROJEND3Field = value
                    Me.RaisePropertyChanged("PROJEND3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJEND4() As System.Nullable(Of Integer)
            Get
                Return Me.PROJEND4Field
            End Get
            Set
                If (Me.PROJEND4Field.Equals(value) <> true) Then
                    Me.PROJEND4Field = value
                    Me.RaisePropertyChanged("PROJEND4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESC1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESC1Field
            End Get
            Set
                ' PROJESC1 is Decimal? while PROJEND1 and PROJSTART1 are Integer?, so a single set
                ' mixes whole-number and Decimal members.
                If (Me.PROJESC1Field.Equals(value) <> true) Then
                    Me.PROJESC1Field = value
                    Me.RaisePropertyChanged("PROJESC1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESC2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESC2Field
            End Get
            Set
                If (Me.PROJESC2Field.Equals(value) <> true) Then
                    Me.PROJESC2Field = value
                    Me.RaisePropertyChanged("PROJESC2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESC3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESC3Field
            End Get
            Set
                If (Me.PROJESC3Field.Equals(value) <> true) Then
                    Me.PROJESC3Field = value
                    Me.RaisePropertyChanged("PROJESC3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESC4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESC4Field
            End Get
            Set
                If (Me.PROJESC4Field.Equals(value) <> true) Then
                    Me.PROJESC4Field = value
                    Me.RaisePropertyChanged("PROJESC4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMN1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMN1Field
            End Get
            Set
                If (Me.PROJESTMN1Field.Equals(value) <> true) Then
                    Me.PROJESTMN1Field = value
                    Me.RaisePropertyChanged("PROJESTMN1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMN2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMN2Field
            End Get
            Set
                If (Me.PROJESTMN2Field.Equals(value) <> true) Then
                    Me.PROJESTMN2Field = value
                    Me.RaisePropertyChanged("PROJESTMN2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMN3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMN3Field
            End Get
            Set
                If (Me.PROJESTMN3Field.Equals(value) <> true) Then
                    Me.PROJESTMN3Field = value
                    Me.RaisePropertyChanged("PROJESTMN3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMN4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMN4Field
            End Get
            Set
                If (Me.PROJESTMN4Field.Equals(value) <> true) Then
                    Me.PROJESTMN4Field = value
                    Me.RaisePropertyChanged("PROJESTMN4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMX1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMX1Field
            End Get
            Set
                If (Me.PROJESTMX1Field.Equals(value) <> true) Then
                    Me.PROJESTMX1Field = value
                    Me.RaisePropertyChanged("PROJESTMX1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMX2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMX2Field
            End Get
            Set
                If (Me.PROJESTMX2Field.Equals(value) <> true) Then
                    Me.PROJESTMX2Field = value
                    Me.RaisePropertyChanged("PROJESTMX2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMX3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMX3Field
            End Get
            Set
                If (Me.PROJESTMX3Field.Equals(value) <> true) Then
                    Me.PROJESTMX3Field = value
                    Me.RaisePropertyChanged("PROJESTMX3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJESTMX4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJESTMX4Field
            End Get
            Set
                If (Me.PROJESTMX4Field.Equals(value) <> true) Then
                    Me.PROJESTMX4Field = value
                    Me.RaisePropertyChanged("PROJESTMX4")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' There is no PROJFINPY1, so code that builds the name from a set number, as "PROJFINPY"
        ''' &amp; n, finds no property when n is 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJFINPY2() As System.Nullable(Of Integer)
            Get
                Return Me.PROJFINPY2Field
            End Get
            Set
                If (Me.PROJFINPY2Field.Equals(value) <> true) Then
                    Me.PROJFINPY2Field = value
                    Me.RaisePropertyChanged("PROJFINPY2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJFINPY3() As System.Nullable(Of Integer)
            Get
                Return Me.PROJFINPY3Field
            End Get
            Set
                If (Me.PROJFINPY3Field.Equals(value) <> true) Then
                    Me.PROJFINPY3Field = value
                    Me.RaisePropertyChanged("PROJFINPY3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJFINPY4() As System.Nullable(Of Integer)
            Get
                Return Me.PROJFINPY4Field
            End Get
            Set
                If (Me.PROJFINPY4Field.Equals(value) <> true) Then
                    Me.PROJFINPY4Field = value
                    Me.RaisePropertyChanged("PROJFINPY4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJINTOLY() As System.Nullable(Of Boolean)
            Get
                Return Me.PROJINTOLYField
            End Get
            Set
                ' PROJINTOLY is the only Boolean? among the PROJ members; it sits between
                ' PROJFINPY4 and PROJMAXPI1 in the element order.
                If (Me.PROJINTOLYField.Equals(value) <> true) Then
                    Me.PROJINTOLYField = value
                    Me.RaisePropertyChanged("PROJINTOLY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMAXPI1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMAXPI1Field
            End Get
            Set
                If (Me.PROJMAXPI1Field.Equals(value) <> true) Then
                    Me.PROJMAXPI1Field = value
                    Me.RaisePropertyChanged("PROJMAXPI1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMAXPI2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMAXPI2Field
            End Get
            Set
                If (Me.PROJMAXPI2Field.Equals(value) <> true) Then
                    Me.PROJMAXPI2Field = value
                    Me.RaisePropertyChanged("PROJMAXPI2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMAXPI3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMAXPI3Field
            End Get
            Set
                If (Me.PROJMAXPI3Field.Equals(value) <> true) Then
                    Me.PROJMAXPI3Field = value
                    Me.RaisePropertyChanged("PROJMAXPI3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMAXPI4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMAXPI4Field
            End Get
            Set
                If (Me.PROJMAXPI4Field.Equals(value) <> true) Then
                    Me.PROJMAXPI4Field = value
                    Me.RaisePropertyChanged("PROJMAXPI4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMI1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMI1Field
            End Get
            Set
                If (Me.PROJMI1Field.Equals(value) <> true) Then
                    Me.PROJMI1Field = value
                    Me.RaisePropertyChanged("PROJMI1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMI2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMI2Field
            End Get
            Set
                If (Me.PROJMI2Field.Equals(value) <> true) Then
                    Me.PROJMI2Field = value
                    Me.RaisePropertyChanged("PROJMI2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMI3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMI3Field
            End Get
            Set
                If (Me.PROJMI3Field.Equals(value) <> true) Then
                    Me.PROJMI3Field = value
                    Me.RaisePropertyChanged("PROJMI3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMI4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMI4Field
            End Get
            Set
                If (Me.PROJMI4Field.Equals(value) <> true) Then
                    Me.PROJMI4Field = value
                    Me.RaisePropertyChanged("PROJMI4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMINPI1() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMINPI1Field
            End Get
            Set
                If (Me.PROJMINPI1Field.Equals(value) <> true) Then
                    Me.PROJMINPI1Field = value
                    Me.RaisePropertyChanged("PROJMINPI1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMINPI2() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMINPI2Field
            End Get
            Set
                If (Me.PROJMINPI2Field.Equals(value) <> true) Then
                    Me.PROJMINPI2Field = value
                    Me.RaisePropertyChanged("PROJMINPI2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMINPI3() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMINPI3Field
            End Get
            Set
                If (Me.PROJMINPI3Field.Equals(value) <> true) Then
                    Me.PROJMINPI3Field = value
                    Me.RaisePropertyChanged("PROJMINPI3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJMINPI4() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJMINPI4Field
            End Get
            Set
                If (Me.PROJMINPI4Field.Equals(value) <> true) Then
                    Me.PROJMINPI4Field = value
                    Me.RaisePropertyChanged("PROJMINPI4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSEQ1() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSEQ1Field
            End Get
            Set
                ' Setting PROJSEQ1 to 3 and PROJSEQ3 to 1 is accepted, and so are duplicates such
                ' as two sets both holding 2; no uniqueness check runs.
                If (Me.PROJSEQ1Field.Equals(value) <> true) Then
                    Me.PROJSEQ1Field = value
                    Me.RaisePropertyChanged("PROJSEQ1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSEQ2() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSEQ2Field
            End Get
            Set
                If (Me.PROJSEQ2Field.Equals(value) <> true) Then
                    Me.PROJSEQ2Field = value
                    Me.RaisePropertyChanged("PROJSEQ2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSEQ3() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSEQ3Field
            End Get
            Set
                If (Me.PROJSEQ3Field.Equals(value) <> true) Then
                    Me.PROJSEQ3Field = value
                    Me.RaisePropertyChanged("PROJSEQ3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSEQ4() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSEQ4Field
            End Get
            Set
                If (Me.PROJSEQ4Field.Equals(value) <> true) Then
                    Me.PROJSEQ4Field = value
                    Me.RaisePropertyChanged("PROJSEQ4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSTART1() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSTART1Field
            End Get
            Set
                If (Me.PROJSTART1Field.Equals(value) <> true) Then
                    Me.PROJSTART1Field = value
                    Me.RaisePropertyChanged("PROJSTART1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSTART2() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSTART2Field
            End Get
            Set
                If (Me.PROJSTART2Field.Equals(value) <> true) Then
                    Me.PROJSTART2Field = value
                    Me.RaisePropertyChanged("PROJSTART2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSTART3() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSTART3Field
            End Get
            Set
                If (Me.PROJSTART3Field.Equals(value) <> true) Then
                    Me.PROJSTART3Field = value
                    Me.RaisePropertyChanged("PROJSTART3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJSTART4() As System.Nullable(Of Integer)
            Get
                Return Me.PROJSTART4Field
            End Get
            Set
                If (Me.PROJSTART4Field.Equals(value) <> true) Then
                    Me.PROJSTART4Field = value
                    Me.RaisePropertyChanged("PROJSTART4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROJTOTAL() As System.Nullable(Of Decimal)
            Get
                Return Me.PROJTOTALField
            End Get
            Set
                If (Me.PROJTOTALField.Equals(value) <> true) Then
                    Me.PROJTOTALField = value
                    Me.RaisePropertyChanged("PROJTOTAL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPESCROW() As System.Nullable(Of Decimal)
            Get
                Return Me.PROPESCROWField
            End Get
            Set
                If (Me.PROPESCROWField.Equals(value) <> true) Then
                    Me.PROPESCROWField = value
                    Me.RaisePropertyChanged("PROPESCROW")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPNONESC() As System.Nullable(Of Decimal)
            Get
                Return Me.PROPNONESCField
            End Get
            Set
                If (Me.PROPNONESCField.Equals(value) <> true) Then
                    Me.PROPNONESCField = value
                    Me.RaisePropertyChanged("PROPNONESC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPTAXES() As System.Nullable(Of Boolean)
            Get
                Return Me.PROPTAXESField
            End Get
            Set
                If (Me.PROPTAXESField.Equals(value) <> true) Then
                    Me.PROPTAXESField = value
                    Me.RaisePropertyChanged("PROPTAXES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PROPTAXESC() As System.Nullable(Of Boolean)
            Get
                Return Me.PROPTAXESCField
            End Get
            Set
                If (Me.PROPTAXESCField.Equals(value) <> true) Then
                    Me.PROPTAXESCField = value
                    Me.RaisePropertyChanged("PROPTAXESC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PURPOSEDES() As String
            Get
                Return Me.PURPOSEDESField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PURPOSEDESField, value) <> true) Then
                    Me.PURPOSEDESField = value
                    Me.RaisePropertyChanged("PURPOSEDES")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RLT1 and RLT2 are separate flat members with no grouping object. Copying one group to
        ''' the other has to go member by member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1AGTSTL() As String
            Get
                ' Returns the RLT1 value only; RLT2AGTSTL and SETLAGTSTL are separate members with
                ' their own fields.
                Return Me.RLT1AGTSTLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1AGTSTLField, value) <> true) Then
                    Me.RLT1AGTSTLField = value
                    Me.RaisePropertyChanged("RLT1AGTSTL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1CTNMLSID() As String
            Get
                Return Me.RLT1CTNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1CTNMLSIDField, value) <> true) Then
                    Me.RLT1CTNMLSIDField = value
                    Me.RaisePropertyChanged("RLT1CTNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1NMLSID() As String
            Get
                Return Me.RLT1NMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1NMLSIDField, value) <> true) Then
                    Me.RLT1NMLSIDField = value
                    Me.RaisePropertyChanged("RLT1NMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT1STLIC() As String
            Get
                Return Me.RLT1STLICField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT1STLICField, value) <> true) Then
                    Me.RLT1STLICField = value
                    Me.RaisePropertyChanged("RLT1STLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2AGTSTL() As String
            Get
                Return Me.RLT2AGTSTLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2AGTSTLField, value) <> true) Then
                    Me.RLT2AGTSTLField = value
                    Me.RaisePropertyChanged("RLT2AGTSTL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2CTNMLSID() As String
            Get
                Return Me.RLT2CTNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2CTNMLSIDField, value) <> true) Then
                    Me.RLT2CTNMLSIDField = value
                    Me.RaisePropertyChanged("RLT2CTNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2NMLSID() As String
            Get
                Return Me.RLT2NMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2NMLSIDField, value) <> true) Then
                    Me.RLT2NMLSIDField = value
                    Me.RaisePropertyChanged("RLT2NMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RLT2STLIC() As String
            Get
                Return Me.RLT2STLICField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RLT2STLICField, value) <> true) Then
                    Me.RLT2STLICField = value
                    Me.RaisePropertyChanged("RLT2STLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLAGTSTL() As String
            Get
                Return Me.SETLAGTSTLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLAGTSTLField, value) <> true) Then
                    Me.SETLAGTSTLField = value
                    Me.RaisePropertyChanged("SETLAGTSTL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLCTNMLSID() As String
            Get
                Return Me.SETLCTNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLCTNMLSIDField, value) <> true) Then
                    Me.SETLCTNMLSIDField = value
                    Me.RaisePropertyChanged("SETLCTNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLEMAIL() As String
            Get
                Return Me.SETLEMAILField
            End Get
            Set
                ' Letter case counts: changing only the case of the text creates a new string,
                ' which is both stored and reported.
                If (Object.ReferenceEquals(Me.SETLEMAILField, value) <> true) Then
                    Me.SETLEMAILField = value
                    Me.RaisePropertyChanged("SETLEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLNMLSID() As String
            Get
                Return Me.SETLNMLSIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLNMLSIDField, value) <> true) Then
                    Me.SETLNMLSIDField = value
                    Me.RaisePropertyChanged("SETLNMLSID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SETLSTLIC() As String
            Get
                Return Me.SETLSTLICField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SETLSTLICField, value) <> true) Then
                    Me.SETLSTLICField = value
                    Me.RaisePropertyChanged("SETLSTLIC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIP() As System.Nullable(Of Decimal)
            Get
                Return Me.TIPField
            End Get
            Set
                ' TIP is Decimal? and sits between SETLSTLIC and TITLSLRCRD in the element order;
                ' it is not computed from any other member.
                If (Me.TIPField.Equals(value) <> true) Then
                    Me.TIPField = value
                    Me.RaisePropertyChanged("TIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TITLSLRCRD() As System.Nullable(Of Decimal)
            Get
                Return Me.TITLSLRCRDField
            End Get
            Set
                If (Me.TITLSLRCRDField.Equals(value) <> true) Then
                    Me.TITLSLRCRDField = value
                    Me.RaisePropertyChanged("TITLSLRCRD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOTALAB, TOTALAO and TOTALAS differ only in their last letter. Using one in place of
        ''' another compiles and serializes without any error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALAB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALABField
            End Get
            Set
                If (Me.TOTALABField.Equals(value) <> true) Then
                    Me.TOTALABField = value
                    Me.RaisePropertyChanged("TOTALAB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALAO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALAOField
            End Get
            Set
                If (Me.TOTALAOField.Equals(value) <> true) Then
                    Me.TOTALAOField = value
                    Me.RaisePropertyChanged("TOTALAO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALAS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALASField
            End Get
            Set
                If (Me.TOTALASField.Equals(value) <> true) Then
                    Me.TOTALASField = value
                    Me.RaisePropertyChanged("TOTALAS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALBB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALBBField
            End Get
            Set
                If (Me.TOTALBBField.Equals(value) <> true) Then
                    Me.TOTALBBField = value
                    Me.RaisePropertyChanged("TOTALBB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALBO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALBOField
            End Get
            Set
                If (Me.TOTALBOField.Equals(value) <> true) Then
                    Me.TOTALBOField = value
                    Me.RaisePropertyChanged("TOTALBO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALBS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALBSField
            End Get
            Set
                If (Me.TOTALBSField.Equals(value) <> true) Then
                    Me.TOTALBSField = value
                    Me.RaisePropertyChanged("TOTALBS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALCB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALCBField
            End Get
            Set
                If (Me.TOTALCBField.Equals(value) <> true) Then
                    Me.TOTALCBField = value
                    Me.RaisePropertyChanged("TOTALCB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALCO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALCOField
            End Get
            Set
                If (Me.TOTALCOField.Equals(value) <> true) Then
                    Me.TOTALCOField = value
                    Me.RaisePropertyChanged("TOTALCO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALCS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALCSField
            End Get
            Set
                If (Me.TOTALCSField.Equals(value) <> true) Then
                    Me.TOTALCSField = value
                    Me.RaisePropertyChanged("TOTALCS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDBField
            End Get
            Set
                ' TOTALDB, TOTALDBAC and TOTALDBPOC are three separate amounts; TOTALDBAC plus
                ' TOTALDBPOC is not checked against TOTALDB.
                If (Me.TOTALDBField.Equals(value) <> true) Then
                    Me.TOTALDBField = value
                    Me.RaisePropertyChanged("TOTALDB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDBAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDBACField
            End Get
            Set
                If (Me.TOTALDBACField.Equals(value) <> true) Then
                    Me.TOTALDBACField = value
                    Me.RaisePropertyChanged("TOTALDBAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDBPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDBPOCField
            End Get
            Set
                If (Me.TOTALDBPOCField.Equals(value) <> true) Then
                    Me.TOTALDBPOCField = value
                    Me.RaisePropertyChanged("TOTALDBPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDEED() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDEEDField
            End Get
            Set
                If (Me.TOTALDEEDField.Equals(value) <> true) Then
                    Me.TOTALDEEDField = value
                    Me.RaisePropertyChanged("TOTALDEED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDOField
            End Get
            Set
                If (Me.TOTALDOField.Equals(value) <> true) Then
                    Me.TOTALDOField = value
                    Me.RaisePropertyChanged("TOTALDO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDSField
            End Get
            Set
                If (Me.TOTALDSField.Equals(value) <> true) Then
                    Me.TOTALDSField = value
                    Me.RaisePropertyChanged("TOTALDS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDSAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDSACField
            End Get
            Set
                If (Me.TOTALDSACField.Equals(value) <> true) Then
                    Me.TOTALDSACField = value
                    Me.RaisePropertyChanged("TOTALDSAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALDSPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALDSPOCField
            End Get
            Set
                If (Me.TOTALDSPOCField.Equals(value) <> true) Then
                    Me.TOTALDSPOCField = value
                    Me.RaisePropertyChanged("TOTALDSPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALEB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALEBField
            End Get
            Set
                If (Me.TOTALEBField.Equals(value) <> true) Then
                    Me.TOTALEBField = value
                    Me.RaisePropertyChanged("TOTALEB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALEO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALEOField
            End Get
            Set
                If (Me.TOTALEOField.Equals(value) <> true) Then
                    Me.TOTALEOField = value
                    Me.RaisePropertyChanged("TOTALEO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALES() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALESField
            End Get
            Set
                If (Me.TOTALESField.Equals(value) <> true) Then
                    Me.TOTALESField = value
                    Me.RaisePropertyChanged("TOTALES")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALFB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALFBField
            End Get
            Set
                If (Me.TOTALFBField.Equals(value) <> true) Then
                    Me.TOTALFBField = value
                    Me.RaisePropertyChanged("TOTALFB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALFO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALFOField
            End Get
            Set
                If (Me.TOTALFOField.Equals(value) <> true) Then
                    Me.TOTALFOField = value
                    Me.RaisePropertyChanged("TOTALFO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALFS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALFSField
            End Get
            Set
                If (Me.TOTALFSField.Equals(value) <> true) Then
                    Me.TOTALFSField = value
                    Me.RaisePropertyChanged("TOTALFS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALGB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALGBField
            End Get
            Set
                If (Me.TOTALGBField.Equals(value) <> true) Then
                    Me.TOTALGBField = value
                    Me.RaisePropertyChanged("TOTALGB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALGO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALGOField
            End Get
            Set
                If (Me.TOTALGOField.Equals(value) <> true) Then
                    Me.TOTALGOField = value
                    Me.RaisePropertyChanged("TOTALGO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALGS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALGSField
            End Get
            Set
                If (Me.TOTALGSField.Equals(value) <> true) Then
                    Me.TOTALGSField = value
                    Me.RaisePropertyChanged("TOTALGS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALHB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALHBField
            End Get
            Set
                If (Me.TOTALHBField.Equals(value) <> true) Then
                    Me.TOTALHBField = value
                    Me.RaisePropertyChanged("TOTALHB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALHO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALHOField
            End Get
            Set
                If (Me.TOTALHOField.Equals(value) <> true) Then
                    Me.TOTALHOField = value
                    Me.RaisePropertyChanged("TOTALHO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALHS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALHSField
            End Get
            Set
                If (Me.TOTALHSField.Equals(value) <> true) Then
                    Me.TOTALHSField = value
                    Me.RaisePropertyChanged("TOTALHS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALIB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALIBField
            End Get
            Set
                If (Me.TOTALIBField.Equals(value) <> true) Then
                    Me.TOTALIBField = value
                    Me.RaisePropertyChanged("TOTALIB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALIBAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALIBACField
            End Get
            Set
                If (Me.TOTALIBACField.Equals(value) <> true) Then
                    Me.TOTALIBACField = value
                    Me.RaisePropertyChanged("TOTALIBAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALIBPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALIBPOCField
            End Get
            Set
                ' TOTALIBPOC is the last IB member; TOTALIO follows it.
                If (Me.TOTALIBPOCField.Equals(value) <> true) Then
                    Me.TOTALIBPOCField = value
                    Me.RaisePropertyChanged("TOTALIBPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALIO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALIOField
            End Get
            Set
                If (Me.TOTALIOField.Equals(value) <> true) Then
                    Me.TOTALIOField = value
                    Me.RaisePropertyChanged("TOTALIO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALIS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALISField
            End Get
            Set
                If (Me.TOTALISField.Equals(value) <> true) Then
                    Me.TOTALISField = value
                    Me.RaisePropertyChanged("TOTALIS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALISAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALISACField
            End Get
            Set
                If (Me.TOTALISACField.Equals(value) <> true) Then
                    Me.TOTALISACField = value
                    Me.RaisePropertyChanged("TOTALISAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALISPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALISPOCField
            End Get
            Set
                If (Me.TOTALISPOCField.Equals(value) <> true) Then
                    Me.TOTALISPOCField = value
                    Me.RaisePropertyChanged("TOTALISPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJB() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJBField
            End Get
            Set
                If (Me.TOTALJBField.Equals(value) <> true) Then
                    Me.TOTALJBField = value
                    Me.RaisePropertyChanged("TOTALJB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJBAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJBACField
            End Get
            Set
                If (Me.TOTALJBACField.Equals(value) <> true) Then
                    Me.TOTALJBACField = value
                    Me.RaisePropertyChanged("TOTALJBAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJBPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJBPOCField
            End Get
            Set
                If (Me.TOTALJBPOCField.Equals(value) <> true) Then
                    Me.TOTALJBPOCField = value
                    Me.RaisePropertyChanged("TOTALJBPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJCBAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJCBACField
            End Get
            Set
                If (Me.TOTALJCBACField.Equals(value) <> true) Then
                    Me.TOTALJCBACField = value
                    Me.RaisePropertyChanged("TOTALJCBAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJCBPO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJCBPOField
            End Get
            Set
                If (Me.TOTALJCBPOField.Equals(value) <> true) Then
                    Me.TOTALJCBPOField = value
                    Me.RaisePropertyChanged("TOTALJCBPO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJCO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJCOField
            End Get
            Set
                If (Me.TOTALJCOField.Equals(value) <> true) Then
                    Me.TOTALJCOField = value
                    Me.RaisePropertyChanged("TOTALJCO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJCSAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJCSACField
            End Get
            Set
                If (Me.TOTALJCSACField.Equals(value) <> true) Then
                    Me.TOTALJCSACField = value
                    Me.RaisePropertyChanged("TOTALJCSAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJCSPO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJCSPOField
            End Get
            Set
                ' TOTALJCSPO ends the JC members; TOTALJO follows it in the element order.
                If (Me.TOTALJCSPOField.Equals(value) <> true) Then
                    Me.TOTALJCSPOField = value
                    Me.RaisePropertyChanged("TOTALJCSPO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJO() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJOField
            End Get
            Set
                If (Me.TOTALJOField.Equals(value) <> true) Then
                    Me.TOTALJOField = value
                    Me.RaisePropertyChanged("TOTALJO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJS() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJSField
            End Get
            Set
                If (Me.TOTALJSField.Equals(value) <> true) Then
                    Me.TOTALJSField = value
                    Me.RaisePropertyChanged("TOTALJS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJSAC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJSACField
            End Get
            Set
                If (Me.TOTALJSACField.Equals(value) <> true) Then
                    Me.TOTALJSACField = value
                    Me.RaisePropertyChanged("TOTALJSAC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALJSPOC() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALJSPOCField
            End Get
            Set
                ' TOTALJSPOC is the last J member; TOTALK follows it.
                If (Me.TOTALJSPOCField.Equals(value) <> true) Then
                    Me.TOTALJSPOCField = value
                    Me.RaisePropertyChanged("TOTALJSPOC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALK() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALKField
            End Get
            Set
                If (Me.TOTALKField.Equals(value) <> true) Then
                    Me.TOTALKField = value
                    Me.RaisePropertyChanged("TOTALK")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALL() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALLField
            End Get
            Set
                If (Me.TOTALLField.Equals(value) <> true) Then
                    Me.TOTALLField = value
                    Me.RaisePropertyChanged("TOTALL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALM() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALMField
            End Get
            Set
                If (Me.TOTALMField.Equals(value) <> true) Then
                    Me.TOTALMField = value
                    Me.RaisePropertyChanged("TOTALM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALMTG() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALMTGField
            End Get
            Set
                If (Me.TOTALMTGField.Equals(value) <> true) Then
                    Me.TOTALMTGField = value
                    Me.RaisePropertyChanged("TOTALMTG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALN() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALNField
            End Get
            Set
                ' TOTALN is followed only by TOTALPYMNT, since P sorts after N.
                If (Me.TOTALNField.Equals(value) <> true) Then
                    Me.TOTALNField = value
                    Me.RaisePropertyChanged("TOTALN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TOTALPYMNT sorts last in ordinal order, so it is the final element written for this
        ''' type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TOTALPYMNT() As System.Nullable(Of Decimal)
            Get
                Return Me.TOTALPYMNTField
            End Get
            Set
                ' With 1500.00 stored, assigning 1500 raises nothing; assigning 1500.01 stores it
                ' and raises TOTALPYMNT.
                If (Me.TOTALPYMNTField.Equals(value) <> true) Then
                    Me.TOTALPYMNTField = value
                    ' RaisePropertyChanged below is the single route by which every DataMember
                    ' setter in this class reports a change.
                    Me.RaisePropertyChanged("TOTALPYMNT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event holds a strong reference to each handler's target, so a listener stays
        ''' reachable as long as this DISCLOSURE is, until it removes its handler.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is Protected and not Overridable: a derived class can raise the event for its
        ''' own properties but cannot change how it is raised. Nothing checks that propertyName
        ''' names a real property, so a misspelled string is raised as given and listeners that
        ''' filter by name miss it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each call reports exactly one member name; nothing here raises the event with an
            ' empty or Nothing name to signal that every property changed. RaiseEvent does nothing
            ' when there are no subscribers, which is the case while DataContractSerializer fills
            ' a new instance through these setters.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
