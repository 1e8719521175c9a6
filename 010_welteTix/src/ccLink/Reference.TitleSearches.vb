' Four WCF data-contract classes that carry title-search records, the partner each record belongs
' to, and two kinds of request-content rows between this client and a service. Each class keeps
' its data in private fields that are exposed through DataMember properties. Every setter first
' compares the new value with the stored one, then assigns it, then raises PropertyChanged, so
' bound views refresh only on a real change. The classes reference each other both ways: a search
' points to its partner, the partner lists its searches, and each content row points back to its
' search.
Namespace ccLink

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblTitleSearch", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
Partial Public Class tblTitleSearch
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds any elements that arrive from the service but match no data member here, so they are
    ''' written back out unchanged when the object is sent again. NonSerialized leaves it out of
    ''' field-based (Serializable) formatting, so it only round-trips through the data-contract
    ''' serializer.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets field-based deserialization accept a stream that lacks this field instead
    ''' of failing; the field then keeps its default value.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AttachedDocStorageIDField As System.Nullable(Of Long)
    
    ''' <summary>
    ''' Non-nullable, so an absent value reads as 0 rather than Nothing; callers cannot tell
    ''' "missing" from a real zero.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ClientIDField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CloudStorageIdField As System.Nullable(Of Long)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CompletedDateTimeField As System.Nullable(Of Date)
    
    ''' <summary>
    ''' A plain Date, unlike the nullable CompletedDateTime, so an unset value shows up as
    ''' Date.MinValue and is serialized as such.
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
    ''' Kept as text with no parsing or validation, so any format the service sends passes through
    ''' as is.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private NeedByDateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderNumberField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderStatusField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ParentOrderIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PartnerField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PartnerInvoiceNumberField As String
    
    ''' <summary>
    ''' Price is a String, not a number; doing arithmetic with it requires a parse that this class
    ''' does not perform.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PriceField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RequestTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TransactionIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private UserNoteField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private UseridField As String
    
    ''' <summary>
    ''' Tri-state: True, False, or Nothing when the service did not say whether the search was
    ''' billed.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private hasBeenBilledField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private idField As Integer
    
    ''' <summary>
    ''' This number and the tlkpPartner object are set independently; assigning one does not update
    ''' the other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private lkpPartnerIDField As Integer
    
    ''' <summary>
    ''' The arrays below are stored by reference, not copied, so the caller and this object share
    ''' the same array instance.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tblTalveRiaRequestContentsField() As tblTalveRiaRequestContent
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tblTitleSearchRequestContentsField() As tblTitleSearchRequestContent
    
    ''' <summary>
    ''' Together with tlkpPartner.tblTitleSearches, this forms a cycle in the object graph: search
    ''' to partner and back to its searches.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tlkpPartnerField As tlkpPartner
    
    ''' <summary>
    ''' Browsable(false) hides this member from property grids and designers. Its setter raises no
    ''' PropertyChanged, unlike every data member.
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
    ''' DataMember has no Name here, so the property name is the XML element name; renaming the
    ''' property changes the wire contract. Members are ordered by ordinal string comparison, so
    ''' uppercase names come first and hasBeenBilled, id, lkpPartnerID and the tbl/tlkp members
    ''' follow Userid.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AttachedDocStorageID() As System.Nullable(Of Long)
        Get
            Return Me.AttachedDocStorageIDField
        End Get
        Set
            ' Nullable Equals treats two Nothings as equal: if the field is Nothing and value is
            ' Nothing, no event fires; if the field holds 5 and value is Nothing, Equals is False,
            ' so the field is cleared and the event fires.
            If (Me.AttachedDocStorageIDField.Equals(value) <> true) Then
                Me.AttachedDocStorageIDField = value
                Me.RaisePropertyChanged("AttachedDocStorageID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            ' Value comparison: setting 10 when 10 is already stored does nothing, and setting 11
            ' stores it and notifies.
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
            If (Me.ClientIDField.Equals(value) <> true) Then
                Me.ClientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CloudStorageId() As System.Nullable(Of Long)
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
    Public Property CompletedDateTime() As System.Nullable(Of Date)
        Get
            Return Me.CompletedDateTimeField
        End Get
        Set
            If (Me.CompletedDateTimeField.Equals(value) <> true) Then
                Me.CompletedDateTimeField = value
                Me.RaisePropertyChanged("CompletedDateTime")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CreateDatetime() As Date
        Get
            Return Me.CreateDatetimeField
        End Get
        Set
            ' Date equality compares ticks, so a value that differs only by a fraction of a second
            ' still counts as a change.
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
            ' String setters compare references, not contents. Assigning "A" built separately from
            ' an equal stored "A" still raises the event; assigning the same instance, or Nothing
            ' over Nothing, does not.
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
            ' Because the value is text, the reference check applies here too; two equal date
            ' strings from different sources still notify.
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
    Public Property OrderNumber() As String
        Get
            Return Me.OrderNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderNumberField, value) <> true) Then
                Me.OrderNumberField = value
                Me.RaisePropertyChanged("OrderNumber")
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
    Public Property ParentOrderID() As String
        Get
            Return Me.ParentOrderIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ParentOrderIDField, value) <> true) Then
                Me.ParentOrderIDField = value
                Me.RaisePropertyChanged("ParentOrderID")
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
            ' Same reference rule: re-assigning an identical price string read afresh from input
            ' fires PropertyChanged again.
            If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                Me.PriceField = value
                Me.RaisePropertyChanged("Price")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RequestType() As String
        Get
            Return Me.RequestTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.RequestTypeField, value) <> true) Then
                Me.RequestTypeField = value
                Me.RaisePropertyChanged("RequestType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TransactionID() As String
        Get
            Return Me.TransactionIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TransactionIDField, value) <> true) Then
                Me.TransactionIDField = value
                Me.RaisePropertyChanged("TransactionID")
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
            ' Example: stored True, value False gives Equals False, so the field becomes False and
            ' notifies; stored Nothing, value Nothing gives no change.
            If (Me.hasBeenBilledField.Equals(value) <> true) Then
                Me.hasBeenBilledField = value
                Me.RaisePropertyChanged("hasBeenBilled")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' During data-contract deserialization this setter runs like any other, so the event is raised
    ''' then too, typically with no handlers attached yet.
    ''' </summary>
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property lkpPartnerID() As Integer
        Get
            Return Me.lkpPartnerIDField
        End Get
        Set
            If (Me.lkpPartnerIDField.Equals(value) <> true) Then
                Me.lkpPartnerIDField = value
                Me.RaisePropertyChanged("lkpPartnerID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tblTalveRiaRequestContents() As tblTalveRiaRequestContent()
        Get
            Return Me.tblTalveRiaRequestContentsField
        End Get
        Set
            ' Only replacing the whole array is detected. Changing an element inside the current
            ' array raises nothing, because the reference stays the same.
            If (Object.ReferenceEquals(Me.tblTalveRiaRequestContentsField, value) <> true) Then
                Me.tblTalveRiaRequestContentsField = value
                Me.RaisePropertyChanged("tblTalveRiaRequestContents")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tblTitleSearchRequestContents() As tblTitleSearchRequestContent()
        Get
            Return Me.tblTitleSearchRequestContentsField
        End Get
        Set
            ' Same array rule as above; a new array holding identical rows still counts as a
            ' change because its reference differs.
            If (Object.ReferenceEquals(Me.tblTitleSearchRequestContentsField, value) <> true) Then
                Me.tblTitleSearchRequestContentsField = value
                Me.RaisePropertyChanged("tblTitleSearchRequestContents")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tlkpPartner() As tlkpPartner
        Get
            Return Me.tlkpPartnerField
        End Get
        Set
            ' Replacing the partner object notifies only for tlkpPartner; lkpPartnerID keeps its
            ' old value and raises nothing.
            If (Object.ReferenceEquals(Me.tlkpPartnerField, value) <> true) Then
                Me.tlkpPartnerField = value
                Me.RaisePropertyChanged("tlkpPartner")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers run synchronously on the thread that calls the setter, before the setter returns.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The field is always assigned before this call, so handlers that read the property see the
    ''' new value. RaiseEvent with no subscribers does nothing, so no null check is needed.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tlkpPartner", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
Partial Public Class tlkpPartner
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same round-trip store for unknown elements as in tblTitleSearch; it is kept per object, so
    ''' each partner keeps its own extras.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PartnerNameField As String
    
    ''' <summary>
    ''' Two separate integers, lkpPartnerID and partnerID; nothing here sets one from the other or
    ''' checks that they agree.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private lkpPartnerIDField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private partnerIDField As Integer
    
    ''' <summary>
    ''' Back-reference to the partner's searches; each element may itself point to this partner,
    ''' which closes the cycle noted in tblTitleSearch.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tblTitleSearchesField() As tblTitleSearch
    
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
    Public Property PartnerName() As String
        Get
            Return Me.PartnerNameField
        End Get
        Set
            ' Reference comparison again: a PartnerName equal in text but a different instance
            ' still raises the event.
            If (Object.ReferenceEquals(Me.PartnerNameField, value) <> true) Then
                Me.PartnerNameField = value
                Me.RaisePropertyChanged("PartnerName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property lkpPartnerID() As Integer
        Get
            Return Me.lkpPartnerIDField
        End Get
        Set
            ' Integer comparison by value; setting the stored number again is ignored.
            If (Me.lkpPartnerIDField.Equals(value) <> true) Then
                Me.lkpPartnerIDField = value
                Me.RaisePropertyChanged("lkpPartnerID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property partnerID() As Integer
        Get
            Return Me.partnerIDField
        End Get
        Set
            If (Me.partnerIDField.Equals(value) <> true) Then
                Me.partnerIDField = value
                Me.RaisePropertyChanged("partnerID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tblTitleSearches() As tblTitleSearch()
        Get
            Return Me.tblTitleSearchesField
        End Get
        Set
            ' Detects only a new array reference; adding to or replacing elements inside the
            ' existing array goes unnoticed by listeners.
            If (Object.ReferenceEquals(Me.tblTitleSearchesField, value) <> true) Then
                Me.tblTitleSearchesField = value
                Me.RaisePropertyChanged("tblTitleSearches")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same pattern as in tblTitleSearch: the name passed must match the property's name exactly,
    ''' or bindings that watch that property will not refresh.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblTalveRiaRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
Partial Public Class tblTalveRiaRequestContent
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' A content row tied to one title search by both a number and an object reference; it also
    ''' keeps unknown elements here for round-tripping.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CreatedByField As String
    
    ''' <summary>
    ''' A plain Date here, whereas the CreatedDateTime in tblTitleSearchRequestContent is nullable;
    ''' code that handles both must treat an absent value differently.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CreatedDateTimeField As Date
    
    ''' <summary>
    ''' Defaults to 0 when not supplied, which cannot be told apart from an explicit 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IDField As Integer
    
    ''' <summary>
    ''' Free text stored and returned as given; no length or format rule is enforced here.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RequestContentField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RequestTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleSearchIDField As Integer
    
    ''' <summary>
    ''' Reference to the parent search; it does not add itself to that search's
    ''' tblTalveRiaRequestContents array.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tblTitleSearchField As tblTitleSearch
    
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
    Public Property CreatedBy() As String
        Get
            Return Me.CreatedByField
        End Get
        Set
            ' CreatedBy uses the reference check, so an equal but newly built string is treated as
            ' a change.
            If (Object.ReferenceEquals(Me.CreatedByField, value) <> true) Then
                Me.CreatedByField = value
                Me.RaisePropertyChanged("CreatedBy")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CreatedDateTime() As Date
        Get
            Return Me.CreatedDateTimeField
        End Get
        Set
            ' Compared by ticks, so resetting the same moment does nothing while any tick
            ' difference notifies.
            If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                Me.CreatedDateTimeField = value
                Me.RaisePropertyChanged("CreatedDateTime")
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
    Public Property RequestContent() As String
        Get
            Return Me.RequestContentField
        End Get
        Set
            If (Object.ReferenceEquals(Me.RequestContentField, value) <> true) Then
                Me.RequestContentField = value
                Me.RaisePropertyChanged("RequestContent")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RequestType() As String
        Get
            Return Me.RequestTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.RequestTypeField, value) <> true) Then
                ' RequestType shares its name with members in the other classes, but each object
                ' stores its own copy; changing one never changes another.
                Me.RequestTypeField = value
                Me.RaisePropertyChanged("RequestType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleSearchID() As Integer
        Get
            Return Me.TitleSearchIDField
        End Get
        Set
            ' Value comparison on the integer: 0 to 0 is no change, 0 to 7 stores and notifies.
            If (Me.TitleSearchIDField.Equals(value) <> true) Then
                Me.TitleSearchIDField = value
                Me.RaisePropertyChanged("TitleSearchID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tblTitleSearch() As tblTitleSearch
        Get
            Return Me.tblTitleSearchField
        End Get
        Set
            If (Object.ReferenceEquals(Me.tblTitleSearchField, value) <> true) Then
                ' Assigning a different search object notifies only for tblTitleSearch, not for
                ' TitleSearchID.
                Me.tblTitleSearchField = value
                Me.RaisePropertyChanged("tblTitleSearch")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="tblTitleSearchRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>  _
Partial Public Class tblTitleSearchRequestContent
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Second kind of content row for a search, with the same notify-on-change and round-trip
    ''' behaviour as tblTalveRiaRequestContent.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Tri-state acceptance: True, False, or Nothing when no answer has been recorded.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AcceptedByPartnerField As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Nullable, so a missing creation time stays Nothing instead of defaulting to Date.MinValue.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CreatedDateTimeField As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IDField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PartnerNotesField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private RequestTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleSearchIDField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleSearchRequestContentField As String
    
    ''' <summary>
    ''' As in tblTalveRiaRequestContent, TitleSearchID and tblTitleSearch are not kept in step
    ''' with each other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private tblTitleSearchField As tblTitleSearch
    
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
    Public Property AcceptedByPartner() As System.Nullable(Of Boolean)
        Get
            Return Me.AcceptedByPartnerField
        End Get
        Set
            ' Stored Nothing and value False compare unequal, so the first answer always notifies;
            ' stored False and value False do not.
            If (Me.AcceptedByPartnerField.Equals(value) <> true) Then
                Me.AcceptedByPartnerField = value
                Me.RaisePropertyChanged("AcceptedByPartner")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CreatedDateTime() As System.Nullable(Of Date)
        Get
            Return Me.CreatedDateTimeField
        End Get
        Set
            ' Going from a value to Nothing counts as a change and notifies; Nothing over Nothing
            ' does not.
            If (Me.CreatedDateTimeField.Equals(value) <> true) Then
                Me.CreatedDateTimeField = value
                Me.RaisePropertyChanged("CreatedDateTime")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ID() As Integer
        Get
            Return Me.IDField
        End Get
        Set
            ' Integer comparison by value; repeated assignment of the same ID is silent.
            If (Me.IDField.Equals(value) <> true) Then
                Me.IDField = value
                Me.RaisePropertyChanged("ID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PartnerNotes() As String
        Get
            Return Me.PartnerNotesField
        End Get
        Set
            ' Reference comparison: re-reading identical notes text into a new string instance
            ' still fires the event.
            If (Object.ReferenceEquals(Me.PartnerNotesField, value) <> true) Then
                Me.PartnerNotesField = value
                Me.RaisePropertyChanged("PartnerNotes")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RequestType() As String
        Get
            Return Me.RequestTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.RequestTypeField, value) <> true) Then
                Me.RequestTypeField = value
                Me.RaisePropertyChanged("RequestType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleSearchID() As Integer
        Get
            Return Me.TitleSearchIDField
        End Get
        Set
            ' Stored and compared as a number; it is not looked up against any search here.
            If (Me.TitleSearchIDField.Equals(value) <> true) Then
                Me.TitleSearchIDField = value
                Me.RaisePropertyChanged("TitleSearchID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TitleSearchRequestContent() As String
        Get
            Return Me.TitleSearchRequestContentField
        End Get
        Set
            ' Holds the request body text as given; the same reference rule applies.
            If (Object.ReferenceEquals(Me.TitleSearchRequestContentField, value) <> true) Then
                Me.TitleSearchRequestContentField = value
                Me.RaisePropertyChanged("TitleSearchRequestContent")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property tblTitleSearch() As tblTitleSearch
        Get
            Return Me.tblTitleSearchField
        End Get
        Set
            ' Object identity decides the change: a different tblTitleSearch instance with
            ' identical data still notifies.
            If (Object.ReferenceEquals(Me.tblTitleSearchField, value) <> true) Then
                Me.tblTitleSearchField = value
                Me.RaisePropertyChanged("tblTitleSearch")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Raised synchronously after the field is written; a handler that throws will make the setter
    ''' that called it throw, although the new value is already stored.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
