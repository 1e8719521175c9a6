' Two data-contract classes describe records read and written through
' System.Runtime.Serialization: an office-ID row and a stored-document row. Each keeps its values
' in private fields and exposes them through DataMember properties, which the data contract
' serializer turns into XML elements. Each setter stores a value and raises PropertyChanged only
' when it differs from the stored one. Both classes implement IExtensibleDataObject, so elements
' the contract does not define are kept on read and written back on the next write. The classes
' share a contract namespace but never call each other, and no call order is needed beyond setting
' properties before serializing.
Namespace ccLink

    ''' <summary>
    ''' The DataContract Name and Namespace, not the class name, fix the XML type this class maps
    ''' to. The class can therefore be renamed without changing the wire format, but changing either
    ''' attribute value stops it matching the other side. Serializable also admits binary
    ''' formatters, which read the private fields rather than the properties.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContract(Name:="tblJALROVIOOfficeID", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
    Public Class tblJALROVIOOfficeID
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the round-trip data out of binary streams. Only the data contract
        ''' serializer fills and writes it, through ExtensionData.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' field at its default. It has no effect on the data contract path, which goes through the
        ''' DataMember properties.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalField()>
        Private ClientIDField As Integer

        <System.Runtime.Serialization.OptionalField()>
        Private CreatedByField As String

        ''' <summary>
        ''' A non-nullable Date: if the element is absent on read, the value stays at Date.MinValue
        ''' rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private CreatedDateField As Date

        <System.Runtime.Serialization.OptionalField()>
        Private FirmIDField As String

        <System.Runtime.Serialization.OptionalField()>
        Private IDField As Integer

        ''' <summary>
        ''' Three states: Nothing, True and False are distinct, and a sender that omits the element
        ''' leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private IgnoreRefreshField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalField()>
        Private OfficeIDField As String

        <System.Runtime.Serialization.OptionalField()>
        Private UnderwriterCodeField As String

        ''' <summary>
        ''' Holds elements found on read that match no DataMember here, so extra data from a sender
        ''' with a larger contract is written back unchanged when this object is serialized again.
        ''' Replacing or clearing it drops that data.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' No Name or Order is given, so the element is named exactly after the property and
        ''' members are written in ordinal alphabetical order. Renaming a property therefore renames
        ''' its element on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(value As Long)
                ' Equals on a Long compares values, so assigning 5 over a stored 5 leaves the
                ' field alone and raises no event.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property ClientID() As Integer
            Get
                Return Me.ClientIDField
            End Get
            Set(value As Integer)
                If (Me.ClientIDField.Equals(value) <> True) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CreatedBy() As String
            Get
                Return Me.CreatedByField
            End Get
            Set(value As String)
                ' Strings are compared by reference, not by text. A separate String instance
                ' holding the same characters as the stored one is still stored and still raises
                ' PropertyChanged, while assigning the same instance, or Nothing over Nothing,
                ' does nothing.
                If (Object.ReferenceEquals(Me.CreatedByField, value) <> True) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CreatedDate() As Date
            Get
                Return Me.CreatedDateField
            End Get
            Set(value As Date)
                ' Date.Equals compares ticks only, so a value with the same ticks but a different
                ' Kind counts as equal, and the stored Kind is kept.
                If (Me.CreatedDateField.Equals(value) <> True) Then
                    Me.CreatedDateField = value
                    Me.RaisePropertyChanged("CreatedDate")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property FirmID() As String
            Get
                Return Me.FirmIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.FirmIDField, value) <> True) Then
                    Me.FirmIDField = value
                    Me.RaisePropertyChanged("FirmID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set(value As Integer)
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property IgnoreRefresh() As System.Nullable(Of Boolean)
            Get
                Return Me.IgnoreRefreshField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' Nullable Equals treats two Nothing values as equal and Nothing as different from
                ' False. So going from Nothing to False raises the event, while False to False
                ' does not.
                If (Me.IgnoreRefreshField.Equals(value) <> True) Then
                    Me.IgnoreRefreshField = value
                    Me.RaisePropertyChanged("IgnoreRefresh")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property OfficeID() As String
            Get
                Return Me.OfficeIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.OfficeIDField, value) <> True) Then
                    Me.OfficeIDField = value
                    Me.RaisePropertyChanged("OfficeID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property UnderwriterCode() As String
            Get
                Return Me.UnderwriterCodeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UnderwriterCodeField, value) <> True) Then
                    Me.UnderwriterCodeField = value
                    Me.RaisePropertyChanged("UnderwriterCode")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Listeners receive the property name as a plain string, so anything that matches on it,
        ''' such as a data binding, depends on the exact spelling passed by each setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so a derived class can announce its own changes. The name passed is not
        ''' checked against any real property, so a misspelling raises an event no binding will
        ''' match.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so the setters need no null
            ' check. It runs after the field is assigned, so a handler that reads the property
            ' already sees the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Stored-document record, in the same contract namespace as tblJALROVIOOfficeID. Here each
    ''' property is also written as an element named after itself.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContract(Name:="tblDocument", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
    Public Class tblDocument
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Serves the same round-trip role as in tblJALROVIOOfficeID: it is kept out of binary
        ''' streams and is filled only by the data contract serializer.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Active and ShowDocumentToExternalUser can both arrive as Nothing, so code reading them
        ''' has to decide what an absent flag means before treating it as a Boolean.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Nullable and spelled with a lowercase d, unlike CCMasterID in tblJALROVIOOfficeID. Element
        ''' names are case-sensitive, so these are different members on the wire, and code copying
        ''' one to the other has to handle Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private CCMasterIdField As System.Nullable(Of Long)

        <System.Runtime.Serialization.OptionalField()>
        Private Categ_IDField As System.Nullable(Of Long)

        <System.Runtime.Serialization.OptionalField()>
        Private ClosingBridgeFileIDField As System.Nullable(Of Long)

        <System.Runtime.Serialization.OptionalField()>
        Private CloudStorageLocationField As String

        <System.Runtime.Serialization.OptionalField()>
        Private CreatedByField As String

        ''' <summary>
        ''' CreatedDateTime is a plain Date while ModifiedDateTime is nullable. An absent created
        ''' time therefore reads as Date.MinValue, and an absent modified time reads as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private CreatedDateTimeField As Date

        <System.Runtime.Serialization.OptionalField()>
        Private DocTypeField As String

        <System.Runtime.Serialization.OptionalField()>
        Private DocumentExtnField As String

        ''' <summary>
        ''' DocumentID and StorageID are non-nullable Longs, so a missing element gives 0, which
        ''' cannot be told apart from a 0 that was actually sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private DocumentIDField As Long

        <System.Runtime.Serialization.OptionalField()>
        Private DocumentNameField As String

        <System.Runtime.Serialization.OptionalField()>
        Private DocumentNameAfterRenamingField As String

        <System.Runtime.Serialization.OptionalField()>
        Private DocumentTypeField As String

        <System.Runtime.Serialization.OptionalField()>
        Private FileContentTypeField As String

        <System.Runtime.Serialization.OptionalField()>
        Private FileNoField As String

        <System.Runtime.Serialization.OptionalField()>
        Private FileSizeField As System.Nullable(Of Long)

        ''' <summary>
        ''' Unlike CreatedDateTime, this can be cleared back to Nothing through its setter, and
        ''' doing so raises PropertyChanged if a value was stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private ModifiedDateTimeField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalField()>
        Private ShowDocumentToExternalUserField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalField()>
        Private StorageIDField As Long

        <System.Runtime.Serialization.OptionalField()>
        Private UploadedByUsernameField As String

        ''' <summary>
        ''' Because its name starts with a lowercase letter, it sorts after every uppercase name in
        ''' the ordinal ordering the serializer uses, so this element is written last.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private lkpDocumentTypeField As Integer

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.ActiveField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.ActiveField.Equals(value) <> True) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CCMasterId() As System.Nullable(Of Long)
            Get
                Return Me.CCMasterIdField
            End Get
            Set(value As System.Nullable(Of Long))
                ' For a Nullable(Of Long), Nothing and 0 are unequal. Setting 0 on a fresh
                ' instance, whose field starts as Nothing, stores the value and raises the event.
                If (Me.CCMasterIdField.Equals(value) <> True) Then
                    Me.CCMasterIdField = value
                    Me.RaisePropertyChanged("CCMasterId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property Categ_ID() As System.Nullable(Of Long)
            Get
                Return Me.Categ_IDField
            End Get
            Set(value As System.Nullable(Of Long))
                If (Me.Categ_IDField.Equals(value) <> True) Then
                    Me.Categ_IDField = value
                    Me.RaisePropertyChanged("Categ_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property ClosingBridgeFileID() As System.Nullable(Of Long)
            Get
                Return Me.ClosingBridgeFileIDField
            End Get
            Set(value As System.Nullable(Of Long))
                If (Me.ClosingBridgeFileIDField.Equals(value) <> True) Then
                    Me.ClosingBridgeFileIDField = value
                    Me.RaisePropertyChanged("ClosingBridgeFileID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CloudStorageLocation() As String
            Get
                Return Me.CloudStorageLocationField
            End Get
            Set(value As String)
                ' A string equal in text but held in a separate instance, for example one built by
                ' concatenation or read from another record, counts as a change here and raises
                ' the event.
                If (Object.ReferenceEquals(Me.CloudStorageLocationField, value) <> True) Then
                    Me.CloudStorageLocationField = value
                    Me.RaisePropertyChanged("CloudStorageLocation")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CreatedBy() As String
            Get
                Return Me.CreatedByField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.CreatedByField, value) <> True) Then
                    Me.CreatedByField = value
                    Me.RaisePropertyChanged("CreatedBy")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property CreatedDateTime() As Date
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set(value As Date)
                ' A Date set to the same tick count is skipped even if it was produced separately,
                ' unlike the string members, whose comparison is by reference.
                If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocType() As String
            Get
                Return Me.DocTypeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocTypeField, value) <> True) Then
                    Me.DocTypeField = value
                    Me.RaisePropertyChanged("DocType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentExtn() As String
            Get
                Return Me.DocumentExtnField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentExtnField, value) <> True) Then
                    Me.DocumentExtnField = value
                    Me.RaisePropertyChanged("DocumentExtn")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentID() As Long
            Get
                Return Me.DocumentIDField
            End Get
            Set(value As Long)
                If (Me.DocumentIDField.Equals(value) <> True) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentName() As String
            Get
                Return Me.DocumentNameField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentNameField, value) <> True) Then
                    Me.DocumentNameField = value
                    Me.RaisePropertyChanged("DocumentName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentNameAfterRenaming() As String
            Get
                Return Me.DocumentNameAfterRenamingField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentNameAfterRenamingField, value) <> True) Then
                    Me.DocumentNameAfterRenamingField = value
                    Me.RaisePropertyChanged("DocumentNameAfterRenaming")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentType() As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> True) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property FileContentType() As String
            Get
                Return Me.FileContentTypeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.FileContentTypeField, value) <> True) Then
                    Me.FileContentTypeField = value
                    Me.RaisePropertyChanged("FileContentType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property FileNo() As String
            Get
                Return Me.FileNoField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                    Me.FileNoField = value
                    Me.RaisePropertyChanged("FileNo")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property FileSize() As System.Nullable(Of Long)
            Get
                Return Me.FileSizeField
            End Get
            Set(value As System.Nullable(Of Long))
                ' Being nullable, FileSize keeps an unknown size as Nothing and a real size of 0
                ' as 0, so the two stay distinguishable after a round trip.
                If (Me.FileSizeField.Equals(value) <> True) Then
                    Me.FileSizeField = value
                    Me.RaisePropertyChanged("FileSize")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property ModifiedDateTime() As System.Nullable(Of Date)
            Get
                Return Me.ModifiedDateTimeField
            End Get
            Set(value As System.Nullable(Of Date))
                ' Nullable Date equality first compares whether a value is present, then the
                ' ticks. So setting a value where there was Nothing raises the event, but a
                ' same-tick value of another Kind does not.
                If (Me.ModifiedDateTimeField.Equals(value) <> True) Then
                    Me.ModifiedDateTimeField = value
                    Me.RaisePropertyChanged("ModifiedDateTime")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property ShowDocumentToExternalUser() As System.Nullable(Of Boolean)
            Get
                Return Me.ShowDocumentToExternalUserField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.ShowDocumentToExternalUserField.Equals(value) <> True) Then
                    Me.ShowDocumentToExternalUserField = value
                    Me.RaisePropertyChanged("ShowDocumentToExternalUser")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike CCMasterId and the other nullable keys, this cannot be cleared. Resetting it
        ''' means assigning 0, which raises the event only if a non-zero value was stored.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property StorageID() As Long
            Get
                Return Me.StorageIDField
            End Get
            Set(value As Long)
                If (Me.StorageIDField.Equals(value) <> True) Then
                    Me.StorageIDField = value
                    Me.RaisePropertyChanged("StorageID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property UploadedByUsername() As String
            Get
                Return Me.UploadedByUsernameField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UploadedByUsernameField, value) <> True) Then
                    Me.UploadedByUsernameField = value
                    Me.RaisePropertyChanged("UploadedByUsername")
                End If
            End Set
        End Property

        ''' <summary>
        ''' An Integer, unlike the string members DocType and DocumentType. The class keeps no rule
        ''' tying the three together, so callers that change one must update the others themselves.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property lkpDocumentType() As Integer
            Get
                Return Me.lkpDocumentTypeField
            End Get
            Set(value As Integer)
                If (Me.lkpDocumentTypeField.Equals(value) <> True) Then
                    Me.lkpDocumentTypeField = value
                    Me.RaisePropertyChanged("lkpDocumentType")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each instance has its own subscriber list. A handler attached to one tblDocument sees
        ''' only that object's setters, and copying values into another instance does not notify the
        ''' first object's listeners.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter above calls this only after its field has changed, so exactly one event is
        ''' raised per effective change. An assignment that the equality test treats as unchanged
        ''' raises none.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
