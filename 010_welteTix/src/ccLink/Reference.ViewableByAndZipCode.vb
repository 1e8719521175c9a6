' Six data-contract classes carry records between this program and a service read and written by
' the DataContractSerializer, each bound to a fixed wire name and XML namespace by its
' DataContract attribute. Every class follows one pattern: a private backing field per member, a
' public DataMember property that returns the field, and a setter that stores a changed value and
' then calls RaisePropertyChanged with that property's own name. Each class also keeps an
' ExtensionData bag so members the service sends but the class does not declare survive a
' read-then-write round trip. The classes share no state, and no call order is required.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tlkpInformantLiteDocumentViewer", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tlkpInformantLiteDocumentViewer
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The tlkpInformantLiteDocumentViewer contract has two members, Viewer and id. This field
        ''' collects incoming members that match no DataMember; the serializer fills it on read and
        ''' writes it back on write, so copying an instance without it loses them. NonSerialized
        ''' keeps it out of the Serializable formatter path. The class's DebuggerStepThrough
        ''' attribute makes stepping into any of its accessors pass over them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable formatter accept a stream that lacks this field,
        ''' leaving it Nothing instead of failing; the data-contract path relies on the DataMember
        ''' property instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ViewerField As String
        
        ''' <summary>
        ''' Starts at 0, and the DataMember sets no IsRequired, so after deserialization an id of 0
        ''' cannot be told apart from an id that was never sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' Browsable(false) hides the bag from property grids. Unlike the data members, its setter
        ''' stores whatever it is given, Nothing included, and raises no PropertyChanged.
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
        ''' With no Name given, the wire name is the property name with its exact case, so renaming
        ''' Viewer changes what the service must send. With no Order given, the serializer writes
        ''' members in ordinal name order, which puts Viewer before id because uppercase letters
        ''' sort first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Viewer() As String
            Get
                Return Me.ViewerField
            End Get
            Set
                ' Compares references, not text: assigning the same string instance, or Nothing
                ' over Nothing, is skipped, but a new string holding the same characters as the
                ' current value still gets stored and announced.
                If (Object.ReferenceEquals(Me.ViewerField, value) <> true) Then
                    Me.ViewerField = value
                    ' Raised after the field is updated, so a handler that reads Viewer sees the
                    ' new value; the literal has to match the property name exactly for bindings
                    ' to pick it up.
                    Me.RaisePropertyChanged("Viewer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Integer.Equals compares values: setting id to 5 while it holds 5 does nothing,
                ' while changing 5 to 6 stores 6 and raises "id".
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by each data-member setter only after an actual change; ExtensionData never
        ''' raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so other partial parts or subclasses can announce further members; the name
        ''' passed in is not checked against the real properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' VB's RaiseEvent does nothing when no handler is attached, so no null check is needed
            ' before raising.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblDocumentViewableBy", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblDocumentViewableBy
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The tblDocumentViewableBy contract links a DocumentID and a ViewableBy string to creator
        ''' and client details. Its CCMasterID, ClientID and CreateDateTime are nullable, so unlike
        ''' the two informant ViewableBy contracts, those members read Nothing rather than 0 when no
        ''' value is present.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The ? suffix makes this field Long? starting as Nothing. The member name CCMasterID
        ''' differs in case from CCMasterId in the informant contracts, and the serializer treats
        ''' those as different names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField? As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField? As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDateTimeField? As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String
        
        ''' <summary>
        ''' A plain Long, so a record missing this member deserializes with DocumentID 0 rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ViewableByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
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
        Public Property CCMasterID() As Long?
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' For Long?, Equals treats two empty values as equal and an empty value as unequal
                ' to a filled one: Nothing to Nothing is skipped, Nothing to 42 stores and raises
                ' "CCMasterID", 42 to 42 is skipped, and 42 back to Nothing raises again.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As Integer?
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Same nullable rule as CCMasterID: only a switch between empty and filled, or
                ' between two different numbers, reaches the assignment.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDateTime() As Date?
            Get
                Return Me.CreateDateTimeField
            End Get
            Set
                ' Date.Equals compares ticks only, so two times that differ only in Kind (local
                ' versus UTC) count as equal, and the second assignment is dropped without an
                ' event.
                If (Me.CreateDateTimeField.Equals(value) <> true) Then
                    Me.CreateDateTimeField = value
                    Me.RaisePropertyChanged("CreateDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedBy() As String
            Get
                Return Me.CreatedByField
            End Get
            Set
                ' CreatedBy is stored exactly as given; nothing here trims, checks length or
                ' validates the text.
                If (Object.ReferenceEquals(Me.CreatedByField, value) <> true) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As Long
            Get
                Return Me.DocumentIDField
            End Get
            Set
                ' Long.Equals compares by value, so reassigning the current DocumentID raises
                ' nothing.
                If (Me.DocumentIDField.Equals(value) <> true) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set
                ' FileNo is held as text, so values that look numeric keep their exact characters
                ' and compare by reference here, not by number.
                If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ViewableBy() As String
            Get
                Return Me.ViewableByField
            End Get
            Set
                ' Nothing in this class checks the content or format of ViewableBy.
                If (Object.ReferenceEquals(Me.ViewableByField, value) <> true) Then
                    Me.ViewableByField = value
                    Me.RaisePropertyChanged("ViewableBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    ' The lowercase "id" passed here must stay lowercase to match the property,
                    ' since PropertyChanged names are compared as given.
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event carries only the member name, not the old or new value; handlers read the
            ' property to get the current state.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblInformantFileViewableBy", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblInformantFileViewableBy
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The tblInformantFileViewableBy contract pairs a non-nullable CCMasterId with a
        ''' ViewableBy string. It has the same members as tblInformantLiteFileViewableBy, but its
        ''' contract name differs, so XML written for one is not read as the other.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Plain Long, so an absent member arrives as 0, not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ViewableByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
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
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                ' Long.Equals by value: 100 to 100 is skipped, while 100 to 101 stores 101 and
                ' raises "CCMasterId".
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ViewableBy() As String
            Get
                Return Me.ViewableByField
            End Get
            Set
                ' A reference check as in the other text members, so setting Nothing over an
                ' existing value raises the event and leaves the field Nothing.
                If (Object.ReferenceEquals(Me.ViewableByField, value) <> true) Then
                    Me.ViewableByField = value
                    Me.RaisePropertyChanged("ViewableBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    ' Each instance raises its own event, so a handler on one row hears nothing
                    ' from changes to another.
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblInformantLiteFileViewableBy", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblInformantLiteFileViewableBy
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The tblInformantLiteFileViewableBy contract repeats tblInformantFileViewableBy member
        ''' for member. The two classes share no code, so a change to one is not carried over to the
        ''' other.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIdField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ViewableByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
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
        Public Property CCMasterId() As Long
            Get
                Return Me.CCMasterIdField
            End Get
            Set
                ' Changes to CCMasterId are announced under the exact name "CCMasterId", matching
                ' this class's casing.
                If (Me.CCMasterIdField.Equals(value) <> true) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ViewableBy() As String
            Get
                Return Me.ViewableByField
            End Get
            Set
                ' Replacing ViewableBy with a different instance always raises, even when the text
                ' is identical.
                If (Object.ReferenceEquals(Me.ViewableByField, value) <> true) Then
                    Me.ViewableByField = value
                    Me.RaisePropertyChanged("ViewableBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ManageClientFileGroupName", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ManageClientFileGroupName
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The ManageClientFileGroupName contract describes a named client file group with audit
        ''' fields. ClientId and ID are plain Integers that read 0 when absent, while CreatedDate
        ''' and UpdatedDate are nullable.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientFileGroupNameField As String
        
        ''' <summary>
        ''' A plain Integer, unlike the nullable ClientID in tblDocumentViewableBy, so 0 stands in
        ''' whenever the member is missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByUserIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateField? As Date
        
        ''' <summary>
        ''' This uppercase ID differs from the lowercase id in the other contracts, and the wire
        ''' name follows the property name exactly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        ''' <summary>
        ''' SequenceNumber is a String, so it compares as text: under ordinal ordering "10" comes
        ''' before "9".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SequenceNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdatedByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdatedDateField? As Date
        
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
        Public Property ClientFileGroupName() As String
            Get
                Return Me.ClientFileGroupNameField
            End Get
            Set
                ' The group name is stored as given; uniqueness and empty values are not checked
                ' here.
                If (Object.ReferenceEquals(Me.ClientFileGroupNameField, value) <> true) Then
                    Me.ClientFileGroupNameField = value
                    Me.RaisePropertyChanged("ClientFileGroupName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As Integer
            Get
                Return Me.ClientIdField
            End Get
            Set
                If (Me.ClientIdField.Equals(value) <> true) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedByUserId() As String
            Get
                Return Me.CreatedByUserIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreatedByUserIdField, value) <> true) Then
                    Me.CreatedByUserIdField = value
                    Me.RaisePropertyChanged("CreatedByUserId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreatedDate() As Date?
            Get
                Return Me.CreatedDateField
            End Get
            Set
                ' Nullable Date comparison: Nothing to a date raises "CreatedDate", and two dates
                ' with the same ticks are treated as unchanged.
                If (Me.CreatedDateField.Equals(value) <> true) Then
                    Me.CreatedDateField = value
                    Me.RaisePropertyChanged("CreatedDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SequenceNumber() As String
            Get
                Return Me.SequenceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SequenceNumberField, value) <> true) Then
                    Me.SequenceNumberField = value
                    Me.RaisePropertyChanged("SequenceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdatedBy() As String
            Get
                Return Me.UpdatedByField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdatedByField, value) <> true) Then
                    Me.UpdatedByField = value
                    Me.RaisePropertyChanged("UpdatedBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UpdatedDate() As Date?
            Get
                Return Me.UpdatedDateField
            End Get
            Set
                ' UpdatedDate moving from Nothing to a date, or between two different dates,
                ' raises "UpdatedDate"; setting it back to Nothing raises too, since an empty
                ' value never equals a filled one.
                If (Me.UpdatedDateField.Equals(value) <> true) Then
                    Me.UpdatedDateField = value
                    Me.RaisePropertyChanged("UpdatedDate")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' All eight data members of this class route their notifications through this one method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ZIPCODE", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class ZIPCODE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The ZIPCODE contract keeps every place field as a String and only ZipCodesID as an
        ''' Integer. Strings keep leading zeros exactly as received, which a numeric type would
        ''' drop.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CITYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COUNTYField As String
        
        ''' <summary>
        ''' Held as text, so values compare and sort as strings rather than numbers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private COUNTYFIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATEABBRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STATEFIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private STCNTYFIPField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZIPField As String
        
        ''' <summary>
        ''' Defaults to 0 when the member is missing, the only non-text member in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipCodesIDField As Integer
        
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
        Public Property CITY() As String
            Get
                Return Me.CITYField
            End Get
            Set
                ' Each text setter in this class uses the same reference test, so a new string
                ' equal in content to the current value still raises its event.
                If (Object.ReferenceEquals(Me.CITYField, value) <> true) Then
                    Me.CITYField = value
                    Me.RaisePropertyChanged("CITY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COUNTY() As String
            Get
                Return Me.COUNTYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COUNTYField, value) <> true) Then
                    Me.COUNTYField = value
                    Me.RaisePropertyChanged("COUNTY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property COUNTYFIP() As String
            Get
                Return Me.COUNTYFIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COUNTYFIPField, value) <> true) Then
                    Me.COUNTYFIPField = value
                    Me.RaisePropertyChanged("COUNTYFIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATE() As String
            Get
                Return Me.STATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATEField, value) <> true) Then
                    Me.STATEField = value
                    Me.RaisePropertyChanged("STATE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATEABBR() As String
            Get
                Return Me.STATEABBRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATEABBRField, value) <> true) Then
                    Me.STATEABBRField = value
                    Me.RaisePropertyChanged("STATEABBR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STATEFIP() As String
            Get
                Return Me.STATEFIPField
            End Get
            Set
                If (Object.ReferenceEquals(Me.STATEFIPField, value) <> true) Then
                    Me.STATEFIPField = value
                    Me.RaisePropertyChanged("STATEFIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property STCNTYFIP() As String
            Get
                Return Me.STCNTYFIPField
            End Get
            Set
                ' The compound name STCNTYFIP sorts after STATEFIP in ordinal order because A
                ' comes before C, and the serializer writes members in that order.
                If (Object.ReferenceEquals(Me.STCNTYFIPField, value) <> true) Then
                    Me.STCNTYFIPField = value
                    Me.RaisePropertyChanged("STCNTYFIP")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZIP() As String
            Get
                Return Me.ZIPField
            End Get
            Set
                ' ZIP stays a String, so anything the service sends is kept as it arrives, with no
                ' format check.
                If (Object.ReferenceEquals(Me.ZIPField, value) <> true) Then
                    Me.ZIPField = value
                    Me.RaisePropertyChanged("ZIP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ZIP and ZipCodesID differ after the first letter only in case, and ordinal ordering puts
        ''' ZIP first because uppercase letters sort before lowercase.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ZipCodesID() As Integer
            Get
                Return Me.ZipCodesIDField
            End Get
            Set
                ' Integer.Equals by value: 0 to 0 is skipped, 0 to 12 raises "ZipCodesID".
                If (Me.ZipCodesIDField.Equals(value) <> true) Then
                    Me.ZipCodesIDField = value
                    Me.RaisePropertyChanged("ZipCodesID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' No handler runs unless one is attached, and a handler that throws passes its
            ' exception back to the setter that triggered it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
