' Defines four data-contract records that are exchanged with a service through
' DataContractSerializer: an e-recording order that carries an array of request contents, a
' request content that can point back to an order, a policy-number record, and a user's personal
' settings. Every class follows one pattern: private backing fields that the serializer reads and
' writes, public DataMember properties whose setters store a value and raise PropertyChanged only
' when it differs from the stored one, and an ExtensionData slot that keeps unknown members
' through a round trip. Value and nullable types are compared with Equals, and strings, arrays and
' objects are compared by reference. Instances share no state, nothing is validated, and the
' setters may be called in any order.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace ccLink
    
    ''' <summary>
    ''' The serializer matches the DataContract Name and Namespace on the wire, not the VB class
    ''' name. Renaming the class is harmless, but editing either string stops messages from binding
    ''' to this type. DebuggerStepThrough makes the debugger step over these members, and
    ''' Serializable lets binary formatters write the private fields directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblErecordingOrder", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblErecordingOrder
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members the service sends that this contract does not declare, so they go back out
        ''' on the next send. It is NonSerialized, so binary serialization through
        ''' SerializableAttribute drops them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream lacks this field,
        ''' leaving it at its default. Each field below carries it for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' This field is nullable, so Nothing records an absent or nil client.
        ''' tblPolicyNumberReadyForUpdate declares its ClientID as a plain Integer, where an absent
        ''' value reads as 0 instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As System.Nullable(Of Long)
        
        ''' <summary>
        ''' This field is not nullable, so a message without this element leaves Date.MinValue here,
        ''' and that cannot be told apart from a real value of that date.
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
        Private InvoiceTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrderStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartnerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecordableSequenceIdentifierField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RejectionReasonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseridField As String
        
        ''' <summary>
        ''' The field has three states: True, False, and Nothing when the element is absent or nil.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private hasBeenBilledField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' This is a plain Integer, so 0 stands both for an absent element and for a real id of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private launchURIField As String
        
        ''' <summary>
        ''' Nothing and an empty array are separate states. The field is Nothing when the element is
        ''' missing or nil, and it is a zero-length array when an empty list arrives.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblERecordingRequestContentsField() As tblERecordingRequestContent
        
        ''' <summary>
        ''' DataContractSerializer creates instances without running this constructor, so a start-up
        ''' value placed here would be missing from objects received from the service. Members
        ''' absent from a message keep their type defaults: 0, False, Date.MinValue or Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The serializer fills this during deserialization with any elements it did not recognize,
        ''' and reads it back when serializing. Copying a record field by field into a new instance
        ''' leaves these members behind unless ExtensionData is copied too. Setting it to Nothing
        ''' drops them.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing the extension data raises no PropertyChanged, unlike the data members.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember with no Name uses the property name as the element name, so renaming the
        ''' property changes the contract. With no Order set, DataContractSerializer writes members
        ''' in ordinal name order. That puts capitalized names such as CCMasterID before lowercase
        ''' ones such as hasBeenBilled, id and launchURI.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares numeric value. Assigning 5 over 5 leaves everything
                ' untouched, while changing 5 to 6 stores 6 and raises one PropertyChanged for
                ' CCMasterID. Every value-type setter below repeats this pattern.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    ' The field is written before the event, so handlers that read the property
                    ' already see the new value.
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
                ' Nullable Equals treats two Nothing values as equal and Nothing as different from
                ' 0. Moving from 0 to Nothing, or back, stores the value and raises an event. The
                ' other nullable setters behave the same.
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
                    ' Nothing stays distinct from 0 here as well; an absent element leaves the
                    ' value Nothing.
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
                ' Date.Equals compares ticks only and ignores Kind. Assigning the same instant
                ' with a different Kind raises no event, and the stored Kind stays the old one.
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
                ' Strings are compared by reference, not by text. Assigning an equal string held
                ' in another instance still stores it and raises PropertyChanged, while assigning
                ' Nothing over Nothing raises nothing. Every String setter in these records works
                ' this way.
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
        
        ''' <summary>
        ''' The element name is Documentname with a lowercase n. Recasing the property to
        ''' DocumentName would change the element name, and incoming Documentname values would no
        ''' longer bind.
        ''' </summary>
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
        Public Property InvoiceType() As String
            Get
                Return Me.InvoiceTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceTypeField, value) <> true) Then
                    Me.InvoiceTypeField = value
                    Me.RaisePropertyChanged("InvoiceType")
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
        
        ''' <summary>
        ''' OrderStatus is free text. No set of allowed values is enforced here, and a status change
        ''' raises PropertyChanged like any other string member.
        ''' </summary>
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
        
        ''' <summary>
        ''' Price travels as text. Nothing here parses or checks it, so its format is whatever the
        ''' sender supplies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Price() As String
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecordableSequenceIdentifier() As String
            Get
                Return Me.RecordableSequenceIdentifierField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecordableSequenceIdentifierField, value) <> true) Then
                    Me.RecordableSequenceIdentifierField = value
                    Me.RaisePropertyChanged("RecordableSequenceIdentifier")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RejectionReason() As String
            Get
                Return Me.RejectionReasonField
            End Get
            Set
                ' Nothing and an empty string are different references. Assigning an empty string
                ' over Nothing therefore stores it and raises PropertyChanged, and so does the
                ' reverse.
                If (Object.ReferenceEquals(Me.RejectionReasonField, value) <> true) Then
                    Me.RejectionReasonField = value
                    Me.RaisePropertyChanged("RejectionReason")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Userid has a lowercase i as this record's element name. UserPersonalSetting spells its
        ''' String member UserId, so the two records do not share a wire name for it.
        ''' </summary>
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
                ' Nothing is a third state distinct from False, and moving between them raises an
                ' event.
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
                ' The Integer id of this record differs from the Long id of
                ' tblPolicyNumberReadyForUpdate. Values from one do not always fit the other.
                If (Me.idField.Equals(value) <> true) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property launchURI() As String
            Get
                Return Me.launchURIField
            End Get
            Set
                ' Stored as given with no check that the text forms a valid URI.
                If (Object.ReferenceEquals(Me.launchURIField, value) <> true) Then
                    Me.launchURIField = value
                    Me.RaisePropertyChanged("launchURI")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands back the stored array itself, not a copy. Code that writes into the
        ''' returned array changes this record directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblERecordingRequestContents() As tblERecordingRequestContent()
            Get
                Return Me.tblERecordingRequestContentsField
            End Get
            Set
                ' Only a different array instance counts as a change. Replacing or editing
                ' elements inside the current array raises no PropertyChanged for this property.
                If (Object.ReferenceEquals(Me.tblERecordingRequestContentsField, value) <> true) Then
                    Me.tblERecordingRequestContentsField = value
                    Me.RaisePropertyChanged("tblERecordingRequestContents")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whichever thread calls a setter, and Windows Forms
        ''' bindings expect that to be the UI thread. Binary serialization also writes the event's
        ''' backing field. While a handler is attached, its target is serialized too, and the call
        ''' throws if that target is not serializable.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name, because bindings find the changed property
        ''' by this string. RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created for each change. The field is already
            ' updated when the event fires, so an exception thrown by a handler reaches the
            ' setter's caller while the new value stays stored.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The wire name is tblERecordingRequestContent with a capital R, while the order contract
    ''' spells tblErecordingOrder with a lowercase r. Each name must match the incoming spelling
    ''' exactly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblERecordingRequestContent", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblERecordingRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field plays the same role as the order's extensionDataField: it keeps unknown
        ''' members for the return trip, and binary serialization drops them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This is a plain Integer, and no code ties it to the tblErecordingOrder property below,
        ''' so setting one never updates the other. An absent element leaves 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ERecordingIDField As Integer
        
        ''' <summary>
        ''' The content travels as one string and is stored without parsing, trimming or any size
        ''' check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ERecordingRequestContentField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        ''' <summary>
        ''' The field holds a whole order object, not a key. Serializing this item therefore also
        ''' serializes the referenced order and everything that order reaches.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private tblErecordingOrderField As tblErecordingOrder
        
        ''' <summary>
        ''' As with the order record, the serializer bypasses this constructor, so fields of
        ''' received objects start at their type defaults.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ERecordingID() As Integer
            Get
                Return Me.ERecordingIDField
            End Get
            Set
                ' For example, setting ERecordingID from 0 to 12 stores 12 and raises
                ' ERecordingID. Setting 12 again raises nothing.
                If (Me.ERecordingIDField.Equals(value) <> true) Then
                    Me.ERecordingIDField = value
                    Me.RaisePropertyChanged("ERecordingID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ERecordingRequestContent() As String
            Get
                Return Me.ERecordingRequestContentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ERecordingRequestContentField, value) <> true) Then
                    Me.ERecordingRequestContentField = value
                    Me.RaisePropertyChanged("ERecordingRequestContent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The wire name here is ID in capitals, unlike the lowercase id of the other records.
        ''' Element names are matched case-sensitively, so the two spellings are not
        ''' interchangeable.
        ''' </summary>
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
        
        ''' <summary>
        ''' In ordinal name order, the lowercase tblErecordingOrder element is written after
        ''' ERecordingID, ERecordingRequestContent and ID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property tblErecordingOrder() As tblErecordingOrder
            Get
                Return Me.tblErecordingOrderField
            End Get
            Set
                ' The contract does not set IsReference. If this points back to the order whose
                ' tblERecordingRequestContents holds this item, serializing either object meets a
                ' cycle, and the default DataContractSerializer throws instead of writing it.
                If (Object.ReferenceEquals(Me.tblErecordingOrderField, value) <> true) Then
                    ' Assigning the order here does not add this item to that order's
                    ' tblERecordingRequestContents array. The order's setter never sets this back
                    ' link either, so both ends must be set separately when a pairing is wanted.
                    Me.tblErecordingOrderField = value
                    Me.RaisePropertyChanged("tblErecordingOrder")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The wire name is tblPolicyNumberReadyForUpdate, in the same contract namespace as the other
    ''' three records.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblPolicyNumberReadyForUpdate", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class tblPolicyNumberReadyForUpdate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This is a plain Boolean, so an element missing from a message reads False, the same as
        ''' an explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' This is a plain Integer here, unlike the nullable ClientID on tblErecordingOrder, so
        ''' this record has no Nothing state for the client.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As Integer
        
        ''' <summary>
        ''' The name is CreateDateTime with a capital T, whereas tblErecordingOrder uses
        ''' CreateDatetime. The two element names differ, so code that moves values between the
        ''' records has to map this member by hand.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreateDateTimeField As Date
        
        ''' <summary>
        ''' This field is nullable, so Nothing marks an absent date and stays distinct from
        ''' Date.MinValue. Date.MinValue is what the non-nullable CreateDateTime reads when its
        ''' element is absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EffectiveDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IssuedDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyTypeField As String
        
        ''' <summary>
        ''' UpdateDateTime is nullable while CreateDateTime is not, so a record can lack an update
        ''' time but always reads some creation time.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateDateTimeField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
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
                ' Boolean.Equals decides the change. True over True raises nothing, and True to
                ' False stores False and raises Active.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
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
        Public Property CreateDateTime() As Date
            Get
                Return Me.CreateDateTimeField
            End Get
            Set
                If (Me.CreateDateTimeField.Equals(value) <> true) Then
                    Me.CreateDateTimeField = value
                    Me.RaisePropertyChanged("CreateDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EffectiveDate() As System.Nullable(Of Date)
            Get
                Return Me.EffectiveDateField
            End Get
            Set
                ' Nullable(Of Date).Equals treats Nothing as equal only to Nothing and compares
                ' two values as Date.Equals does. Assigning Date.MinValue over Nothing therefore
                ' stores it and raises EffectiveDate.
                If (Me.EffectiveDateField.Equals(value) <> true) Then
                    Me.EffectiveDateField = value
                    Me.RaisePropertyChanged("EffectiveDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IssuedDate() As System.Nullable(Of Date)
            Get
                Return Me.IssuedDateField
            End Get
            Set
                If (Me.IssuedDateField.Equals(value) <> true) Then
                    Me.IssuedDateField = value
                    Me.RaisePropertyChanged("IssuedDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyNumber() As String
            Get
                Return Me.PolicyNumberField
            End Get
            Set
                ' The value is stored exactly as given. Nothing enforces a format, trimming or
                ' uniqueness, so two records may carry the same PolicyNumber.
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
        Public Property UpdateDateTime() As System.Nullable(Of Date)
            Get
                Return Me.UpdateDateTimeField
            End Get
            Set
                If (Me.UpdateDateTimeField.Equals(value) <> true) Then
                    Me.UpdateDateTimeField = value
                    Me.RaisePropertyChanged("UpdateDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                ' For example, an id of 3000000000 fits this Long but exceeds Integer.MaxValue,
                ' 2147483647. Converting it with CInt for the Integer id of another record throws
                ' OverflowException.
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
    
    ''' <summary>
    ''' The wire name is UserPersonalSetting, with no tbl prefix, in the same contract namespace.
    ''' Here the contract name and the class name match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserPersonalSetting", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class UserPersonalSetting
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NumberOfOpenFilesField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Both notification flags are plain Booleans, so an absent element reads the same as an
        ''' explicit False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiveEmailNotificationField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiveTextNotificationField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private idField As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NumberOfOpenFiles() As System.Nullable(Of Integer)
            Get
                Return Me.NumberOfOpenFilesField
            End Get
            Set
                ' Any value is stored as given, including 0, negatives and Nothing, and Nothing
                ' counts as different from 0.
                If (Me.NumberOfOpenFilesField.Equals(value) <> true) Then
                    Me.NumberOfOpenFilesField = value
                    Me.RaisePropertyChanged("NumberOfOpenFiles")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiveEmailNotification() As Boolean
            Get
                Return Me.ReceiveEmailNotificationField
            End Get
            Set
                ' Each flag raises its own property name. Toggling both flags raises two events,
                ' in the order the setters are called.
                If (Me.ReceiveEmailNotificationField.Equals(value) <> true) Then
                    Me.ReceiveEmailNotificationField = value
                    Me.RaisePropertyChanged("ReceiveEmailNotification")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReceiveTextNotification() As Boolean
            Get
                Return Me.ReceiveTextNotificationField
            End Get
            Set
                If (Me.ReceiveTextNotificationField.Equals(value) <> true) Then
                    Me.ReceiveTextNotificationField = value
                    Me.RaisePropertyChanged("ReceiveTextNotification")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the Boolean flags, UserId stays Nothing when its element is absent. Calling a
        ''' String method on it then throws NullReferenceException unless Nothing is checked first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserId() As String
            Get
                Return Me.UserIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserIdField, value) <> true) Then
                    Me.UserIdField = value
                    Me.RaisePropertyChanged("UserId")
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
        
        ''' <summary>
        ''' Only the data-member setters of this class raise this event. Changes to ExtensionData
        ''' never fire it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The method is Protected and not Overridable, so a subclass can raise the event for its
        ''' own properties but cannot change how it is raised.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
