' Carries one record of text, decimal and long values between client code and a WCF service, and
' reports each real change to bound listeners. Data enters two ways: when a message is read, the
' data-contract serializer fills the private fields by calling the public setters, and client code
' later edits the same properties. On send the serializer reads each getter in turn and writes the
' kept extension data back with them. Every setter takes the same path: compare with the stored
' field, assign only on a difference, then pass its own name to RaisePropertyChanged. The private
' fields and the one PropertyChanged event are the only shared state, and handlers attached after
' a read see only the edits made from then on.
Imports System.Runtime.Serialization

Namespace WCFAtoms
    
    ''' <summary>
    ''' One title-policy record as exchanged with the service. Every value lives in a private field
    ''' behind a property whose setter raises PropertyChanged only when the value differs. Elements
    ''' the contract does not name are kept in ExtensionData, so they are written back out on the
    ''' next send.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TILENDER", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class TILENDER
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Field-based serialization skips this field. Unknown members therefore survive only a
        ''' data-contract round trip; a copy made through the other path comes back with no
        ''' extension data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A field-serialized stream that lacks this field still deserializes and leaves it
        ''' Nothing. The same holds for every field marked this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        ''' <summary>
        ''' Until something assigns it, this and every other String field holds Nothing, not an
        ''' empty string, so the getter returns Nothing and calling a method such as Trim on the
        ''' result throws NullReferenceException. A message that carries the element as nil also
        ''' leaves Nothing here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        ''' <summary>
        ''' Stored as text, not a number, so a value such as "007" keeps its leading zeros and one
        ''' such as "12A" is allowed. Sorting these values as strings puts "10" before "9", so
        ''' callers who need numeric order must convert them themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BOOKNO3Field As String
        
        ''' <summary>
        ''' Nullable decimals start with HasValue False. When a message omits the element entirely,
        ''' the serializer never calls the setter, so the field stays in that state; an element sent
        ''' as nil reaches the setter as Nothing and, against a stored Nothing, changes nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CALCTECODEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' COMPANYID is plain text kept exactly as received; this class offers no helper for
        ''' comparing it, so lookups made elsewhere need String.Equals with the comparison rule they
        ''' require.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COVERAGEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Dates are held as text exactly as exchanged. No parsing or format check happens here, so
        ''' callers must not assume any layout.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As String
        
        ''' <summary>
        ''' A plain decimal with no range or format check. Whatever the service sends is stored as
        ''' is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Decimal keeps 28 or 29 significant digits in base ten, so an amount such as 0.1 is held
        ''' exactly, without the binary rounding a Double would add. Sums that callers build from
        ''' these fields keep that exactness only if they stay in Decimal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENCUMAMT3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ESTATETYPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EXTENDISField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EXTENINCField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMECOVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOMEDISCNTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFOField As String
        
        ''' <summary>
        ''' INSTRDATE, INSTRNAME, RECDATE, RECTIME, BOOKNO and PAGENO each come in three copies, and
        ''' the first copy has no digit. Code that builds a property name from a prefix and an
        ''' index, for example to match PropertyChanged names, must map index 1 to the bare name, 2
        ''' to "INSTRDATE2" and 3 to "INSTRDATE3".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRDATE3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INSTRNAME3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As String
        
        ''' <summary>
        ''' Each time is a decimal while its matching date is a string, so the two are stored, sent
        ''' and notified apart. Assigning a new ISSUEDATE raises only "ISSUEDATE", never
        ''' "ISSUETIME"; a listener that shows both must watch both names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LEASEAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MTGSECONDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OWN2COVERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PAGENO3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREMIUMField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Nothing in this class copies UWAREA into this field when UWAREA changes, or the other
        ''' way round. Each keeps whatever was last assigned to it, so any carrying over of an
        ''' earlier area is left to callers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREVUWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECDATE3Field As String
        
        ''' <summary>
        ''' RECTIME2 and RECTIME3 pair with RECDATE2 and RECDATE3 only by name; nothing links their
        ''' values or keeps a time from being set without its date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIMEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME2Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RECTIME3Field As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEAMTField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' A year count held as a decimal can carry a fraction such as 2.5, and no rounding to
        ''' whole years happens here. The same holds for SUBSTYRS below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REISSUEYRSField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REMITTANCEField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RSKPREMIUMField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SIGNEDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SUBSTAMTField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SUBSTYRSField As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Unlike the other fields this one cannot be Nothing. It starts at 0 and is always
        ''' present, so "no value" and 0 cannot be told apart.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TILENDERSIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        ''' <summary>
        ''' UWAREA, UWCODE and UWSTATE are three independent strings; no lookup ties one to the
        ''' others here, so setting UWCODE alone can leave the record holding an area and state from
        ''' an earlier assignment.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        ''' <summary>
        ''' Handlers run synchronously on the thread that calls the setter, before the setter
        ''' returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' On read, the serializer puts elements this class does not name here; on write, it sends
        ''' them back. Building a fresh instance from the named properties alone, or clearing this,
        ''' drops those elements.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the stored object itself. Reading it from one record and assigning it to
                ' another leaves both records holding the same instance, so both will write the
                ' same unknown elements.
                Return Me.extensionDataField
            End Get
            Set
                ' No PropertyChanged is raised here, so bound views are not told when the unknown
                ' elements are replaced or cleared.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element name is the property name. With no Order given, members
        ''' are written in alphabetical order, so renaming a property changes both the name and the
        ''' position on the wire. The serializer assigns members through these setters when reading,
        ''' but a freshly read object has no handlers yet, so nothing is notified then.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                ' Every getter in this class only returns its field. Reading a property therefore
                ' never raises an event or changes state, and bindings can repeat the read freely.
                Return Me.AGENTCODEField
            End Get
            Set
                ' This compares string instances, not text. A new "A1" replacing an equal "A1"
                ' from another source still assigns and raises. Nothing replacing Nothing raises
                ' nothing, and "" and Nothing count as different values.
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    Me.AGENTCODEField = value
                    ' The literal must match the property name exactly, or bound listeners will
                    ' not see the change. The event fires after the assignment, so handlers read
                    ' the new value.
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no arguments, each DataMember takes IsRequired False and EmitDefaultValue True. A
        ''' missing element on read is therefore accepted and leaves the field at its default, while
        ''' a Nothing value on write is still sent, as a nil element rather than being left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BATCHID() As String
            Get
                Return Me.BATCHIDField
            End Get
            Set
                ' Identical string literals in VB share one interned instance, so BATCHID = "B7"
                ' twice in a row raises only once. BATCHID = "B" & n with n = 7 builds a new
                ' instance at run time, so repeating it raises each time even though the text is
                ' unchanged.
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> true) Then
                    Me.BATCHIDField = value
                    ' Each call builds a fresh PropertyChangedEventArgs that carries only the
                    ' name. Handlers receive this record as the sender and must read the property
                    ' again to learn the new value; the old value is not passed.
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' In the alphabetical wire order BOOKNO comes before BOOKNO2 and BOOKNO3, which come
        ''' before CALCTECODE, because a name that is a prefix of a longer one sorts first. A member
        ''' named BOOKNO1 would fall between BOOKNO and BOOKNO2 and shift every later element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO() As String
            Get
                Return Me.BOOKNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNOField, value) <> true) Then
                    Me.BOOKNOField = value
                    Me.RaisePropertyChanged("BOOKNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO2() As String
            Get
                Return Me.BOOKNO2Field
            End Get
            Set
                ' BOOKNO2 and BOOKNO3, like the other numbered fields, are set independently.
                ' Nothing here keeps them in step with the first set.
                If (Object.ReferenceEquals(Me.BOOKNO2Field, value) <> true) Then
                    Me.BOOKNO2Field = value
                    Me.RaisePropertyChanged("BOOKNO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BOOKNO3() As String
            Get
                Return Me.BOOKNO3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BOOKNO3Field, value) <> true) Then
                    Me.BOOKNO3Field = value
                    Me.RaisePropertyChanged("BOOKNO3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable decimals go on the wire as an XML Schema decimal, or as a nil element when
        ''' HasValue is False, so the receiving side can tell no amount from zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CALCTECODE() As System.Nullable(Of Decimal)
            Get
                ' Returns a copy of the Nullable structure. Reading .Value on it throws
                ' InvalidOperationException when HasValue is False, so callers should test
                ' HasValue first or use GetValueOrDefault, which yields 0 in that case.
                Return Me.CALCTECODEField
            End Get
            Set
                ' Nullable equality compares values: Nothing to Nothing raises nothing, while
                ' Nothing to 0 raises. Decimal equality ignores scale, so setting 1500.50 over a
                ' stored 1500.5 raises nothing and keeps 1500.5. Formatting the stored value then
                ' shows the older scale.
                If (Me.CALCTECODEField.Equals(value) <> true) Then
                    ' Assigning the whole Nullable structure copies its HasValue flag as well, so
                    ' setting Nothing clears an earlier amount instead of leaving the old number
                    ' behind.
                    Me.CALCTECODEField = value
                    Me.RaisePropertyChanged("CALCTECODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COMPANYIDField, value) <> true) Then
                    Me.COMPANYIDField = value
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COVERAGE() As System.Nullable(Of Decimal)
            Get
                Return Me.COVERAGEField
            End Get
            Set
                ' Passing value to Equals(Object) boxes it; a Nullable with no value boxes to a
                ' null reference, and Equals reports True for that only when the stored field has
                ' no value either. A stored 5 against an incoming 5 also reports True, so neither
                ' case reaches the assignment.
                If (Me.COVERAGEField.Equals(value) <> true) Then
                    Me.COVERAGEField = value
                    ' No sign or range check is made. A negative or zero amount is stored and sent
                    ' unchanged.
                    Me.RaisePropertyChanged("COVERAGE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As String
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' Because dates are plain text, two spellings of the same day, one with leading
                ' zeros and one without, are different values here, and switching between them
                ' assigns and raises. Normalising the layout before setting is left to callers.
                If (Object.ReferenceEquals(Me.EFFDATEField, value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFTIME() As System.Nullable(Of Decimal)
            Get
                Return Me.EFFTIMEField
            End Get
            Set
                If (Me.EFFTIMEField.Equals(value) <> true) Then
                    Me.EFFTIMEField = value
                    Me.RaisePropertyChanged("EFFTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENCUMAMT2() As System.Nullable(Of Decimal)
            Get
                Return Me.ENCUMAMT2Field
            End Get
            Set
                If (Me.ENCUMAMT2Field.Equals(value) <> true) Then
                    Me.ENCUMAMT2Field = value
                    Me.RaisePropertyChanged("ENCUMAMT2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENCUMAMT3() As System.Nullable(Of Decimal)
            Get
                Return Me.ENCUMAMT3Field
            End Get
            Set
                If (Me.ENCUMAMT3Field.Equals(value) <> true) Then
                    Me.ENCUMAMT3Field = value
                    Me.RaisePropertyChanged("ENCUMAMT3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ESTATETYP() As String
            Get
                Return Me.ESTATETYPField
            End Get
            Set
                ' No trimming or case folding happens before storing, so a value with surrounding
                ' spaces is kept and sent with them, and a value that differs only in case
                ' replaces the old one.
                If (Object.ReferenceEquals(Me.ESTATETYPField, value) <> true) Then
                    Me.ESTATETYPField = value
                    Me.RaisePropertyChanged("ESTATETYP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EXTENDIS() As System.Nullable(Of Decimal)
            Get
                Return Me.EXTENDISField
            End Get
            Set
                If (Me.EXTENDISField.Equals(value) <> true) Then
                    Me.EXTENDISField = value
                    Me.RaisePropertyChanged("EXTENDIS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EXTENINC() As System.Nullable(Of Decimal)
            Get
                Return Me.EXTENINCField
            End Get
            Set
                If (Me.EXTENINCField.Equals(value) <> true) Then
                    Me.EXTENINCField = value
                    Me.RaisePropertyChanged("EXTENINC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                ' RaisePropertyChanged is called only inside this If in every setter, so an
                ' assignment rejected by the check leaves both the field and all listeners
                ' untouched.
                If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMECOVER() As System.Nullable(Of Decimal)
            Get
                Return Me.HOMECOVERField
            End Get
            Set
                ' A handler that writes a different value back into this property re-enters the
                ' setter and raises a nested event before the outer call returns. Writing the same
                ' amount back stops at this check, which keeps such a handler from looping.
                If (Me.HOMECOVERField.Equals(value) <> true) Then
                    Me.HOMECOVERField = value
                    Me.RaisePropertyChanged("HOMECOVER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOMEDISCNT() As System.Nullable(Of Decimal)
            Get
                Return Me.HOMEDISCNTField
            End Get
            Set
                ' This amount is not tied to HOMECOVER or any other amount; changing one leaves
                ' the others and their notifications alone.
                If (Me.HOMEDISCNTField.Equals(value) <> true) Then
                    Me.HOMEDISCNTField = value
                    Me.RaisePropertyChanged("HOMEDISCNT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFO() As String
            Get
                Return Me.INFOField
            End Get
            Set
                ' No length limit is applied here; text of any length is stored as given.
                If (Object.ReferenceEquals(Me.INFOField, value) <> true) Then
                    Me.INFOField = value
                    Me.RaisePropertyChanged("INFO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INSTRDATE, INSTRDATE2 and INSTRDATE3 are written before INSTRNAME, INSTRNAME2 and
        ''' INSTRNAME3 because "D" sorts before "N", so a date and its name are not adjacent on the
        ''' wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE() As String
            Get
                Return Me.INSTRDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATEField, value) <> true) Then
                    Me.INSTRDATEField = value
                    Me.RaisePropertyChanged("INSTRDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE2() As String
            Get
                Return Me.INSTRDATE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATE2Field, value) <> true) Then
                    Me.INSTRDATE2Field = value
                    Me.RaisePropertyChanged("INSTRDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRDATE3() As String
            Get
                Return Me.INSTRDATE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRDATE3Field, value) <> true) Then
                    Me.INSTRDATE3Field = value
                    Me.RaisePropertyChanged("INSTRDATE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME() As String
            Get
                Return Me.INSTRNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRNAMEField, value) <> true) Then
                    Me.INSTRNAMEField = value
                    Me.RaisePropertyChanged("INSTRNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME2() As String
            Get
                Return Me.INSTRNAME2Field
            End Get
            Set
                ' Changing INSTRNAME2 touches neither INSTRNAME nor INSTRNAME3 and raises only its
                ' own name; a view of all three names must listen for all three.
                If (Object.ReferenceEquals(Me.INSTRNAME2Field, value) <> true) Then
                    Me.INSTRNAME2Field = value
                    Me.RaisePropertyChanged("INSTRNAME2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INSTRNAME3() As String
            Get
                Return Me.INSTRNAME3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.INSTRNAME3Field, value) <> true) Then
                    Me.INSTRNAME3Field = value
                    Me.RaisePropertyChanged("INSTRNAME3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUEDATE() As String
            Get
                Return Me.ISSUEDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ISSUEDATEField, value) <> true) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUETIME() As System.Nullable(Of Decimal)
            Get
                Return Me.ISSUETIMEField
            End Get
            Set
                ' When the incoming time has a value and the stored one does not, Equals reports
                ' False and the setter assigns and raises, which is how a first time reaches
                ' listeners.
                If (Me.ISSUETIMEField.Equals(value) <> true) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LEASEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.LEASEAMTField
            End Get
            Set
                If (Me.LEASEAMTField.Equals(value) <> true) Then
                    Me.LEASEAMTField = value
                    Me.RaisePropertyChanged("LEASEAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MTGSECOND() As String
            Get
                Return Me.MTGSECONDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MTGSECONDField, value) <> true) Then
                    Me.MTGSECONDField = value
                    Me.RaisePropertyChanged("MTGSECOND")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The digit in this name sits in the middle, not at the end, and plays no part in its
        ''' place on the wire: OWN2COVER comes after MTGSECOND and before PAGENO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OWN2COVER() As System.Nullable(Of Decimal)
            Get
                Return Me.OWN2COVERField
            End Get
            Set
                If (Me.OWN2COVERField.Equals(value) <> true) Then
                    Me.OWN2COVERField = value
                    Me.RaisePropertyChanged("OWN2COVER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO() As String
            Get
                Return Me.PAGENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENOField, value) <> true) Then
                    Me.PAGENOField = value
                    Me.RaisePropertyChanged("PAGENO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO2() As String
            Get
                Return Me.PAGENO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENO2Field, value) <> true) Then
                    Me.PAGENO2Field = value
                    Me.RaisePropertyChanged("PAGENO2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PAGENO3() As String
            Get
                Return Me.PAGENO3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAGENO3Field, value) <> true) Then
                    Me.PAGENO3Field = value
                    Me.RaisePropertyChanged("PAGENO3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POLICYNO() As String
            Get
                Return Me.POLICYNOField
            End Get
            Set
                ' POLICYNO is text, so it can hold letters and leading zeros. Nothing here checks
                ' it against other records, so two records may carry the same number.
                If (Object.ReferenceEquals(Me.POLICYNOField, value) <> true) Then
                    Me.POLICYNOField = value
                    Me.RaisePropertyChanged("POLICYNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREMIUM() As System.Nullable(Of Decimal)
            Get
                Return Me.PREMIUMField
            End Get
            Set
                If (Me.PREMIUMField.Equals(value) <> true) Then
                    Me.PREMIUMField = value
                    ' Premium, risk premium and remittance are independent fields. No total or
                    ' ratio between them is computed or enforced here.
                    Me.RaisePropertyChanged("PREMIUM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREVUWAREA() As String
            Get
                Return Me.PREVUWAREAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PREVUWAREAField, value) <> true) Then
                    Me.PREVUWAREAField = value
                    Me.RaisePropertyChanged("PREVUWAREA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RECDATE, RECDATE2 and RECDATE3 are written one after another, and RECTIME, RECTIME2 and
        ''' RECTIME3 follow them, so each date is separated from its time on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE() As String
            Get
                Return Me.RECDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATEField, value) <> true) Then
                    Me.RECDATEField = value
                    Me.RaisePropertyChanged("RECDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE2() As String
            Get
                Return Me.RECDATE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATE2Field, value) <> true) Then
                    Me.RECDATE2Field = value
                    Me.RaisePropertyChanged("RECDATE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECDATE3() As String
            Get
                Return Me.RECDATE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.RECDATE3Field, value) <> true) Then
                    Me.RECDATE3Field = value
                    Me.RaisePropertyChanged("RECDATE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIMEField
            End Get
            Set
                If (Me.RECTIMEField.Equals(value) <> true) Then
                    Me.RECTIMEField = value
                    Me.RaisePropertyChanged("RECTIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME2() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIME2Field
            End Get
            Set
                If (Me.RECTIME2Field.Equals(value) <> true) Then
                    Me.RECTIME2Field = value
                    Me.RaisePropertyChanged("RECTIME2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RECTIME3() As System.Nullable(Of Decimal)
            Get
                Return Me.RECTIME3Field
            End Get
            Set
                If (Me.RECTIME3Field.Equals(value) <> true) Then
                    Me.RECTIME3Field = value
                    Me.RaisePropertyChanged("RECTIME3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' REISSUEAMT and REISSUEYRS, like SUBSTAMT and SUBSTYRS, are stored apart; setting an
        ''' amount neither requires nor changes the matching year count.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUEAMTField
            End Get
            Set
                If (Me.REISSUEAMTField.Equals(value) <> true) Then
                    Me.REISSUEAMTField = value
                    Me.RaisePropertyChanged("REISSUEAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REISSUEYRS() As System.Nullable(Of Decimal)
            Get
                Return Me.REISSUEYRSField
            End Get
            Set
                If (Me.REISSUEYRSField.Equals(value) <> true) Then
                    Me.REISSUEYRSField = value
                    Me.RaisePropertyChanged("REISSUEYRS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REMITTANCE() As System.Nullable(Of Decimal)
            Get
                Return Me.REMITTANCEField
            End Get
            Set
                ' A remittance larger than the premium, or below zero, is stored as given; the
                ' only test before assigning is whether the amount differs from the stored one.
                If (Me.REMITTANCEField.Equals(value) <> true) Then
                    Me.REMITTANCEField = value
                    Me.RaisePropertyChanged("REMITTANCE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RSKPREMIUM() As System.Nullable(Of Decimal)
            Get
                Return Me.RSKPREMIUMField
            End Get
            Set
                If (Me.RSKPREMIUMField.Equals(value) <> true) Then
                    Me.RSKPREMIUMField = value
                    Me.RaisePropertyChanged("RSKPREMIUM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SIGNED() As String
            Get
                Return Me.SIGNEDField
            End Get
            Set
                ' Empty or whitespace text is accepted like any other value, and no allowed set of
                ' values is checked, so whatever string is assigned is stored and later sent.
                If (Object.ReferenceEquals(Me.SIGNEDField, value) <> true) Then
                    Me.SIGNEDField = value
                    Me.RaisePropertyChanged("SIGNED")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                ' STATUS accepts any string, and no rule about which value may follow which is
                ' checked, so it can move from any value to any other or be cleared to Nothing in
                ' one assignment.
                If (Object.ReferenceEquals(Me.STATUSField, value) <> true) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SUBSTAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.SUBSTAMTField
            End Get
            Set
                If (Me.SUBSTAMTField.Equals(value) <> true) Then
                    Me.SUBSTAMTField = value
                    Me.RaisePropertyChanged("SUBSTAMT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SUBSTYRS() As System.Nullable(Of Decimal)
            Get
                Return Me.SUBSTYRSField
            End Get
            Set
                If (Me.SUBSTYRSField.Equals(value) <> true) Then
                    Me.SUBSTYRSField = value
                    Me.RaisePropertyChanged("SUBSTYRS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' On the wire this member sits between SUBSTYRS and UWAREA. Because the field is a Long
        ''' and EmitDefaultValue is True, a value of 0 is always written out as 0, never omitted and
        ''' never nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TILENDERSID() As Long
            Get
                Return Me.TILENDERSIDField
            End Get
            Set
                ' On a new instance, setting 0 raises nothing because the field already defaults
                ' to 0.
                If (Me.TILENDERSIDField.Equals(value) <> true) Then
                    ' The check above calls Long.Equals(Long), which compares the two numbers
                    ' directly with no boxing, unlike the Nullable setters that pass value as an
                    ' Object.
                    Me.TILENDERSIDField = value
                    Me.RaisePropertyChanged("TILENDERSID")
                End If
            End Set
        End Property
        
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
        ''' UWSTATE is the last member in the alphabetical wire order, coming after UWAREA and
        ''' UWCODE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTATE() As String
            Get
                Return Me.UWSTATEField
            End Get
            Set
                ' As in every String setter, a string equal in text but built separately still
                ' passes this check, so code that rewrites every text property from freshly built
                ' strings raises once per property even when no text changed.
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The name is not checked against the class's properties, so a misspelled name raises
        ''' without any error. By the INotifyPropertyChanged convention, Nothing or an empty name
        ''' tells listeners that all properties changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed. An
            ' exception thrown by a handler leaves the setter after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
