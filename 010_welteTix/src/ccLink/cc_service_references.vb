' Defines four data contract classes that carry records between this program and a service through
' the data contract serializer: a next-deal record, two order log records and a closing company
' mapping. Every class follows one pattern: a private backing field per value, a public DataMember
' property whose setter stores a new value and raises PropertyChanged only when it differs from
' the old one, and an ExtensionData property that keeps XML elements the class does not know. The
' classes share no state and call nothing outside themselves. The serializer fills an instance on
' receipt, callers and bindings edit it through the setters, and it is serialized again on send,
' so contract names, element names and the namespace form a schema that both sides must keep in
' step.
Namespace ccLink

#Region "Service_References.TelteNex"
''' <summary>
''' Data contract for one next-deal record. The serializer matches it by the Name and Namespace in
''' the DataContract attribute, not by the VB class name, so renaming the class is harmless while
''' changing either attribute value breaks the exchange. Serializable makes the private fields, not
''' the properties, the shape used by formatter serialization. DebuggerStepThrough makes the
''' debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.SerializableAttribute(),
 System.Runtime.Serialization.DataContractAttribute(Name:="tblNextDeal", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
Public Class tblNextDeal
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps formatter serialization from writing this field, so a copy made that way
    ''' has no captured unknown elements and holds Nothing here; data contract serialization reaches
    ''' the same data through the ExtensionData property instead.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField matters only to formatter serialization under the Serializable attribute: a
    ''' stream that lacks this field still deserializes and leaves the default. The data contract
    ''' serializer goes by the DataMember properties and ignores it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CCMasterIDField As Long

    ''' <summary>
    ''' Nullable, so an absent or nil ClientId stays Nothing and can be told apart from a real 0;
    ''' the mapping class carries its ClientId as a plain Integer.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIdField? As Integer

    ''' <summary>
    ''' When the element is missing on receipt the field keeps Date's default, the minimum date,
    ''' rather than Nothing, so callers cannot tell "not sent" from that value.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreateDatetimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private NextDealURIField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private OrderIDField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private OrderStatusField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ProductTypeField As String

    ''' <summary>
    ''' Nullable like ClientIdField; a record without a deal type gives Nothing, not 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private dealTypeField? As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private propertyAddressField As String

    ''' <summary>
    ''' The element name on the wire is the property name with its exact case. With no Order set,
    ''' the serializer sorts members by ordinal name, so upper-case names come first and dealType,
    ''' id and propertyAddress follow ProductType in the XML whatever their place in the class.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            ' Long.Equals compares values, so assigning the same number again, for example 42 over
            ' 42, changes nothing and raises no event.
            If (Me.CCMasterIDField.Equals(value) <> True) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientId() As Global.System.Nullable(Of Integer)
        Get
            Return Me.ClientIdField
        End Get
        Set
            ' The Nullable value is passed as Object. Field Nothing and value 5 gives False, so
            ' the field is set and ClientId is raised. Field 5 and value 5 gives True, so nothing
            ' happens. Nothing over Nothing also gives True.
            If (Me.ClientIdField.Equals(value) <> True) Then
                Me.ClientIdField = value
                Me.RaisePropertyChanged("ClientId")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreateDatetime() As Date
        Get
            Return Me.CreateDatetimeField
        End Get
        Set
            ' Date.Equals compares ticks only, so a value that differs from the stored one only in
            ' its Kind counts as equal: the field keeps its old Kind and no event is raised.
            If (Me.CreateDatetimeField.Equals(value) <> True) Then
                Me.CreateDatetimeField = value
                Me.RaisePropertyChanged("CreateDatetime")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property NextDealURI() As String
        Get
            Return Me.NextDealURIField
        End Get
        Set
            ' Strings are compared by reference, not by text. Assigning the same interned literal
            ' twice raises nothing. A string with the same text but built at run time is a
            ' different object, so it replaces the field and raises NextDealURI even though the
            ' text has not changed. Setting Nothing over Nothing raises nothing.
            If (Object.ReferenceEquals(Me.NextDealURIField, value) <> True) Then
                Me.NextDealURIField = value
                Me.RaisePropertyChanged("NextDealURI")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ProductType() As String
        Get
            Return Me.ProductTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ProductTypeField, value) <> True) Then
                Me.ProductTypeField = value
                Me.RaisePropertyChanged("ProductType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This lower-case name is the wire element name as written, and ordinal ordering places it
    ''' after every upper-case member, so renaming it changes both the name the service matches and
    ''' its position in the XML.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property dealType() As Global.System.Nullable(Of Integer)
        Get
            Return Me.dealTypeField
        End Get
        Set
            If (Me.dealTypeField.Equals(value) <> True) Then
                Me.dealTypeField = value
                Me.RaisePropertyChanged("dealType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same ordering rule applies: id is written after dealType and before propertyAddress.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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
    ''' Browsable(False) hides this from property grids. Through IExtensibleDataObject the
    ''' serializer stores elements it does not recognise here on read and writes them back on the
    ''' next serialization, so newer service fields survive a round trip through this older class.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False)>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            ' Unlike the DataMember setters, this one stores the value with no equality test and
            ' raises no PropertyChanged, because the serializer is its only expected writer.
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Subscribers, usually data bindings, learn of changes made through the DataMember setters.
    ''' Values the serializer fills in while reading do not raise this event.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected, so a derived class can raise notifications for its own members. Each setter calls
    ''' it after storing the field, so handlers read the new value.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The event is raised synchronously on the caller's thread. RaiseEvent with no handlers
        ' does nothing, so an instance with no subscribers needs no guard.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Data contract for one order log entry from one outside title provider. Its Name and Namespace
''' must match the service exactly. It shares every member name with tblGarbeTixOrderLog but
''' is a separate contract, so one cannot be sent in place of the other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.SerializableAttribute(),
 System.Runtime.Serialization.DataContractAttribute(Name:="tblSytatoAtomOrderLog", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
Public Class tblSytatoAtomOrderLog
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' As in tblNextDeal, formatter serialization leaves this out, so only the data contract path
    ''' keeps unknown elements.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' A missing element deserializes as False, so an entry sent without ActiveOrder reads as
    ''' inactive.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveOrderField As Boolean

    ''' <summary>
    ''' The only nullable member in this contract; Nothing here means no seed value was sent, which
    ''' is distinct from 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private AtomSeedField? As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CCMasterIDField As Long

    ''' <summary>
    ''' The element is ClientID with an upper-case D, while tblNextDeal and tblClosingCompanyMapping
    ''' use ClientId. XML names are case-sensitive, so these are different elements and cannot be
    ''' unified on one side alone. Here the value is a plain Integer, so a missing one reads as 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIDField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreatedDateTimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private FileNoField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private OrderTypeField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private UserNameField As String

    ''' <summary>
    ''' The field and its element are spelled documentRecieved, and the service must use the same
    ''' spelling, so correcting it in this class alone would leave the value unbound and always
    ''' False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private documentRecievedField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    ''' <summary>
    ''' A plain Integer, so a missing referenceNo reads as 0 and cannot be told apart from a real 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private referenceNoField As Integer

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ActiveOrder() As Boolean
        Get
            Return Me.ActiveOrderField
        End Get
        Set
            ' Boolean.Equals compares values, so setting True over True raises no ActiveOrder
            ' event.
            If (Me.ActiveOrderField.Equals(value) <> True) Then
                Me.ActiveOrderField = value
                Me.RaisePropertyChanged("ActiveOrder")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property AtomSeed() As Global.System.Nullable(Of Long)
        Get
            Return Me.AtomSeedField
        End Get
        Set
            ' Nullable(Of Long) follows the same rule as ClientId in tblNextDeal: Nothing over
            ' Nothing and equal numbers raise nothing, and any change between Nothing and a number
            ' raises AtomSeed.
            If (Me.AtomSeedField.Equals(value) <> True) Then
                Me.AtomSeedField = value
                Me.RaisePropertyChanged("AtomSeed")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientID() As Integer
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreatedDateTime() As Date
        Get
            Return Me.CreatedDateTimeField
        End Get
        Set
            If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                Me.CreatedDateTimeField = value
                Me.RaisePropertyChanged("CreatedDateTime")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property FileNo() As String
        Get
            Return Me.FileNoField
        End Get
        Set
            ' The comparison is by reference, as in every string setter here, so the same file
            ' number text held in a newly built string still raises FileNo.
            If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property OrderType() As String
        Get
            Return Me.OrderTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderTypeField, value) <> True) Then
                Me.OrderTypeField = value
                Me.RaisePropertyChanged("OrderType")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property UserName() As String
        Get
            Return Me.UserNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.UserNameField, value) <> True) Then
                Me.UserNameField = value
                Me.RaisePropertyChanged("UserName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ordinal sorting places documentRecieved after UserName in the XML, since lower-case names
    ''' sort after all upper-case ones.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property documentRecieved() As Boolean
        Get
            Return Me.documentRecievedField
        End Get
        Set
            If (Me.documentRecievedField.Equals(value) <> True) Then
                Me.documentRecievedField = value
                Me.RaisePropertyChanged("documentRecieved")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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
    ''' referenceNo is written last in this contract because ordinal ordering puts it after id.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property referenceNo() As Integer
        Get
            Return Me.referenceNoField
        End Get
        Set
            If (Me.referenceNoField.Equals(value) <> True) Then
                Me.referenceNoField = value
                Me.RaisePropertyChanged("referenceNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hidden from property grids. It holds any elements this contract does not declare and writes
    ''' them back on the next send.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False)>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Each DataMember setter calls this after assigning its field. Raising is synchronous, and
    ''' with no handlers nothing happens.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Data contract for one order log entry from the other outside title provider. It has the same
''' members as tblSytatoAtomOrderLog plus TransactionExternalRef, TransactionInternalRef and URL,
''' and its Name and Namespace must match the service exactly.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.SerializableAttribute(),
 System.Runtime.Serialization.DataContractAttribute(Name:="tblGarbeTixOrderLog", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
Public Class tblGarbeTixOrderLog
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Same exclusion from formatter serialization as in the other contracts.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveOrderField As Boolean

    ''' <summary>
    ''' A nullable Long, so an entry without a seed reads as Nothing rather than 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private AtomSeedField? As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CCMasterIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIDField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreatedDateTimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private FileNoField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private OrderTypeField As String

    ''' <summary>
    ''' Beyond the shared order log members, this contract adds three string members, starting with
    ''' this one. An incoming message that lacks them leaves each one Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TransactionExternalRefField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TransactionInternalRefField As String

    ''' <summary>
    ''' Ordinal ordering puts the element URL after TransactionInternalRef and before UserName,
    ''' since the upper-case R sorts ahead of the lower-case s.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private URLField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private UserNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private documentRecievedField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private referenceNoField As Integer

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ActiveOrder() As Boolean
        Get
            Return Me.ActiveOrderField
        End Get
        Set
            If (Me.ActiveOrderField.Equals(value) <> True) Then
                Me.ActiveOrderField = value
                Me.RaisePropertyChanged("ActiveOrder")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property AtomSeed() As Global.System.Nullable(Of Long)
        Get
            Return Me.AtomSeedField
        End Get
        Set
            If (Me.AtomSeedField.Equals(value) <> True) Then
                Me.AtomSeedField = value
                Me.RaisePropertyChanged("AtomSeed")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientID() As Integer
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreatedDateTime() As Date
        Get
            Return Me.CreatedDateTimeField
        End Get
        Set
            If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                Me.CreatedDateTimeField = value
                Me.RaisePropertyChanged("CreatedDateTime")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property FileNo() As String
        Get
            Return Me.FileNoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property OrderType() As String
        Get
            Return Me.OrderTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderTypeField, value) <> True) Then
                Me.OrderTypeField = value
                Me.RaisePropertyChanged("OrderType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like the other strings, this is compared by reference, so only a new string object or a
    ''' change to or from Nothing raises TransactionExternalRef.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property TransactionExternalRef() As String
        Get
            Return Me.TransactionExternalRefField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TransactionExternalRefField, value) <> True) Then
                Me.TransactionExternalRefField = value
                Me.RaisePropertyChanged("TransactionExternalRef")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property TransactionInternalRef() As String
        Get
            Return Me.TransactionInternalRefField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TransactionInternalRefField, value) <> True) Then
                Me.TransactionInternalRefField = value
                Me.RaisePropertyChanged("TransactionInternalRef")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The name is case-sensitive on the wire: an incoming element named Url would not bind here
    ''' and would end up in ExtensionData.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property URL() As String
        Get
            Return Me.URLField
        End Get
        Set
            If (Object.ReferenceEquals(Me.URLField, value) <> True) Then
                Me.URLField = value
                Me.RaisePropertyChanged("URL")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property UserName() As String
        Get
            Return Me.UserNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.UserNameField, value) <> True) Then
                Me.UserNameField = value
                Me.RaisePropertyChanged("UserName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The spelling is shared with tblSytatoAtomOrderLog and is part of this contract's schema, so
    ''' it must stay as the service sends it.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property documentRecieved() As Boolean
        Get
            Return Me.documentRecievedField
        End Get
        Set
            If (Me.documentRecievedField.Equals(value) <> True) Then
                Me.documentRecievedField = value
                Me.RaisePropertyChanged("documentRecieved")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property referenceNo() As Integer
        Get
            Return Me.referenceNoField
        End Get
        Set
            If (Me.referenceNoField.Equals(value) <> True) Then
                Me.referenceNoField = value
                Me.RaisePropertyChanged("referenceNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unknown elements from the service are kept here and sent back unchanged. Its setter raises
    ''' no change event.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(False)>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' It runs synchronously from the setters after the new value is stored. It does nothing when
    ''' no handler is attached.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Data contract for one closing company mapping row, with the same field, change-notification and
''' extension-data pattern as the other contracts. The three API members travel as ordinary string
''' data members, with no special handling in this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.SerializableAttribute(),
 System.Runtime.Serialization.DataContractAttribute(Name:="tblClosingCompanyMapping", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex")>
Public Class tblClosingCompanyMapping
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' It is serialized and, like every string here, compared by reference in its setter, so
    ''' setting an equal but newly built string still raises APIKey.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private APIKeyField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private APIPasswordField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private APIUserNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIdField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClosingAgentIdentifierField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClosingCompanyMappingIDField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreatedDateTimeField As Date

    ''' <summary>
    ''' Nullable Date, so a mapping that has never had a successful pull can carry Nothing, unlike
    ''' CreatedDateTime and ModifiedDateTime, which read as the minimum date when absent.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private LastSuccessfulPullField? As Date

    ''' <summary>
    ''' A plain Date. Its setter compares ticks only, so a change of Kind alone is not stored.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ModifiedDateTimeField As Date

    ''' <summary>
    ''' The lower-case prefix makes this the last element written in this contract.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private lkpCollaborationAgentIDField As Integer

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property APIKey() As String
        Get
            Return Me.APIKeyField
        End Get
        Set
            ' If the stored value is Nothing and the new value is any string, the references
            ' differ, so the field is set and APIKey is raised.
            If (Object.ReferenceEquals(Me.APIKeyField, value) <> True) Then
                Me.APIKeyField = value
                Me.RaisePropertyChanged("APIKey")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property APIPassword() As String
        Get
            Return Me.APIPasswordField
        End Get
        Set
            If (Object.ReferenceEquals(Me.APIPasswordField, value) <> True) Then
                Me.APIPasswordField = value
                Me.RaisePropertyChanged("APIPassword")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property APIUserName() As String
        Get
            Return Me.APIUserNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.APIUserNameField, value) <> True) Then
                Me.APIUserNameField = value
                Me.RaisePropertyChanged("APIUserName")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            ' A missing Active element deserializes as False, so such a mapping reads as inactive.
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientId() As Integer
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

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClosingAgentIdentifier() As String
        Get
            Return Me.ClosingAgentIdentifierField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ClosingAgentIdentifierField, value) <> True) Then
                Me.ClosingAgentIdentifierField = value
                Me.RaisePropertyChanged("ClosingAgentIdentifier")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClosingCompanyMappingID() As Integer
        Get
            Return Me.ClosingCompanyMappingIDField
        End Get
        Set
            If (Me.ClosingCompanyMappingIDField.Equals(value) <> True) Then
                Me.ClosingCompanyMappingIDField = value
                Me.RaisePropertyChanged("ClosingCompanyMappingID")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreatedDateTime() As Date
        Get
            Return Me.CreatedDateTimeField
        End Get
        Set
            If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                Me.CreatedDateTimeField = value
                Me.RaisePropertyChanged("CreatedDateTime")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property LastSuccessfulPull() As Global.System.Nullable(Of Date)
        Get
            Return Me.LastSuccessfulPullField
        End Get
        Set
            ' Nullable Date works like the other nullables: Nothing to a date raises
            ' LastSuccessfulPull. Two equal dates do not, and Kind is ignored because the
            ' underlying Date comparison uses ticks.
            If (Me.LastSuccessfulPullField.Equals(value) <> True) Then
                Me.LastSuccessfulPullField = value
                Me.RaisePropertyChanged("LastSuccessfulPull")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ModifiedDateTime() As Date
        Get
            Return Me.ModifiedDateTimeField
        End Get
        Set
            If (Me.ModifiedDateTimeField.Equals(value) <> True) Then
                Me.ModifiedDateTimeField = value
                Me.RaisePropertyChanged("ModifiedDateTime")
            End If
        End Set
    End Property

    <Global.System.Runtime.Serialization.DataMemberAttribute()>
    Public Property lkpCollaborationAgentID() As Integer
        Get
            Return Me.lkpCollaborationAgentIDField
        End Get
        Set
            If (Me.lkpCollaborationAgentIDField.Equals(value) <> True) Then
                Me.lkpCollaborationAgentIDField = value
                Me.RaisePropertyChanged("lkpCollaborationAgentID")
            End If
        End Set
    End Property

    <Global.System.ComponentModel.BrowsableAttribute(False)>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            ' This is stored with no change test and no event. The serializer sets it while
            ' reading a message.
            Me.extensionDataField = value
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' This is the single point where the setters above report a change. It is Protected, so
    ''' derived classes can use it too.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

#End Region
End Namespace
