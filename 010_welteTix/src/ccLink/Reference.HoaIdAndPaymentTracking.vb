' Defines three serializable record shapes exchanged with a remote service: tblHOAID, its child
' tblHOAIDRequestContent, and tblPaymentTracking. Each class keeps private backing fields behind
' DataMember properties, so the data contract serializer reads and writes every value through the
' property getters and setters. Every data setter compares the incoming value with the stored one
' and, only when they differ, stores it and raises PropertyChanged with that property's name,
' which lets bound views refresh. Members the receiving side does not recognise are parked in
' ExtensionData so they survive a read-modify-write round trip. tblHOAID and
' tblHOAIDRequestContent point at each other: the parent through an array, the child through a
' single back reference.
Imports System.Runtime.Serialization

Namespace ccLink
    
    ''' <summary>
    ''' The Name and Namespace given in the DataContractAttribute, not the class name, decide the
    ''' XML element and namespace on the wire, so both must match what the service expects or
    ''' incoming data will not map to this type. SerializableAttribute also opts the private fields
    ''' into classic field-based serialization, where the OptionalField marks let older streams that
    ''' lack a field still load. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblHOAID", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblHOAID
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unrecognised members captured while the contract serializer reads a message. It is
        ''' NonSerialized, so field-based serialization drops it, and unknown data survives only a
        ''' contract-serializer round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields like this fall back to zero when an incoming message omits the member,
        ''' so a stored 0 cannot be told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nullable, unlike CCMasterIDField, so an omitted or nil ClientId stays Nothing instead of
        ''' collapsing to zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIdField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As Long
        
        ''' <summary>
        ''' Falls back to Date.MinValue when the member is absent from the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        ''' <summary>
        ''' String fields stay Nothing when the member is missing. This class applies no length or
        ''' format checks to any of them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceDocumentIDField As String
        
        ''' <summary>
        ''' Carried as text rather than Date, so no parsing or range check happens here and any
        ''' string, including an empty one, is stored as given.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerOrderIDField As String
        
        ''' <summary>
        ''' Price is text too, so arithmetic needs an explicit conversion by the caller, and an
        ''' empty or malformed value passes through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNoteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        ''' <summary>
        ''' Three states: True, False, or Nothing when the sender left it out.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hasBeenBilledField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Plain Integer, so a record built locally reads 0 until something assigns an id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyAddressField As String
        
        ''' <summary>
        ''' Child rows. Nothing and an empty array are different states and serialize differently: a
        ''' nil element versus an empty list element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblHOAIDRequestContentsField() As tblHOAIDRequestContent
        
        ''' <summary>
        ''' Raised only from RaisePropertyChanged, after a setter has stored a value that differs
        ''' from the old one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Required by IExtensibleDataObject: the serializer fills it on read and writes its
        ''' contents back on write. Unlike the data properties, its setter raises no change event.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wire member name defaults to the property name. Long.Equals compares by value, so
        ''' assigning 42 when 42 is already stored changes nothing and raises no event.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable.Equals treats Nothing and Nothing as equal but Nothing and 0 as different.
        ''' Going from Nothing to 0 raises PropertyChanged once, and a second 0 raises nothing. Note
        ''' the spelling ClientId here versus ClientID on tblPaymentTracking: member names are
        ''' case-sensitive, so the two classes use different element names.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientId() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIdField
            End Get
            Set
                If (Me.ClientIdField.Equals(value) <> True) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same value comparison as CCMasterID; 0 is both the default and a legal value.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloudStorageId() As Long
            Get
                Return Me.CloudStorageIdField
            End Get
            Set
                If (Me.CloudStorageIdField.Equals(value) <> True) Then
                    Me.CloudStorageIdField = value
                    Me.RaisePropertyChanged("CloudStorageId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date.Equals compares only ticks and ignores Kind. Assigning the same instant with a
        ''' different Kind, for example Utc instead of Local with equal ticks, counts as no change:
        ''' the old value and its Kind stay stored and no event fires.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDatetime() As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set
                If (Me.CreateDatetimeField.Equals(value) <> True) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String setters compare references, not content. Assigning a different String instance
        ''' with the same text, such as one built at run time, still stores it and raises
        ''' PropertyChanged. Assigning Nothing over Nothing raises nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As String
            Get
                Return Me.DocumentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> True) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because of the reference check, a listener may see DocumentType reported as changed even
        ''' when the text is identical.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentType() As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> True) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Documentname() As String
            Get
                Return Me.DocumentnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentnameField, value) <> True) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of DocumentID; nothing here links an invoice document to the main document.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property InvoiceDocumentID() As String
            Get
                Return Me.InvoiceDocumentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceDocumentIDField, value) <> True) Then
                    Me.InvoiceDocumentIDField = value
                    Me.RaisePropertyChanged("InvoiceDocumentID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No parsing happens on assignment, so an unreadable date is accepted and only fails
        ''' later, wherever a caller converts it.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NeedByDate() As String
            Get
                Return Me.NeedByDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NeedByDateField, value) <> True) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Free text; this class does not restrict it to any fixed set of status values.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderStatus() As String
            Get
                Return Me.OrderStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> True) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerField, value) <> True) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerInvoiceNumber() As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) <> True) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept apart from OrderID; the setter does not relate the two.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerOrderID() As String
            Get
                Return Me.PartnerOrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerOrderIDField, value) <> True) Then
                    Me.PartnerOrderIDField = value
                    Me.RaisePropertyChanged("PartnerOrderID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored exactly as assigned, with no trimming or numeric normalisation, so "10" and
        ''' "10.00" are different values.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) <> True) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserNote() As String
            Get
                Return Me.UserNoteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNoteField, value) <> True) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Userid() As String
            Get
                Return Me.UseridField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseridField, value) <> True) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Moving from Nothing to False counts as a change and raises an event, because a missing
        ''' value and False are not equal. False to False raises nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hasBeenBilled() As System.Nullable(Of Boolean)
            Get
                Return Me.hasBeenBilledField
            End Get
            Set
                If (Me.hasBeenBilledField.Equals(value) <> True) Then
                    Me.hasBeenBilledField = value
                    Me.RaisePropertyChanged("hasBeenBilled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing ties this value to HOAIDID on the child rows, so changing it does not update
        ''' children already in tblHOAIDRequestContents.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> True) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text; no structure is imposed on it.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyAddress() As String
            Get
                Return Me.propertyAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.propertyAddressField, value) <> True) Then
                    Me.propertyAddressField = value
                    Me.RaisePropertyChanged("propertyAddress")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Change detection compares array references, so replacing, adding or removing elements
        ''' inside the existing array raises no PropertyChanged; assign a new array to notify
        ''' listeners. The setter does not set each child's tblHOAID back reference, so keeping both
        ''' directions consistent is up to the caller.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblHOAIDRequestContents() As tblHOAIDRequestContent()
            Get
                Return Me.tblHOAIDRequestContentsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.tblHOAIDRequestContentsField, value) <> True) Then
                    Me.tblHOAIDRequestContentsField = value
                    Me.RaisePropertyChanged("tblHOAIDRequestContents")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected so subclasses can signal their own properties. In Visual Basic, RaiseEvent
        ''' does nothing when no handler is attached, so setters also work on fresh or
        ''' just-deserialized objects. The name passed must match the property name exactly, or a
        ''' binding refreshes the wrong member or none.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Child row of tblHOAID, carrying one text payload, its own ID, the parent's key in HOAIDID,
    ''' and an optional object link to the parent. It uses the same contract namespace as its
    ''' parent, so both resolve within one message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblHOAIDRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblHOAIDRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as on tblHOAID: unknown members kept for the contract serializer only.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer key of the parent row; defaults to 0 when missing. The class does not check it
        ''' against the linked tblHOAID object's id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOAIDIDField As Integer
        
        ''' <summary>
        ''' Free text of any length; the class imposes no limit.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HOAIDRequestContentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        ''' <summary>
        ''' Object link back to the parent. It may be Nothing even when HOAIDID is set, since the
        ''' two are filled independently.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblHOAIDField As tblHOAID
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value comparison: assigning the same key twice raises one event at most.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOAIDID() As Integer
            Get
                Return Me.HOAIDIDField
            End Get
            Set
                If (Me.HOAIDIDField.Equals(value) <> True) Then
                    Me.HOAIDIDField = value
                    Me.RaisePropertyChanged("HOAIDID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reference comparison, so re-assigning equal text held in a separate String instance
        ''' still raises PropertyChanged.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HOAIDRequestContent() As String
            Get
                Return Me.HOAIDRequestContentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOAIDRequestContentField, value) <> True) Then
                    Me.HOAIDRequestContentField = value
                    Me.RaisePropertyChanged("HOAIDRequestContent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Upper-case ID here versus lower-case id on tblHOAID. Since member names come from
        ''' property names and are case-sensitive, each class has its own element name.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' If the parent's array also holds this child, the object graph is cyclic. The contract
        ''' attribute does not set IsReference, so serializing such a graph needs a serializer set
        ''' to preserve object references, or one of the two links left Nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblHOAID() As tblHOAID
            Get
                Return Me.tblHOAIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.tblHOAIDField, value) <> True) Then
                    Me.tblHOAIDField = value
                    Me.RaisePropertyChanged("tblHOAID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as on tblHOAID; each class has its own copy because there is no shared
        ''' base.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Shares most member names with tblHOAID but is a separate class with no common base, so a
    ''' change to one shape does not reach the other. It has no InvoiceDocumentID, PartnerOrderID,
    ''' propertyAddress or child rows, and adds isQuote.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblPaymentTracking", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblPaymentTracking
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown members seen on read are kept here so they are written back unchanged on the
        ''' next contract write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Spelled ClientID here but ClientId on tblHOAID. Code that copies values between the two
        ''' classes has to map this member by hand.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As Long
        
        ''' <summary>
        ''' Date.MinValue when the sender omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDatetimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentnameField As String
        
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
        ''' Text, as on tblHOAID, so values copied between the two classes keep the same format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNoteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hasBeenBilledField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        ''' <summary>
        ''' Tri-state like hasBeenBilled: Nothing when the flag was not sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isQuoteField As System.Nullable(Of Boolean)
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Filled by the serializer on read; code that builds a record locally normally leaves it
        ''' Nothing.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value comparison; no event on an equal assignment.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Nothing-versus-0 rule described on tblHOAID applies here too: the first move from
        ''' Nothing to 0 raises the event.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set
                If (Me.ClientIDField.Equals(value) <> True) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloudStorageId() As Long
            Get
                Return Me.CloudStorageIdField
            End Get
            Set
                If (Me.CloudStorageIdField.Equals(value) <> True) Then
                    Me.CloudStorageIdField = value
                    Me.RaisePropertyChanged("CloudStorageId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Equal ticks with a different Kind is treated as no change, so the stored Kind stays as
        ''' before.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreateDatetime() As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set
                If (Me.CreateDatetimeField.Equals(value) <> True) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reference comparison: equal text in a new String instance still counts as a change.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentID() As String
            Get
                Return Me.DocumentIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> True) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentType() As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> True) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Documentname() As String
            Get
                Return Me.DocumentnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentnameField, value) <> True) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Any text, including an empty string, is stored as given.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NeedByDate() As String
            Get
                Return Me.NeedByDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NeedByDateField, value) <> True) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderID() As String
            Get
                Return Me.OrderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reference comparison, as for every String member here.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OrderStatus() As String
            Get
                Return Me.OrderStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> True) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Partner() As String
            Get
                Return Me.PartnerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerField, value) <> True) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartnerInvoiceNumber() As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) <> True) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No conversion on assignment; malformed text is stored and only surfaces where a caller
        ''' parses it.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) <> True) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserNote() As String
            Get
                Return Me.UserNoteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNoteField, value) <> True) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Userid() As String
            Get
                Return Me.UseridField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UseridField, value) <> True) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing to True or to False counts as a change, and so does True to False; repeating the
        ''' current value raises nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hasBeenBilled() As System.Nullable(Of Boolean)
            Get
                Return Me.hasBeenBilledField
            End Get
            Set
                If (Me.hasBeenBilledField.Equals(value) <> True) Then
                    Me.hasBeenBilledField = value
                    Me.RaisePropertyChanged("hasBeenBilled")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Plain Integer key; 0 until assigned or read from a message.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                If (Me.idField.Equals(value) <> True) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing to False raises the event once; a second False raises nothing.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isQuote() As System.Nullable(Of Boolean)
            Get
                Return Me.isQuoteField
            End Get
            Set
                If (Me.isQuoteField.Equals(value) <> True) Then
                    Me.isQuoteField = value
                    Me.RaisePropertyChanged("isQuote")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A no-op when nothing is subscribed; otherwise it notifies every handler with this object
        ''' as sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
