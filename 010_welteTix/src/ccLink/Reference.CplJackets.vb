' Defines four serializable record types that a remote service exchanges: a row listing a client's
' files, a jacket record, a content entry that may point at a jacket, and a set of collaboration
' credentials. Each type keeps its values in private backing fields and exposes them through
' data-member properties. A setter raises PropertyChanged only when it sees a different value, so
' bound views refresh without redundant notifications. The types share no state. Each instance
' carries its own ExtensionDataObject so that members the contract does not declare survive a
' read-then-write round trip.
Namespace ccLink

    ''' <summary>
    ''' The contract name and namespace here must match what the service emits, or the data contract
    ''' serializer will not map incoming elements onto this class. Serializable together with the
    ''' OptionalField markers also lets the binary formatter handle it. DebuggerStepThrough makes
    ''' the debugger step over these trivial accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uspGetAllClosersDocsFilesForClient_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class uspGetAllClosersDocsFilesForClient_Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This field is excluded from binary formatting. Under data contract serialization it
        ''' collects any elements the contract does not declare, so writing the object back out
        ''' re-emits them instead of silently dropping them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this member deserialize without error,
        ''' leaving the Long at its default of 0. The same default applies when a data contract
        ''' payload omits it, so 0 cannot be told apart from absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNoField As String

        ''' <summary>
        ''' Spelled in lower case. The data member name is taken from the property, so this member
        ''' is distinct on the wire from the ClientID member of the other types.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private clientidField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyaddressField As String

        ''' <summary>
        ''' Browsable(False) hides this bookkeeping property from designer property grids. Unlike
        ''' the data members, its setter assigns unconditionally and raises no change notification.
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
        ''' With no Name argument, the wire name is the property name exactly as written and is
        ''' case-sensitive. Renaming the property changes the contract and breaks matching with the
        ''' service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' For a value type, Equals compares values. Setting 42 when 42 is already stored
                ' changes nothing and raises nothing, while 42 to 43 takes the branch.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' CCMasterID back inside the callback already sees the new value.
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientName() As String
            Get
                Return Me.ClientNameField
            End Get
            Set
                ' Strings are compared by identity, not by text. Assigning the same instance, or
                ' Nothing over Nothing, is skipped. Assigning an equal text held in a different
                ' string instance still stores it and raises ClientName.
                If (Object.ReferenceEquals(Me.ClientNameField, value) <> true) Then
                    Me.ClientNameField = value
                    Me.RaisePropertyChanged("ClientName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set
                ' The same identity check applies: an empty string replacing Nothing counts as a
                ' change and raises FileNo.
                If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property clientid() As Integer
            Get
                Return Me.clientidField
            End Get
            Set
                ' Equals on Integer is a plain value comparison, so resetting clientid to its
                ' current number, including the default 0, raises no event.
                If (Me.clientidField.Equals(value) <> true) Then
                    Me.clientidField = value
                    Me.RaisePropertyChanged("clientid")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyaddress() As String
            Get
                Return Me.propertyaddressField
            End Get
            Set
                ' Identity comparison again. A freshly built address string with the same
                ' characters as the stored one still notifies subscribers.
                If (Object.ReferenceEquals(Me.propertyaddressField, value) <> true) Then
                    Me.propertyaddressField = value
                    Me.RaisePropertyChanged("propertyaddress")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Subscribers are usually UI bindings. The event carries only the property name, so a
        ''' handler must read the property itself to learn the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so a subclass can notify for its own properties through the same event. The
        ''' name is passed through unchecked, and a misspelled string would notify a property that
        ''' does not exist without any error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' VB's RaiseEvent does nothing when no handler is attached. Objects created by
            ' deserialization, which have no subscribers yet, therefore set their values without
            ' side effects.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Carries one jacket row. Several members are nullable here so that absent values stay
    ''' distinguishable from zero or False, while the non-nullable numeric and date members fall
    ''' back to their type defaults.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblCPLJacket", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblCPLJacket
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Defaults to 0 when the payload omits it, the same as the matching member on the
        ''' file-list row type.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLorJacketField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckNumberField As String

        ''' <summary>
        ''' Capitalised ClientID, unlike the lower-case clientid of the file-list row. Code mapping
        ''' one type to the other must translate the name explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String

        ''' <summary>
        ''' The member name spells DateTIme with a capital I, and the property and its notification
        ''' string repeat that spelling exactly. Correcting only one of them would break either the
        ''' wire mapping or bindings keyed on the name.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTImeField As Date

        ''' <summary>
        ''' A plain Long, so a missing document is represented by 0 rather than by Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyIdField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductSuffixField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnderWriterField As String

        ''' <summary>
        ''' Nullable Boolean gives three states: True, False and Nothing, where Nothing means no
        ''' choice was recorded.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseCPLAddressField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Unlike DocumentId, this is nullable, so an absent second document arrives as Nothing
        ''' instead of 0, and callers should test HasValue before reading Value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private secondDocIDField As System.Nullable(Of Long)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private statusField As String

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
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Value comparison on Long. Deserialization assigning 0 to a fresh instance finds
                ' the field already 0 and skips the notification.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLorJacket() As String
            Get
                Return Me.CPLorJacketField
            End Get
            Set
                ' Compared by reference. Two independently read copies of the same jacket type
                ' text still register as a change.
                If (Object.ReferenceEquals(Me.CPLorJacketField, value) <> true) Then
                    Me.CPLorJacketField = value
                    Me.RaisePropertyChanged("CPLorJacket")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CheckNumber() As String
            Get
                Return Me.CheckNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CheckNumberField, value) <> true) Then
                    Me.CheckNumberField = value
                    Me.RaisePropertyChanged("CheckNumber")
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
        Public Property CreatedDateTIme() As Date
            Get
                Return Me.CreatedDateTImeField
            End Get
            Set
                ' Date.Equals compares only the tick count, so replacing a local time with a UTC
                ' value of identical ticks is treated as unchanged, and neither the Kind nor
                ' PropertyChanged is updated.
                If (Me.CreatedDateTImeField.Equals(value) <> true) Then
                    Me.CreatedDateTImeField = value
                    Me.RaisePropertyChanged("CreatedDateTIme")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentId() As Long
            Get
                Return Me.DocumentIdField
            End Get
            Set
                ' A reassignment of the same document number is ignored. Moving from 0 to a real
                ' id raises DocumentId once.
                If (Me.DocumentIdField.Equals(value) <> true) Then
                    Me.DocumentIdField = value
                    Me.RaisePropertyChanged("DocumentId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Id() As Long
            Get
                Return Me.IdField
            End Get
            Set
                ' Id is a Long compared by value. Overwriting it with the same key during a
                ' refresh does not disturb bindings.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyId() As String
            Get
                Return Me.PolicyIdField
            End Get
            Set
                ' PolicyId is a string here, not a number, so the identity check applies and
                ' comparisons elsewhere must be textual.
                If (Object.ReferenceEquals(Me.PolicyIdField, value) <> true) Then
                    Me.PolicyIdField = value
                    Me.RaisePropertyChanged("PolicyId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyNumber() As String
            Get
                Return Me.PolicyNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PolicyNumberField, value) <> true) Then
                    Me.PolicyNumberField = value
                    Me.RaisePropertyChanged("PolicyNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyType() As String
            Get
                Return Me.PolicyTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PolicyTypeField, value) <> true) Then
                    Me.PolicyTypeField = value
                    Me.RaisePropertyChanged("PolicyType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductName() As String
            Get
                Return Me.ProductNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductNameField, value) <> true) Then
                    Me.ProductNameField = value
                    Me.RaisePropertyChanged("ProductName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductSuffix() As String
            Get
                Return Me.ProductSuffixField
            End Get
            Set
                ' Identity comparison on the suffix string. Nothing to an empty string raises, and
                ' an empty string to another empty-string instance may raise as well.
                If (Object.ReferenceEquals(Me.ProductSuffixField, value) <> true) Then
                    Me.ProductSuffixField = value
                    Me.RaisePropertyChanged("ProductSuffix")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UnderWriter() As String
            Get
                Return Me.UnderWriterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnderWriterField, value) <> true) Then
                    Me.UnderWriterField = value
                    Me.RaisePropertyChanged("UnderWriter")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseCPLAddress() As System.Nullable(Of Boolean)
            Get
                Return Me.UseCPLAddressField
            End Get
            Set
                ' Nullable Equals treats Nothing and Nothing as equal but Nothing and False as
                ' different. Clearing a recorded False back to Nothing therefore raises
                ' UseCPLAddress, as does the first assignment of False.
                If (Me.UseCPLAddressField.Equals(value) <> true) Then
                    Me.UseCPLAddressField = value
                    Me.RaisePropertyChanged("UseCPLAddress")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property secondDocID() As System.Nullable(Of Long)
            Get
                Return Me.secondDocIDField
            End Get
            Set
                ' The same nullable rule holds: Nothing to 7 raises, 7 to 7 does not, and 7 to
                ' Nothing raises again.
                If (Me.secondDocIDField.Equals(value) <> true) Then
                    Me.secondDocIDField = value
                    Me.RaisePropertyChanged("secondDocID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                ' Lower-case status is the exact member and notification name. Bindings written as
                ' Status would not match this string.
                If (Object.ReferenceEquals(Me.statusField, value) <> true) Then
                    Me.statusField = value
                    Me.RaisePropertyChanged("status")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each of the four types declares its own event and raiser. They share no base class, so a
        ''' change to the notification pattern must be repeated in each.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds one content entry. CPLJacketID is nullable so an entry can exist with no jacket
    ''' attached, while ContentID is a plain Long that defaults to 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblCPLJacketRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblCPLJacketRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLContentField As String

        ''' <summary>
        ''' When the payload omits the jacket link, this stays Nothing rather than becoming 0, so
        ''' code that joins content to a tblCPLJacket row must check HasValue first.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLJacketIDField As System.Nullable(Of Long)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String

        ''' <summary>
        ''' A non-nullable Date. If the payload omits it, the value is Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateCreatedField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String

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
        ''' CPLContent is an arbitrary string compared by reference, so replacing a large body with
        ''' an identical copy still raises the event and lets bound views re-render.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLContent() As String
            Get
                Return Me.CPLContentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CPLContentField, value) <> true) Then
                    Me.CPLContentField = value
                    Me.RaisePropertyChanged("CPLContent")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLJacketID() As System.Nullable(Of Long)
            Get
                Return Me.CPLJacketIDField
            End Get
            Set
                ' Nullable(Of Long) equality: linking an unlinked entry (Nothing to 15) or
                ' unlinking it (15 to Nothing) both raise CPLJacketID, while relinking to the same
                ' id does not.
                If (Me.CPLJacketIDField.Equals(value) <> true) Then
                    Me.CPLJacketIDField = value
                    Me.RaisePropertyChanged("CPLJacketID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContentID() As Long
            Get
                Return Me.ContentIDField
            End Get
            Set
                ' Assigning the current ContentID is a no-op for subscribers.
                If (Me.ContentIDField.Equals(value) <> true) Then
                    Me.ContentIDField = value
                    Me.RaisePropertyChanged("ContentID")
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
        Public Property DateCreated() As Date
            Get
                Return Me.DateCreatedField
            End Get
            Set
                ' Tick-only comparison as with the jacket's creation time: a Kind-only difference
                ' is not stored.
                If (Me.DateCreatedField.Equals(value) <> true) Then
                    Me.DateCreatedField = value
                    Me.RaisePropertyChanged("DateCreated")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The member and notification name is Type. A binding or lookup must use that exact text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Type() As String
            Get
                Return Me.TypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TypeField, value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same unchecked name pass-through as the other types. The string literals in the setters
        ''' above are the only link between a property and its notification.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds one collaboration credential set. ClientID and ModifiedDate are nullable, while
    ''' CollabCredentialsID, CollaborationAgentID and CreatedDate fall back to 0 or Date.MinValue
    ''' when absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblCollaborationUserCredential", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblCollaborationUserCredential
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private APIKeyField As String

        ''' <summary>
        ''' Nullable(Of Integer), whereas tblCPLJacket declares ClientID as a plain Integer.
        ''' Assigning this member to that one needs an explicit HasValue check, or Nothing must be
        ''' mapped to a value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollabCredentialsIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollabPasswordField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollabUserNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CollaborationAgentIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedByField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModifiedByField As String

        ''' <summary>
        ''' Nothing means no modification date was supplied, which keeps it distinct from
        ''' CreatedDate. CreatedDate cannot be Nothing and defaults to Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModifiedDateField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As String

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
        Public Property APIKey() As String
            Get
                Return Me.APIKeyField
            End Get
            Set
                ' String comparison by identity, like every string setter in these types.
                ' Re-reading the same key text from the service into a new instance raises APIKey.
                If (Object.ReferenceEquals(Me.APIKeyField, value) <> true) Then
                    Me.APIKeyField = value
                    Me.RaisePropertyChanged("APIKey")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Nullable equality: Nothing and Nothing match, while Nothing and 0 differ, so
                ' assigning 0 to an unset client raises ClientID.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollabCredentialsID() As Integer
            Get
                Return Me.CollabCredentialsIDField
            End Get
            Set
                ' A plain Integer key compared by value. It stays 0 on a fresh instance until
                ' assigned.
                If (Me.CollabCredentialsIDField.Equals(value) <> true) Then
                    Me.CollabCredentialsIDField = value
                    Me.RaisePropertyChanged("CollabCredentialsID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollabPassword() As String
            Get
                Return Me.CollabPasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CollabPasswordField, value) <> true) Then
                    Me.CollabPasswordField = value
                    Me.RaisePropertyChanged("CollabPassword")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollabUserName() As String
            Get
                Return Me.CollabUserNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CollabUserNameField, value) <> true) Then
                    Me.CollabUserNameField = value
                    Me.RaisePropertyChanged("CollabUserName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CollaborationAgentID() As Integer
            Get
                Return Me.CollaborationAgentIDField
            End Get
            Set
                ' Value comparison on the agent number. Only an actual change of agent raises the
                ' event.
                If (Me.CollaborationAgentIDField.Equals(value) <> true) Then
                    Me.CollaborationAgentIDField = value
                    Me.RaisePropertyChanged("CollaborationAgentID")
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
        Public Property CreatedDate() As Date
            Get
                Return Me.CreatedDateField
            End Get
            Set
                ' Tick-only Date comparison. A time zone Kind change with identical ticks is
                ' neither stored nor notified.
                If (Me.CreatedDateField.Equals(value) <> true) Then
                    Me.CreatedDateField = value
                    Me.RaisePropertyChanged("CreatedDate")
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModifiedDate() As System.Nullable(Of Date)
            Get
                Return Me.ModifiedDateField
            End Get
            Set
                ' Nullable(Of Date) equality compares HasValue first and then ticks. Stamping a
                ' first modification time raises ModifiedDate, and so does clearing it back to
                ' Nothing.
                If (Me.ModifiedDateField.Equals(value) <> true) Then
                    Me.ModifiedDateField = value
                    Me.RaisePropertyChanged("ModifiedDate")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As String
            Get
                Return Me.UserIDField
            End Get
            Set
                ' UserID is a string, not a number, so the reference-identity rule for strings
                ' applies here as well.
                If (Object.ReferenceEquals(Me.UserIDField, value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' As in the other types, handlers receive only the property name and must read the new
        ''' value from the instance.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected raiser, shared by every setter above. A subclass adding members can reuse it
        ''' to keep notifications on the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
