' Declares two serializable data contracts that carry records between this program and a remote
' service: a title-curative order row and a file summary row. Each class keeps its values in
' private backing fields. It exposes them through DataMember properties that the data contract
' serializer reads and writes. Elements it does not recognise go into ExtensionData, so they
' survive a read, modify and send round trip. Every property setter compares the incoming value
' with the stored one, and only on a difference updates the field and calls RaisePropertyChanged,
' which fires PropertyChanged synchronously on the caller's thread. The two classes share no
' state; each instance owns its own fields and event subscribers.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="tblTitleCurative", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class tblTitleCurative
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members from an incoming message that match no DataMember here; the data contract
        ''' serializer fills it on read and writes it back on send. NonSerialized keeps it out of
        ''' classic Serializable formatting, so that path drops those unknown members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets classic Serializable deserialization accept streams that lack this
        ''' field; when absent it keeps its default, 0 for this Long.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCMasterIDField As Long
        
        ''' <summary>
        ''' Nullable so an absent or null ClientID can be told apart from a real 0; Nothing is the
        ''' default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloudStorageIdField As Long
        
        ''' <summary>
        ''' Date is a value type with no null, so a message that omits this member leaves it at
        ''' Date.MinValue.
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
        ''' Kept as text as received; nothing in this class parses it as a date, so any format
        ''' checks fall to callers.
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
        ''' Price is also a String, so arithmetic on it needs the caller to parse it and handle text
        ''' that is not a number.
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isQuoteField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids; the setter passes the object through
        ''' without change notification because it is serializer bookkeeping rather than record
        ''' data.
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
        ''' The DataMember name defaults to the property name, so renaming CCMasterID changes the
        ''' element name on the wire and stops it matching the service. With no Order given, members
        ''' are written in ordinal name order, uppercase names before lowercase, which matches the
        ''' field layout above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set
                ' Long.Equals compares by value, so assigning the current number again is a no-op
                ' and raises nothing; only a different number, such as 7 to 8, updates the field
                ' and notifies.
                If (Me.CCMasterIDField.Equals(value) <> true) Then
                    Me.CCMasterIDField = value
                    ' Raised after the field is written, so a handler that reads CCMasterID sees
                    ' the new value.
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
                ' Nullable Equals treats two Nothing values as equal and Nothing as unequal to any
                ' number. Nothing to 5 raises ClientID, 5 to 5 raises nothing, and 5 to Nothing
                ' raises again.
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
                ' Date.Equals compares only ticks, so an incoming date at the same instant but
                ' with a different Kind counts as equal, and the stored value with its original
                ' Kind is kept.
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
                ' Strings are compared by reference, not content. Assigning the same instance, or
                ' Nothing over Nothing, raises nothing, but an equal string built separately, such
                ' as one read from a new message, counts as a change, replaces the field and
                ' raises DocumentID.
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
                ' Three states are possible: Nothing, True and False. Moving from Nothing to False
                ' counts as a change and notifies, so a handler cannot assume the old value was
                ' non-null.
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
                ' id defaults to 0 when absent from the message, so a 0 here cannot distinguish a
                ' missing id from a real one.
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
                If (Me.isQuoteField.Equals(value) <> true) Then
                    Me.isQuoteField = value
                    Me.RaisePropertyChanged("isQuote")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside each setter; an exception thrown by a handler
        ''' propagates out of the property assignment after the field has already changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' VB RaiseEvent does nothing when no handler is attached, so setters called during
        ''' deserialization, before anyone subscribes, only store values. Protected so other parts
        ''' of this partial class or subclasses can notify for their own members; the name passed
        ''' must match a property name for bindings to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="files", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Partial Public Class files
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip store as in tblTitleCurative: unmatched elements from a files message
        ''' are kept here and written back, except under classic Serializable formatting, where
        ''' NonSerialized drops them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Differs only in case from tblTitleCurative's CCMasterID. Data contract member names are
        ''' case sensitive, so the two are separate elements, and nothing here copies values between
        ''' the classes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ccmasteridField As Long
        
        ''' <summary>
        ''' Nullable so a file without a closing date carries Nothing rather than Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private closingDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private filenoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyAddressField As String
        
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
        ''' This class sits in a different XML namespace from tblTitleCurative, per its DataContract
        ''' attribute, so elements of one cannot be read as the other even where member names
        ''' overlap.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ccmasterid() As Long
            Get
                Return Me.ccmasteridField
            End Get
            Set
                If (Me.ccmasteridField.Equals(value) <> true) Then
                    Me.ccmasteridField = value
                    Me.RaisePropertyChanged("ccmasterid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property closingDate() As System.Nullable(Of Date)
            Get
                Return Me.closingDateField
            End Get
            Set
                ' Nothing to Nothing raises nothing, and Nothing to a date raises closingDate. Two
                ' dates with equal ticks count as equal regardless of Kind.
                If (Me.closingDateField.Equals(value) <> true) Then
                    Me.closingDateField = value
                    Me.RaisePropertyChanged("closingDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fileno() As String
            Get
                Return Me.filenoField
            End Get
            Set
                ' Compared by reference as for the strings in tblTitleCurative, so a separately
                ' built string with the same text still replaces the field and raises fileno.
                If (Object.ReferenceEquals(Me.filenoField, value) <> true) Then
                    Me.filenoField = value
                    Me.RaisePropertyChanged("fileno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property propertyAddress() As String
            Get
                Return Me.propertyAddressField
            End Get
            Set
                ' Same reference rule, so a handler may receive a propertyAddress notification
                ' where the visible text is unchanged.
                If (Object.ReferenceEquals(Me.propertyAddressField, value) <> true) Then
                    Me.propertyAddressField = value
                    Me.RaisePropertyChanged("propertyAddress")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Fires PropertyChanged for this files instance only; subscribers on any other object,
        ''' including a tblTitleCurative, are not called.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
