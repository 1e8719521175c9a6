' Defines four record types that a data-contract serializer reads from and writes to service
' messages. They also support .NET formatter serialization through the Serializable attribute.
' Each type keeps one private backing field per value and exposes it through a property marked as
' a data member. A setter stores the value and raises PropertyChanged only when the new value
' differs from the stored one, so bound views refresh without redundant events. Each type also
' keeps an extension-data slot for message elements it has no property for, so those elements
' survive a read-then-write round trip. tblSurvey links to child tblSurveyRequestContent records
' through an array; the other three share one shape of Active, State, partner description, short
' name and id, and no setter validates its input.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblSurvey", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblSurvey
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements from incoming messages that match no data member of tblSurvey.
        ''' NonSerialized keeps formatter serialization from writing this slot, so it only travels
        ''' with data-contract serialization through IExtensibleDataObject.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization accept a stream that lacks this field,
        ''' leaving it at its default instead of failing. Every field below marked the same way
        ''' behaves alike.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        ''' <summary>
        ''' A Long defaults to 0 when a message omits it, so a stored 0 cannot be told apart from a
        ''' value that was never sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nullable, so an absent or null client stays Nothing rather than collapsing to 0.
        ''' CCMasterID and CloudStorageId do collapse to 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As Long
        
        ''' <summary>
        ''' Defaults to Date's minimum value when not supplied, because the field is never given any
        ''' other starting value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
        ''' <summary>
        ''' Held as text, not as a Date. Nothing in this type parses or checks its format, so any
        ''' string, including an empty one, round-trips unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NeedByDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerInvoiceNumberField As String
        
        ''' <summary>
        ''' Also held as text, so no numeric rounding or culture conversion happens in this type.
        ''' Callers that need a number must parse it themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNoteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        ''' <summary>
        ''' Nullable Boolean gives three states: True, False, and Nothing when the value is unknown
        ''' or was not sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hasBeenBilledField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isQuoteField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyAddressField As String
        
        ''' <summary>
        ''' Child content rows of this survey. Nothing when the message carries none, which the
        ''' serializer writes differently from an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblSurveyRequestContentsField() As tblSurveyRequestContent
        
        ''' <summary>
        ''' Browsable(False) hides this slot from property grids and designers. The setter stores
        ''' the reference with no change check and raises no PropertyChanged.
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
        ''' DataMember with no arguments uses the property name as the element name, marks it not
        ''' required, and writes default values. The serializer reads and writes through this
        ''' property, so the setter and its change check also run during deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                ' ReferenceEquals compares string identity, not contents. Storing a different
                ' String instance with the same text still assigns it and raises Address.
                ' Reassigning the same instance, or Nothing over Nothing, does neither.
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares by value: assigning 42 over a stored 42 skips both the
                ' store and the event, while 42 over 0 does both.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and Nothing against a value
                ' as different. Nothing to Nothing raises nothing, Nothing to 7 raises ClientID
                ' once, and 7 to 7 raises nothing.
                If (Me.ClientIDField.Equals(value) <> true) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloudStorageId() As Long
            Get
                Return Me.CloudStorageIdField
            End Get
            Set
                If (Me.CloudStorageIdField.Equals(value) <> true) Then
                    Me.CloudStorageIdField = value
                    Me.RaisePropertyChanged("CloudStorageId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDatetime() As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set
                ' Date equality compares ticks only and ignores Kind. Assigning the same instant
                ' labelled Utc over one labelled Local counts as no change, so the stored Kind
                ' stays as it was.
                If (Me.CreateDatetimeField.Equals(value) <> true) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As String
            Get
                Return Me.DocumentIDField
            End Get
            Set
                ' Same identity check as Address. The literal passed to RaisePropertyChanged must
                ' match the property name exactly, or bindings listening for DocumentID will not
                ' refresh.
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> true) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentType() As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> true) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Documentname() As String
            Get
                Return Me.DocumentnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentnameField, value) <> true) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NeedByDate() As String
            Get
                Return Me.NeedByDateField
            End Get
            Set
                ' Identity check only: two separately built strings holding the same date text
                ' count as a change and raise NeedByDate.
                If (Object.ReferenceEquals(Me.NeedByDateField, value) <> true) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> true) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderStatus() As String
            Get
                Return Me.OrderStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> true) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerField, value) <> true) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerInvoiceNumber() As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) <> true) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                ' Any text is stored as given. The check only skips a repeated assignment of the
                ' very same String instance.
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserNote() As String
            Get
                Return Me.UserNoteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNoteField, value) <> true) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Userid() As String
            Get
                Return Me.UseridField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseridField, value) <> true) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hasBeenBilled() As System.Nullable(Of Boolean)
            Get
                Return Me.hasBeenBilledField
            End Get
            Set
                ' Nothing to False counts as a change and raises hasBeenBilled, because an unset
                ' Nullable is not equal to one holding False.
                If (Me.hasBeenBilledField.Equals(value) <> true) Then
                    Me.hasBeenBilledField = value
                    Me.RaisePropertyChanged("hasBeenBilled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' The default id is 0 until a message or caller sets it. Setting 0 on a new object
                ' therefore raises nothing.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isQuote() As System.Nullable(Of Boolean)
            Get
                Return Me.isQuoteField
            End Get
            Set
                ' Same three-state rule as hasBeenBilled: True to Nothing raises isQuote, while
                ' Nothing to Nothing does not.
                If (Me.isQuoteField.Equals(value) <> true) Then
                    Me.isQuoteField = value
                    Me.RaisePropertyChanged("isQuote")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyAddress() As String
            Get
                Return Me.propertyAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.propertyAddressField, value) <> true) Then
                    Me.propertyAddressField = value
                    Me.RaisePropertyChanged("propertyAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblSurveyRequestContents() As tblSurveyRequestContent()
            Get
                Return Me.tblSurveyRequestContentsField
            End Get
            Set
                ' Only a different array reference counts as a change. Altering or replacing
                ' elements inside the stored array raises no event, so assign a new array to
                ' notify listeners.
                If (Object.ReferenceEquals(Me.tblSurveyRequestContentsField, value) <> true) Then
                    Me.tblSurveyRequestContentsField = value
                    Me.RaisePropertyChanged("tblSurveyRequestContents")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setters raise this event only after the backing field already holds the new value.
        ''' Handlers that read the property back therefore see the update.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class or another partial declaration can raise notifications
        ''' too. RaiseEvent does nothing when no handler is attached. Handlers run synchronously on
        ''' the setter's thread, and an exception from one propagates out of the setter after the
        ''' field has changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblERecordingPartnerByState", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblERecordingPartnerByState
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unmatched elements of an incoming partner-by-state message for write-back. Like
        ''' the survey type, it is skipped by formatter serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Boolean defaults to False, so a message that omits Active yields an inactive partner
        ''' rather than an error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ERecordingPartnerDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ERecordingPartnerShortNameField As String
        
        ''' <summary>
        ''' Stored exactly as received, with no trimming or case change in this type. Two rows whose
        ''' states differ only in case stay distinct here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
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
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Boolean equality, so only a flip between False and True stores the value and
                ' raises Active.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ERecordingPartnerDescription() As String
            Get
                Return Me.ERecordingPartnerDescriptionField
            End Get
            Set
                ' Identity check on the string reference. An equal description held in a new
                ' instance still raises ERecordingPartnerDescription.
                If (Object.ReferenceEquals(Me.ERecordingPartnerDescriptionField, value) <> true) Then
                    Me.ERecordingPartnerDescriptionField = value
                    Me.RaisePropertyChanged("ERecordingPartnerDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ERecordingPartnerShortName() As String
            Get
                Return Me.ERecordingPartnerShortNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ERecordingPartnerShortNameField, value) <> true) Then
                    Me.ERecordingPartnerShortNameField = value
                    Me.RaisePropertyChanged("ERecordingPartnerShortName")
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
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Integer value compare: re-assigning the current id is a no-op with no event.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each class declares its own event and raiser, so notifications from one record never
            ' reach handlers attached to another type's instances.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblTitleSearchPartnerByState", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblTitleSearchPartnerByState
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Fields here are declared in a different order from the e-recording type. With no Order
        ''' on any data member, the serializer emits members alphabetically, so declaration order
        ''' does not change the message layout.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' Plain string with no validation. An empty or Nothing state is accepted and stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchPartnerDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchPartnerShortNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' No change check or event, matching the other types' extension-data setters.
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Repeating the current Active value leaves both the field and listeners
                ' untouched.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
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
        Public Property TitleSearchPartnerDescription() As String
            Get
                Return Me.TitleSearchPartnerDescriptionField
            End Get
            Set
                ' The string identity rule applies here as for the other text properties.
                If (Object.ReferenceEquals(Me.TitleSearchPartnerDescriptionField, value) <> true) Then
                    Me.TitleSearchPartnerDescriptionField = value
                    Me.RaisePropertyChanged("TitleSearchPartnerDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleSearchPartnerShortName() As String
            Get
                Return Me.TitleSearchPartnerShortNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleSearchPartnerShortNameField, value) <> true) Then
                    Me.TitleSearchPartnerShortNameField = value
                    Me.RaisePropertyChanged("TitleSearchPartnerShortName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' The id starts at 0 on a fresh object, since no constructor sets it.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Raised synchronously after assignment. A handler that sets another property of this
            ' object re-enters a setter, which runs its own change check before raising again.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="TitleSearchPartnersByStateForAClient", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class TitleSearchPartnersByStateForAClient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This type's contract namespace differs from the other three, so incoming elements must
        ''' use that namespace to bind to its members. Its unmatched elements land in this slot.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchPartnerDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchPartnerShortNameField As String
        
        ''' <summary>
        ''' Flag with no counterpart in tblTitleSearchPartnerByState. It defaults to False when a
        ''' message leaves it out.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private desiredPartnerField As Boolean
        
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
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value compare on Boolean, so only a real flip raises Active.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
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
        Public Property TitleSearchPartnerDescription() As String
            Get
                Return Me.TitleSearchPartnerDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleSearchPartnerDescriptionField, value) <> true) Then
                    Me.TitleSearchPartnerDescriptionField = value
                    Me.RaisePropertyChanged("TitleSearchPartnerDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleSearchPartnerShortName() As String
            Get
                Return Me.TitleSearchPartnerShortNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleSearchPartnerShortNameField, value) <> true) Then
                    Me.TitleSearchPartnerShortNameField = value
                    Me.RaisePropertyChanged("TitleSearchPartnerShortName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property desiredPartner() As Boolean
            Get
                Return Me.desiredPartnerField
            End Get
            Set
                ' Only a change between True and False raises desiredPartner. Setting the value it
                ' already holds, including False on a new object, raises nothing.
                If (Me.desiredPartnerField.Equals(value) <> true) Then
                    Me.desiredPartnerField = value
                    Me.RaisePropertyChanged("desiredPartner")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                ' Integer compare, as in the other types: equal ids skip both the store and the
                ' event.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so one handler can serve several records and tell them
            ' apart by sender and property name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
