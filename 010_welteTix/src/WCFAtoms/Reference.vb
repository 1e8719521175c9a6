' Holds two serializable record classes, BSCORP and BSINFO, whose properties travel through
' data-contract serialization as flat strings, Longs and nullable numbers. Each data-member
' property wraps a private backing field. Its setter compares the new value with the stored one,
' assigns only on a difference and then raises PropertyChanged with the property's own name. Both
' classes implement IExtensibleDataObject, so members of incoming data that they do not declare
' are kept in ExtensionData and can be written back on the next serialization. The classes share
' no state and need no call order: a new instance starts with Nothing strings, zero Longs and
' empty nullables.
Namespace WCFAtoms
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSCORP", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BSCORP
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so formatters that work through SerializableAttribute skip it.
        ''' Data-contract serialization reaches the unknown members through the ExtensionData
        ''' property instead, which is the only member here that reads or writes this field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Browsable(false) keeps the property out of designer property grids. Unlike the data
        ''' members, its setter assigns without any comparison and raises no PropertyChanged, so
        ''' replacing the extension data is invisible to subscribers.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long values are compared by value through Equals. A new instance holds 0, so assigning 0
        ''' raises nothing. Assigning 42 stores it and raises PropertyChanged once, and assigning 42
        ''' again does nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSCORPID() As Long
            Get
                Return Me.BSCORPIDField
            End Get
            Set
                If (Me.BSCORPIDField.Equals(value) <> true) Then
                    Me.BSCORPIDField = value
                    ' The field is written before the event is raised, so a handler that reads
                    ' BSCORPID back sees the new value rather than the old one.
                    Me.RaisePropertyChanged("BSCORPID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String setters test identity with ReferenceEquals, not text equality. With "A" stored,
        ''' assigning a separately built string "A" counts as a change: the field is replaced and
        ''' PropertyChanged fires although the text is the same. Assigning the very same instance,
        ''' or Nothing when the field is already Nothing, fires nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COMPANYIDField, value) <> true) Then
                    Me.COMPANYIDField = value
                    ' The literal passed here must match the property name exactly; listeners that
                    ' filter by name, such as data bindings, ignore a misspelled one.
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember carries no Name, so the serialized element name is the property name itself.
        ''' Renaming CORPFILENO changes the wire contract and breaks exchange with peers that still
        ''' use the old name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPFILENO() As String
            Get
                Return Me.CORPFILENOField
            End Get
            Set
                ' Because the check is by identity, assigning an empty string over Nothing, or
                ' Nothing over an empty string, also counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.CORPFILENOField, value) <> true) Then
                    Me.CORPFILENOField = value
                    Me.RaisePropertyChanged("CORPFILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Without IsRequired, an incoming message that lacks CORPFLAG still deserializes; the
        ''' backing field is simply left at Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPFLAG() As String
            Get
                Return Me.CORPFLAGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPFLAGField, value) <> true) Then
                    Me.CORPFLAGField = value
                    Me.RaisePropertyChanged("CORPFLAG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue is left at its default, so a Nothing CORPNAME is still written out as
        ''' an explicit nil element rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPNAME() As String
            Get
                Return Me.CORPNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPNAMEField, value) <> true) Then
                    Me.CORPNAMEField = value
                    Me.RaisePropertyChanged("CORPNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable(Of Decimal) keeps "no value" distinct from zero. With the field empty,
        ''' assigning 0 is a change and raises PropertyChanged, while assigning Nothing again is
        ''' not.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPORDER() As System.Nullable(Of Decimal)
            Get
                Return Me.CORPORDERField
            End Get
            Set
                ' Equals compares decimal values, not their scale. With 1.0 stored, assigning 1.00
                ' is treated as equal, so the field keeps 1.0 and no event fires. Only a
                ' numerically different value, or a switch between empty and non-empty, gets
                ' through.
                If (Me.CORPORDERField.Equals(value) <> true) Then
                    Me.CORPORDERField = value
                    Me.RaisePropertyChanged("CORPORDER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The three CORPSIGN properties are independent fields. Setting one neither clears nor
        ''' copies into the others, and each raises its own change name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSIGN1() As String
            Get
                Return Me.CORPSIGN1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSIGN1Field, value) <> true) Then
                    Me.CORPSIGN1Field = value
                    Me.RaisePropertyChanged("CORPSIGN1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSIGN2() As String
            Get
                Return Me.CORPSIGN2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSIGN2Field, value) <> true) Then
                    Me.CORPSIGN2Field = value
                    Me.RaisePropertyChanged("CORPSIGN2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSIGN3() As String
            Get
                Return Me.CORPSIGN3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSIGN3Field, value) <> true) Then
                    Me.CORPSIGN3Field = value
                    Me.RaisePropertyChanged("CORPSIGN3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CORPSTATE accepts any string, including empty or Nothing; no format or length check
        ''' happens in the setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSTATE() As String
            Get
                Return Me.CORPSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSTATEField, value) <> true) Then
                    Me.CORPSTATEField = value
                    Me.RaisePropertyChanged("CORPSTATE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class links CORPTITLE1 to CORPSIGN1, or keeps the numbered title and
        ''' sign sets in step with each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPTITLE1() As String
            Get
                Return Me.CORPTITLE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPTITLE1Field, value) <> true) Then
                    Me.CORPTITLE1Field = value
                    Me.RaisePropertyChanged("CORPTITLE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPTITLE2() As String
            Get
                Return Me.CORPTITLE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPTITLE2Field, value) <> true) Then
                    Me.CORPTITLE2Field = value
                    Me.RaisePropertyChanged("CORPTITLE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPTITLE3() As String
            Get
                Return Me.CORPTITLE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPTITLE3Field, value) <> true) Then
                    Me.CORPTITLE3Field = value
                    Me.RaisePropertyChanged("CORPTITLE3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raising this event with no subscribers does nothing in Visual Basic, so the setters need
        ''' no null check. Handlers run synchronously on the thread that called the setter, before
        ''' the setter returns.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' OptionalField lets the SerializableAttribute formatters read older streams that lack
        ''' this field. The field is then left at its default instead of failing the whole
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCORPIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPFILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPFLAGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPNAMEField As String
        
        ''' <summary>
        ''' Starts as Nothing, which is how CORPORDER tells "not set" apart from an order of zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPORDERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE3Field As String
        
        ''' <summary>
        ''' Protected, so derived classes can raise notifications for properties they add. Each call
        ''' allocates a fresh PropertyChangedEventArgs carrying only the name, never the old or new
        ''' value, so handlers must read the property to learn it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run inside the setter after the field has changed. If one throws, the
            ' exception escapes the property assignment while the new value stays stored.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSINFO", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BSINFO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' BSINFO repeats BSCORP's pattern for a larger record. Its extension data is likewise
        ''' excluded from SerializableAttribute formatting and is reachable only through
        ''' ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Setting ExtensionData to Nothing drops any unknown members kept from the last
        ''' deserialization, so they are not written back on the next serialization.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' BSATTACH is a string like the rest; the class holds whatever text it is given and does
        ''' not load, check or interpret it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSATTACH() As String
            Get
                Return Me.BSATTACHField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSATTACHField, value) <> true) Then
                    Me.BSATTACHField = value
                    Me.RaisePropertyChanged("BSATTACH")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSCTYSTZIP is held as a single string; nothing here splits it or keeps it in step with
        ''' BSSTREET or BSSTREETF.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSCTYSTZIP() As String
            Get
                Return Me.BSCTYSTZIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSCTYSTZIPField, value) <> true) Then
                    Me.BSCTYSTZIPField = value
                    Me.RaisePropertyChanged("BSCTYSTZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The four email properties are separate fields with separate change names; BSEMAIL is not
        ''' derived from, or kept in step with, BSEMAIL1 to BSEMAIL3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL() As String
            Get
                Return Me.BSEMAILField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAILField, value) <> true) Then
                    Me.BSEMAILField = value
                    Me.RaisePropertyChanged("BSEMAIL")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL1() As String
            Get
                Return Me.BSEMAIL1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAIL1Field, value) <> true) Then
                    Me.BSEMAIL1Field = value
                    Me.RaisePropertyChanged("BSEMAIL1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL2() As String
            Get
                Return Me.BSEMAIL2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAIL2Field, value) <> true) Then
                    Me.BSEMAIL2Field = value
                    Me.RaisePropertyChanged("BSEMAIL2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSEMAIL3() As String
            Get
                Return Me.BSEMAIL3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSEMAIL3Field, value) <> true) Then
                    Me.BSEMAIL3Field = value
                    Me.RaisePropertyChanged("BSEMAIL3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order are written in ordinal alphabetical order by the data-contract
        ''' serializer, regardless of where they appear in the class. Moving a property in source
        ''' therefore leaves the wire layout unchanged, while renaming one can move it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFILENO() As String
            Get
                Return Me.BSFILENOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSFILENOField, value) <> true) Then
                    Me.BSFILENOField = value
                    Me.RaisePropertyChanged("BSFILENO")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSPREFIX, BSFIRST, BSMIDDLE, BSLASTNAME, BSSUFFIX and BSNAME are stored separately.
        ''' Setting the parts does not rebuild BSNAME, and setting BSNAME does not split it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFIRST() As String
            Get
                Return Me.BSFIRSTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSFIRSTField, value) <> true) Then
                    Me.BSFIRSTField = value
                    Me.RaisePropertyChanged("BSFIRST")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFLAG() As String
            Get
                Return Me.BSFLAGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSFLAGField, value) <> true) Then
                    Me.BSFLAGField = value
                    Me.RaisePropertyChanged("BSFLAG")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An empty BSFOREIGN differs from 0. A new instance holds Nothing, so assigning 0 raises
        ''' PropertyChanged, and assigning Nothing afterwards raises it again because empty and 0
        ''' are not equal.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSFOREIGN() As System.Nullable(Of Integer)
            Get
                Return Me.BSFOREIGNField
            End Get
            Set
                If (Me.BSFOREIGNField.Equals(value) <> true) Then
                    Me.BSFOREIGNField = value
                    Me.RaisePropertyChanged("BSFOREIGN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSGUID is kept as text rather than as a Guid, so no parsing happens. Differently
        ''' formatted spellings of one identifier count as different values, and by the identity
        ''' rule even the same spelling in a new string instance raises a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSGUID() As String
            Get
                Return Me.BSGUIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSGUIDField, value) <> true) Then
                    Me.BSGUIDField = value
                    Me.RaisePropertyChanged("BSGUID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSINFOID has no separate empty state, unlike BSORDER. A record that is never assigned
        ''' carries 0 on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSINFOID() As Long
            Get
                Return Me.BSINFOIDField
            End Get
            Set
                If (Me.BSINFOIDField.Equals(value) <> true) Then
                    Me.BSINFOIDField = value
                    Me.RaisePropertyChanged("BSINFOID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSJOINING() As String
            Get
                Return Me.BSJOININGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSJOININGField, value) <> true) Then
                    Me.BSJOININGField = value
                    Me.RaisePropertyChanged("BSJOINING")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSLASTNAME() As String
            Get
                Return Me.BSLASTNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSLASTNAMEField, value) <> true) Then
                    Me.BSLASTNAMEField = value
                    Me.RaisePropertyChanged("BSLASTNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSMIDDLE() As String
            Get
                Return Me.BSMIDDLEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSMIDDLEField, value) <> true) Then
                    Me.BSMIDDLEField = value
                    Me.RaisePropertyChanged("BSMIDDLE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSNAME() As String
            Get
                Return Me.BSNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSNAMEField, value) <> true) Then
                    Me.BSNAMEField = value
                    Me.RaisePropertyChanged("BSNAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A message carrying a nil BSORDER deserializes to Nothing here, not to 0, and stays
        ''' distinguishable from a real zero order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSORDER() As System.Nullable(Of Decimal)
            Get
                Return Me.BSORDERField
            End Get
            Set
                If (Me.BSORDERField.Equals(value) <> true) Then
                    Me.BSORDERField = value
                    Me.RaisePropertyChanged("BSORDER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each phone slot is a triple of number, EX and TY strings, and the triples are
        ''' independent. Setting BSPHONE1 leaves BSPHONE1EX and BSPHONE1TY untouched, so clearing a
        ''' slot means clearing all three.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE1() As String
            Get
                Return Me.BSPHONE1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1Field, value) <> true) Then
                    Me.BSPHONE1Field = value
                    Me.RaisePropertyChanged("BSPHONE1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE1EX() As String
            Get
                Return Me.BSPHONE1EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1EXField, value) <> true) Then
                    Me.BSPHONE1EXField = value
                    Me.RaisePropertyChanged("BSPHONE1EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE1TY() As String
            Get
                Return Me.BSPHONE1TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE1TYField, value) <> true) Then
                    Me.BSPHONE1TYField = value
                    Me.RaisePropertyChanged("BSPHONE1TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2() As String
            Get
                Return Me.BSPHONE2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2Field, value) <> true) Then
                    Me.BSPHONE2Field = value
                    Me.RaisePropertyChanged("BSPHONE2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2EX() As String
            Get
                Return Me.BSPHONE2EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2EXField, value) <> true) Then
                    Me.BSPHONE2EXField = value
                    Me.RaisePropertyChanged("BSPHONE2EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE2TY() As String
            Get
                Return Me.BSPHONE2TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE2TYField, value) <> true) Then
                    Me.BSPHONE2TYField = value
                    Me.RaisePropertyChanged("BSPHONE2TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3() As String
            Get
                Return Me.BSPHONE3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3Field, value) <> true) Then
                    Me.BSPHONE3Field = value
                    Me.RaisePropertyChanged("BSPHONE3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3EX() As String
            Get
                Return Me.BSPHONE3EXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3EXField, value) <> true) Then
                    Me.BSPHONE3EXField = value
                    Me.RaisePropertyChanged("BSPHONE3EX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPHONE3TY() As String
            Get
                Return Me.BSPHONE3TYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPHONE3TYField, value) <> true) Then
                    Me.BSPHONE3TYField = value
                    Me.RaisePropertyChanged("BSPHONE3TY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSPREFIX() As String
            Get
                Return Me.BSPREFIXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSPREFIXField, value) <> true) Then
                    Me.BSPREFIXField = value
                    Me.RaisePropertyChanged("BSPREFIX")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSIGNHUD() As String
            Get
                Return Me.BSSIGNHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSIGNHUDField, value) <> true) Then
                    Me.BSSIGNHUDField = value
                    Me.RaisePropertyChanged("BSSIGNHUD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSSOUNDEX is stored as supplied. Assigning BSLASTNAME does not recompute it, so the two
        ''' can drift apart unless the caller sets both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSOUNDEX() As String
            Get
                Return Me.BSSOUNDEXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSOUNDEXField, value) <> true) Then
                    Me.BSSOUNDEXField = value
                    Me.RaisePropertyChanged("BSSOUNDEX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSSSNTAXID is a plain string like the other members; it is serialized as written, with
        ''' no masking or formatting applied by this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSSNTAXID() As String
            Get
                Return Me.BSSSNTAXIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSSNTAXIDField, value) <> true) Then
                    Me.BSSSNTAXIDField = value
                    Me.RaisePropertyChanged("BSSSNTAXID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSSTREET and BSSTREETF are separate members; nothing in this class fills one from the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSTREET() As String
            Get
                Return Me.BSSTREETField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSTREETField, value) <> true) Then
                    Me.BSSTREETField = value
                    Me.RaisePropertyChanged("BSSTREET")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSTREETF() As String
            Get
                Return Me.BSSTREETFField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSTREETFField, value) <> true) Then
                    Me.BSSTREETFField = value
                    Me.RaisePropertyChanged("BSSTREETF")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSSUFFIX() As String
            Get
                Return Me.BSSUFFIXField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSSUFFIXField, value) <> true) Then
                    Me.BSSUFFIXField = value
                    Me.RaisePropertyChanged("BSSUFFIX")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSTYPE is free text. No set of allowed values is enforced here, so any string, including
        ''' an empty one, is accepted and raises a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSTYPE() As String
            Get
                Return Me.BSTYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSTYPEField, value) <> true) Then
                    Me.BSTYPEField = value
                    Me.RaisePropertyChanged("BSTYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSVETERAN() As String
            Get
                Return Me.BSVETERANField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BSVETERANField, value) <> true) Then
                    Me.BSVETERANField = value
                    Me.RaisePropertyChanged("BSVETERAN")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This COMPANYID belongs to BSINFO and is unrelated to BSCORP.COMPANYID. The two types
        ''' share no fields, so matching a BSINFO record to a BSCORP record by this value is up to
        ''' callers.
        ''' </summary>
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
        Public Property INFACCCODE() As String
            Get
                Return Me.INFACCCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INFACCCODEField, value) <> true) Then
                    Me.INFACCCODEField = value
                    Me.RaisePropertyChanged("INFACCCODE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INFNOTICE is nullable like BSFOREIGN, so an absent value and 0 are stored and reported
        ''' as distinct changes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFNOTICE() As System.Nullable(Of Integer)
            Get
                Return Me.INFNOTICEField
            End Get
            Set
                If (Me.INFNOTICEField.Equals(value) <> true) Then
                    Me.INFNOTICEField = value
                    Me.RaisePropertyChanged("INFNOTICE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFORMANT() As String
            Get
                Return Me.INFORMANTField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INFORMANTField, value) <> true) Then
                    Me.INFORMANTField = value
                    Me.RaisePropertyChanged("INFORMANT")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' INFPASSWRD is held and serialized as ordinary text, and the change event reports only
        ''' its name, never its value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property INFPASSWRD() As String
            Get
                Return Me.INFPASSWRDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INFPASSWRDField, value) <> true) Then
                    Me.INFPASSWRDField = value
                    Me.RaisePropertyChanged("INFPASSWRD")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BSINFO has its own event and subscriber list; handlers attached to a BSCORP instance
        ''' never hear about BSINFO changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The backing fields hold the only copy of each value, and the getters return them
        ''' directly without copying or trimming.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSATTACHField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCTYSTZIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAILField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSEMAIL3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFIRSTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFLAGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSFOREIGNField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSGUIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSINFOIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSJOININGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSLASTNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSMIDDLEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSORDERField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE1TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE2TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3EXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPHONE3TYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSPREFIXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSIGNHUDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSOUNDEXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSSNTAXIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTREETField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSTREETFField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSSUFFIXField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSTYPEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSVETERANField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COMPANYIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFACCCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFNOTICEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFORMANTField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private INFPASSWRDField As String
        
        ''' <summary>
        ''' Called only after a setter has decided the value changed, so a subscriber receives at
        ''' most one notification per assignment.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
