' Defines three serializable record classes that DataContractSerializer maps to and from XML
' elements, each exposing its values through properties that raise PropertyChanged only when the
' stored value actually changes. Every class keeps its data in private backing fields and routes
' each setter through its own RaisePropertyChanged. Elements the serializer cannot map are kept in
' ExtensionData so they can be written back out unchanged. The classes share no state and call
' none of each other's members: callers create or receive an instance, read or set properties, and
' subscribe to PropertyChanged to learn of edits. The contract Name and Namespace on each class
' decide which XML elements map to it.
Namespace ccLink
    
    ''' <summary>
    ''' Both SerializableAttribute and DataContractAttribute are applied. Runtime formatters can
    ''' therefore copy the private fields directly, while DataContractSerializer follows the data
    ''' contract and reads and writes only the DataMember properties. The contract Name and
    ''' Namespace, not the class name, decide the XML element and namespace the serializer expects;
    ''' changing either makes incoming messages stop matching this type. DebuggerStepThrough makes
    ''' the debugger step over these accessors.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblERecordingResponseOrder", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.ClosersCh"& _ 
        "oice")>  _
    Public Class tblERecordingResponseOrder
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements found in an incoming message that match no DataMember, so serializing
        ''' the object again re-emits them. NonSerialized keeps this object out of field-based
        ''' formatting, where it would otherwise be copied as a raw private field instead of going
        ''' through the data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter accept a stream that lacks this field instead
        ''' of failing. The field then keeps its default: False here, 0 for the numeric fields below
        ''' and Nothing for the strings.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        ''' <summary>
        ''' When the value is absent the field stays Date.MinValue, which cannot be told apart from
        ''' a message that really carried that date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResponseContentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Long
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids and designers. The serializer
        ''' assigns it while reading a message and consults it while writing one. The setter stores
        ''' the object as given and raises no PropertyChanged, unlike the data properties below.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember sits on the property, not the field, so the serializer reads through the
        ''' getter and writes through the setter, and it uses the property name as the element name.
        ''' During deserialization the object is created without running a constructor, and no
        ''' handler is attached yet, so these setters raise no events then.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value types are tested with Equals, so assigning True when the field already
                ' holds True leaves the field untouched and raises nothing. Only an actual change
                ' notifies listeners.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CCMasterID appears with the same Long type and the same change rule in all three classes
        ''' here. Each instance keeps its own copy, and nothing in these classes links or checks the
        ''' values across them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDateTime() As Date
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set
                ' DateTime.Equals compares only the tick count and ignores Kind. Replacing a Local
                ' value with a Utc value of the same ticks therefore counts as no change: the old
                ' value, with its old Kind, stays stored and no event fires.
                If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                ' Strings are compared by reference, not by content. Setting OrderID to a
                ' different String instance with the same characters, such as one built by
                ' concatenation, still counts as a change and raises PropertyChanged. Assigning
                ' the very same instance, or Nothing when the field is already Nothing, does not.
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> true) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResponseContent() As String
            Get
                Return Me.ResponseContentField
            End Get
            Set
                ' The reference test costs the same whatever the length of ResponseContent. In
                ' exchange, an equal copy of the existing text still replaces it and notifies
                ' listeners.
                If (Object.ReferenceEquals(Me.ResponseContentField, value) <> true) Then
                    Me.ResponseContentField = value
                    Me.RaisePropertyChanged("ResponseContent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No DataMember here sets Order, so DataContractSerializer writes members in ordinal
        ''' alphabetical order of their names. Lowercase id therefore comes after ResponseContent,
        ''' because lowercase letters sort after all uppercase ones. Renaming a property changes
        ''' both its element name and its position in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only after a setter has stored the new value, so a handler that reads the
        ''' property back sees the updated value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Takes a local copy of the event delegate before testing it. A handler removed on another
        ''' thread between the test and the call therefore cannot leave a Nothing delegate to be
        ''' invoked. With no subscribers the copy is Nothing and nothing happens. Each setter passes
        ''' its own property name as a literal, and binding code matches on that string, so renaming
        ''' a property means renaming the literal too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses a different contract namespace from tblERecordingResponseOrder. The two classes
    ''' therefore match elements in different XML namespaces, even where their members share names
    ''' such as CCMasterID.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSCORP", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class BSCORP
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSCorpIDField As Long
        
        ''' <summary>
        ''' BSInfoID is Nullable(Of Long) while BSCorpID is a plain Long. A message without BSInfoID
        ''' leaves it Nothing, so its absence stays visible, whereas a missing BSCorpID reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BSInfoIDField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPFILENOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPFLAGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPNAMEField As String
        
        ''' <summary>
        ''' CORPORDER is nullable as well, so Nothing means no value was supplied and 0 remains a
        ''' distinct value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPORDERField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSIGN3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSTATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSUBNM1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSUBNM2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPSUBNM3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CORPTITLE3Field As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSCorpID() As Long
            Get
                Return Me.BSCorpIDField
            End Get
            Set
                If (Me.BSCorpIDField.Equals(value) <> true) Then
                    Me.BSCorpIDField = value
                    Me.RaisePropertyChanged("BSCorpID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BSInfoID() As System.Nullable(Of Long)
            Get
                Return Me.BSInfoIDField
            End Get
            Set
                ' Nullable(Of Long).Equals treats two Nothing values as equal and treats Nothing
                ' against a value as different. Setting BSInfoID from Nothing to 5 raises an
                ' event, 5 to 5 does not, and 5 back to Nothing raises again.
                If (Me.BSInfoIDField.Equals(value) <> true) Then
                    Me.BSInfoIDField = value
                    Me.RaisePropertyChanged("BSInfoID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPFILENO() As String
            Get
                Return Me.CORPFILENOField
            End Get
            Set
                ' Like every String property in these classes, CORPFILENO compares by reference.
                ' Code that reassigns each string of a reloaded record will raise one event per
                ' property even when no text changed.
                If (Object.ReferenceEquals(Me.CORPFILENOField, value) <> true) Then
                    Me.CORPFILENOField = value
                    Me.RaisePropertyChanged("CORPFILENO")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPORDER() As System.Nullable(Of Integer)
            Get
                Return Me.CORPORDERField
            End Get
            Set
                If (Me.CORPORDERField.Equals(value) <> true) Then
                    Me.CORPORDERField = value
                    Me.RaisePropertyChanged("CORPORDER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CORPSIGN1 through CORPSIGN3, like the numbered CORPSUBNM and CORPTITLE properties, are
        ''' three independent slots. The class does not require them to be filled in order, and it
        ''' does not check that matching numbers are filled together.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSUBNM1() As String
            Get
                Return Me.CORPSUBNM1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSUBNM1Field, value) <> true) Then
                    Me.CORPSUBNM1Field = value
                    Me.RaisePropertyChanged("CORPSUBNM1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSUBNM2() As String
            Get
                Return Me.CORPSUBNM2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSUBNM2Field, value) <> true) Then
                    Me.CORPSUBNM2Field = value
                    Me.RaisePropertyChanged("CORPSUBNM2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CORPSUBNM3() As String
            Get
                Return Me.CORPSUBNM3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CORPSUBNM3Field, value) <> true) Then
                    Me.CORPSUBNM3Field = value
                    Me.RaisePropertyChanged("CORPSUBNM3")
                End If
            End Set
        End Property
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same logic as in tblERecordingResponseOrder, but a separate copy. The three classes
        ''' share no base type besides Object, so a change to how notifications are raised has to be
        ''' repeated in each class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Shares its contract namespace with BSCORP. Like the other classes it is matched by its
    ''' contract Name, so the class can be renamed without affecting the XML as long as that Name is
    ''' kept.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TIENDORSEMENT", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
    Public Class TIENDORSEMENT
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGENTCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BATCHIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Each date and its time are separate nullable members, so either can be present without
        ''' the other. Nothing here combines them into one value or checks that they agree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EFFTIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDHUDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDNAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ENDNUMBERField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUEDATEField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISSUETIMEField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ISUPDATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYCDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POLICYNOField As String
        
        ''' <summary>
        ''' Money amounts are Nullable(Of Decimal). This keeps exact decimal values and lets an
        ''' absent amount stay Nothing instead of reading as zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PREMIUMDLRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private REMITDLRField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATUSField As String
        
        ''' <summary>
        ''' TIENDORSEMENTSID is a plain Long, so an element missing from the message leaves it 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TIENDORSEMENTSIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWAREAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWSTATEField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The strings in TIENDORSEMENT have no length or format checks. Any value, including
        ''' Nothing or an empty string, is stored and raises a change event whenever it is a
        ''' different instance from the one held.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AGENTCODE() As String
            Get
                Return Me.AGENTCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AGENTCODEField, value) <> true) Then
                    Me.AGENTCODEField = value
                    Me.RaisePropertyChanged("AGENTCODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BATCHID() As String
            Get
                Return Me.BATCHIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BATCHIDField, value) <> true) Then
                    Me.BATCHIDField = value
                    Me.RaisePropertyChanged("BATCHID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFDATE() As System.Nullable(Of Date)
            Get
                Return Me.EFFDATEField
            End Get
            Set
                ' EFFDATE uses the nullable Date comparison, which also ignores Kind. As with
                ' CreatedDateTime, assigning a value with equal ticks but a different Kind keeps
                ' the old value and raises nothing.
                If (Me.EFFDATEField.Equals(value) <> true) Then
                    Me.EFFDATEField = value
                    Me.RaisePropertyChanged("EFFDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EFFTIME() As System.Nullable(Of Integer)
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
        Public Property ENDHUD() As String
            Get
                Return Me.ENDHUDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDHUDField, value) <> true) Then
                    Me.ENDHUDField = value
                    Me.RaisePropertyChanged("ENDHUD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENDNAME() As String
            Get
                Return Me.ENDNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDNAMEField, value) <> true) Then
                    Me.ENDNAMEField = value
                    Me.RaisePropertyChanged("ENDNAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ENDNUMBER() As String
            Get
                Return Me.ENDNUMBERField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ENDNUMBERField, value) <> true) Then
                    Me.ENDNUMBERField = value
                    Me.RaisePropertyChanged("ENDNUMBER")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUEDATE() As System.Nullable(Of Date)
            Get
                Return Me.ISSUEDATEField
            End Get
            Set
                If (Me.ISSUEDATEField.Equals(value) <> true) Then
                    Me.ISSUEDATEField = value
                    Me.RaisePropertyChanged("ISSUEDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISSUETIME() As System.Nullable(Of Integer)
            Get
                Return Me.ISSUETIMEField
            End Get
            Set
                If (Me.ISSUETIMEField.Equals(value) <> true) Then
                    Me.ISSUETIMEField = value
                    Me.RaisePropertyChanged("ISSUETIME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ISUPDATE() As String
            Get
                Return Me.ISUPDATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ISUPDATEField, value) <> true) Then
                    Me.ISUPDATEField = value
                    Me.RaisePropertyChanged("ISUPDATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POLICYCD() As String
            Get
                Return Me.POLICYCDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POLICYCDField, value) <> true) Then
                    Me.POLICYCDField = value
                    Me.RaisePropertyChanged("POLICYCD")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POLICYNO() As String
            Get
                Return Me.POLICYNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POLICYNOField, value) <> true) Then
                    Me.POLICYNOField = value
                    Me.RaisePropertyChanged("POLICYNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PREMIUMDLR() As System.Nullable(Of Decimal)
            Get
                Return Me.PREMIUMDLRField
            End Get
            Set
                ' Decimal equality compares the numeric value and ignores scale. Replacing 10.5
                ' with 10.50 therefore counts as no change: the stored value keeps its original
                ' scale and no event is raised.
                If (Me.PREMIUMDLRField.Equals(value) <> true) Then
                    Me.PREMIUMDLRField = value
                    Me.RaisePropertyChanged("PREMIUMDLR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property REMITDLR() As System.Nullable(Of Decimal)
            Get
                Return Me.REMITDLRField
            End Get
            Set
                If (Me.REMITDLRField.Equals(value) <> true) Then
                    Me.REMITDLRField = value
                    Me.RaisePropertyChanged("REMITDLR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATUS() As String
            Get
                Return Me.STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATUSField, value) <> true) Then
                    Me.STATUSField = value
                    Me.RaisePropertyChanged("STATUS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TIENDORSEMENTSID() As Long
            Get
                Return Me.TIENDORSEMENTSIDField
            End Get
            Set
                If (Me.TIENDORSEMENTSIDField.Equals(value) <> true) Then
                    Me.TIENDORSEMENTSIDField = value
                    Me.RaisePropertyChanged("TIENDORSEMENTSID")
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWSTATE() As String
            Get
                Return Me.UWSTATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWSTATEField, value) <> true) Then
                    Me.UWSTATEField = value
                    Me.RaisePropertyChanged("UWSTATE")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Behaves the same as the other two RaisePropertyChanged methods. Being Protected, it can
        ''' also be called from a derived class to notify about a property of its own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
