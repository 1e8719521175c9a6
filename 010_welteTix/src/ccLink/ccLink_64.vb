' Four data contract classes describe records that the DataContractSerializer reads from and
' writes to a service, and each exposes its values only through properties marked DataMember.
' Every data member setter compares the incoming value with its backing field. Only when they
' differ does it store the value and call the class's RaisePropertyChanged, which passes the
' property name to any PropertyChanged subscribers such as data bindings. The classes share no
' state with one another. Each keeps its own bag of unknown elements in ExtensionData, so members
' the contract does not declare survive when one instance is read and then written again.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace ccLink
''' <summary>
''' The contract Name and Namespace given here, not the class name, are what appear on the wire.
''' Renaming the class is harmless, but changing either string stops it matching the service's
''' messages. DebuggerStepThrough makes the debugger step over these accessors rather than into
''' them.
''' </summary>
<System.Diagnostics.DebuggerStepThrough(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="tblDocumentsForAtomView", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
 System.SerializableAttribute()>
Public Class tblDocumentsForAtomView
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The DataContractSerializer fills this with any elements it receives but cannot map to a
    ''' declared member. NonSerialized keeps the bag out of field-based formatter output, so it is
    ''' lost when the object goes through that path.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a field-based formatter read a stream that lacks this field without
    ''' failing. The field then keeps its default, which is Nothing for strings and 0 for numbers.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private documentAddressField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private documentNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private seedField As String

    ''' <summary>
    ''' RaisePropertyChanged raises this after a setter stores a new value. VB exposes the delegate
    ''' behind the event as PropertyChangedEvent, which RaisePropertyChanged reads.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
        Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The serializer writes this bag back out on serialization, so replacing or clearing it
    ''' discards the unknown members received earlier. Unlike the data members, this setter raises
    ''' no change notification.
    ''' </summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' The DataMember attributes set no Order or IsRequired. The serializer therefore emits members
    ''' in ordinal name order and accepts messages where any of them is absent; in that case the
    ''' setter is simply not called.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property documentAddress() As String
        Get
            Return Me.documentAddressField
        End Get
        Set(ByVal value As String)
            ' Strings are compared by reference, not by content. Assigning a different String
            ' instance with the same text still stores it and raises PropertyChanged. Assigning
            ' the very same instance, or Nothing when the field is already Nothing, does neither.
            If (Object.ReferenceEquals(Me.documentAddressField, value) <> True) Then
                Me.documentAddressField = value
                Me.RaisePropertyChanged("documentAddress")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property documentName() As String
        Get
            Return Me.documentNameField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.documentNameField, value) <> True) Then
                Me.documentNameField = value
                Me.RaisePropertyChanged("documentName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' id is an Integer here, but the same-named member in tblCritItemsReadyForUpdate is a Long. A
    ''' Long such as 3000000000 exceeds Integer.MaxValue (2147483647) and cannot be assigned here
    ''' without overflowing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property id() As Integer
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Integer)
            ' For value types the check uses Equals. Writing 5 over an existing 5 leaves the field
            ' untouched and raises nothing, while writing 6 stores it and notifies once.
            If (Me.idField.Equals(value) <> True) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property seed() As String
        Get
            Return Me.seedField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.seedField, value) <> True) Then
                Me.seedField = value
                Me.RaisePropertyChanged("seed")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every setter in the class calls this. The name passed must match the property name exactly,
    ''' because binding listeners match on that string and a misspelled name updates nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The event's delegate is copied into a local before it is tested. A subscriber removed on
        ' another thread between the test and the call therefore cannot turn the call into a null
        ' invocation.
        Dim Handler As PropertyChangedEventHandler = Me.PropertyChangedEvent

        ' With no subscribers, as on a fresh instance the serializer is filling, the setter still
        ' stores the value and this check simply skips the notification.
        If (Handler IsNot Nothing) Then
            Handler(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This class follows the same pattern as tblDocumentsForAtomView with a wider set of members. The
''' contract name again controls the wire element, independent of the class name.
''' </summary>
<System.Diagnostics.DebuggerStepThrough(),
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
System.Runtime.Serialization.DataContractAttribute(Name:="tblCritItemsReadyForUpdate", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
System.SerializableAttribute()>
Public Class tblCritItemsReadyForUpdate
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    ''' <summary>
    ''' This field is a Long, as are CritItemsIDField and idField, while ClientIDField stays an
    ''' Integer. Keep these widths when copying values to other classes in this namespace.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CCMasterIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIDField As Integer

    ''' <summary>
    ''' This Date is not nullable, so when the element is missing it stays at Date.MinValue
    ''' (midnight, 1 January 0001) rather than Nothing. UpdateDateTimeField below, by contrast, can
    ''' represent an absent value.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreateDateTimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CritItemsIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private FileNoField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private OrderIDField As String

    ''' <summary>
    ''' HasValue stays False until a date is assigned or read from the message.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private UpdateDateTimeField As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' This id is a Long, unlike the Integer id in the other three classes.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private liensearchpartnerField As String

    ''' <summary>
    ''' The price is held as a String, so whatever text arrives is stored as is; this class does no
    ''' numeric parsing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private liensearchpartnerpriceField As String

    ''' <summary>
    ''' The event wiring matches tblDocumentsForAtomView, but each class keeps its own independent
    ''' subscriber list.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
        Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set(ByVal value As Boolean)
            ' A Boolean defaults to False, so assigning False to a new instance raises nothing;
            ' the first True triggers a notification.
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set(ByVal value As Long)
            If (Me.CCMasterIDField.Equals(value) <> True) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientID() As Integer
        Get
            Return Me.ClientIDField
        End Get
        Set(ByVal value As Integer)
            If (Me.ClientIDField.Equals(value) <> True) Then
                Me.ClientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreateDateTime() As Date
        Get
            Return Me.CreateDateTimeField
        End Get
        Set(ByVal value As Date)
            ' Date.Equals compares tick counts only. Two Dates with the same ticks but a different
            ' Kind count as equal here, so the new Kind is not stored and no event is raised.
            If (Me.CreateDateTimeField.Equals(value) <> True) Then
                Me.CreateDateTimeField = value
                Me.RaisePropertyChanged("CreateDateTime")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CritItemsID() As Long
        Get
            Return Me.CritItemsIDField
        End Get
        Set(ByVal value As Long)
            If (Me.CritItemsIDField.Equals(value) <> True) Then
                Me.CritItemsIDField = value
                Me.RaisePropertyChanged("CritItemsID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property FileNo() As String
        Get
            Return Me.FileNoField
        End Get
        Set(ByVal value As String)
            ' This uses the same reference check as the other string setters, so an equal but
            ' separately built string still counts as a change.
            If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property OrderID() As String
        Get
            Return Me.OrderIDField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                Me.OrderIDField = value
                Me.RaisePropertyChanged("OrderID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property UpdateDateTime() As Global.System.Nullable(Of Date)
        Get
            Return Me.UpdateDateTimeField
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            ' Nullable Equals treats two Nothing values as equal and Nothing against a date as
            ' different. Setting Nothing on a fresh instance raises nothing, setting any date then
            ' raises once, and setting Nothing again raises once more.
            If (Me.UpdateDateTimeField.Equals(value) <> True) Then
                Me.UpdateDateTimeField = value
                Me.RaisePropertyChanged("UpdateDateTime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is returned as a Long. Code that copies it into the Integer id of another class
    ''' must allow for values above 2147483647, which would overflow.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property id() As Long
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Long)
            If (Me.idField.Equals(value) <> True) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property liensearchpartner() As String
        Get
            Return Me.liensearchpartnerField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.liensearchpartnerField, value) <> True) Then
                Me.liensearchpartnerField = value
                Me.RaisePropertyChanged("liensearchpartner")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property liensearchpartnerprice() As String
        Get
            Return Me.liensearchpartnerpriceField
        End Get
        Set(ByVal value As String)
            ' The check is by reference, so a freshly formatted price string with unchanged text
            ' still fires PropertyChanged.
            If (Object.ReferenceEquals(Me.liensearchpartnerpriceField, value) <> True) Then
                Me.liensearchpartnerpriceField = value
                Me.RaisePropertyChanged("liensearchpartnerprice")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This behaves the same as the method in tblDocumentsForAtomView. Each class keeps its own
    ''' copy because the classes share no base type other than Object.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim Handler As PropertyChangedEventHandler = Me.PropertyChangedEvent

        If (Handler IsNot Nothing) Then
            Handler(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' This class uses the same contract attributes written on one line; the trailing underscore only
''' continues that line onto the class declaration.
''' </summary>
<System.Diagnostics.DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), System.Runtime.Serialization.DataContractAttribute(Name:="tbl1099File", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), System.SerializableAttribute()> _
Public Class tbl1099File
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' As in the other classes, field-based formatters skip this bag, and it is kept only through
    ''' DataContractSerializer round trips.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIDField As Integer

    ''' <summary>
    ''' The field is not nullable, so it stays at Date.MinValue when the message omits it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreateDateTimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreatedByField As String

    ''' <summary>
    ''' DocumentID is a Long, unlike the Integer id of this class. C1099FileDocumentID in
    ''' tbl1099IndividualFiles is also a Long.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private DocumentIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private NotesField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    ''' <summary>
    ''' The event is declared on one line but is otherwise the same as in the other classes.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set(ByVal value As Boolean)
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientID As Integer
        Get
            Return Me.ClientIDField
        End Get
        Set(ByVal value As Integer)
            If (Me.ClientIDField.Equals(value) <> True) Then
                Me.ClientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreateDateTime As Date
        Get
            Return Me.CreateDateTimeField
        End Get
        Set(ByVal value As Date)
            If (Me.CreateDateTimeField.Equals(value) <> True) Then
                Me.CreateDateTimeField = value
                Me.RaisePropertyChanged("CreateDateTime")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreatedBy As String
        Get
            Return Me.CreatedByField
        End Get
        Set(ByVal value As String)
            ' The comparison is by reference. Assigning Nothing over Nothing is silent, but
            ' assigning any text over Nothing raises once because the two references differ.
            If (Object.ReferenceEquals(Me.CreatedByField, value) <> True) Then
                Me.CreatedByField = value
                Me.RaisePropertyChanged("CreatedBy")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property DocumentID As Long
        Get
            Return Me.DocumentIDField
        End Get
        Set(ByVal value As Long)
            If (Me.DocumentIDField.Equals(value) <> True) Then
                Me.DocumentIDField = value
                Me.RaisePropertyChanged("DocumentID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Notes As String
        Get
            Return Me.NotesField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.NotesField, value) <> True) Then
                Me.NotesField = value
                Me.RaisePropertyChanged("Notes")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This id is an Integer, so a value held as a Long elsewhere must fit the Integer range before
    ''' it is assigned here.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property id As Integer
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Integer)
            If (Me.idField.Equals(value) <> True) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The notification path matches the other classes: the delegate is copied to a local, tested
    ''' for Nothing, then invoked.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim Handler As PropertyChangedEventHandler = Me.PropertyChangedEvent

        If (Handler IsNot Nothing) Then
            Handler(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' DebuggerStepThrough is written without parentheses here, which VB treats the same as the forms
''' above.
''' </summary>
<System.Diagnostics.DebuggerStepThrough,
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="tbl1099IndividualFiles", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),
 System.SerializableAttribute()>
Public Class tbl1099IndividualFiles
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' This field is a Long, the same width as DocumentID in tbl1099File.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private C1099FileDocumentIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CCMasterIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ClientIDField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreateDateTimeField As Date

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private CreatedByField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private FileNoField As String

    ''' <summary>
    ''' NumofPayees is a count stored as an Integer with no range check, so negative values are
    ''' stored as given.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private NumofPayeesField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SpecialNotesField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private idField As Integer

    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' The property is declared without parentheses after its name and behaves the same as the
    ''' parenthesised declarations in the first two classes.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property C1099FileDocumentID As Long
        Get
            Return Me.C1099FileDocumentIDField
        End Get
        Set(ByVal value As Long)
            If (Me.C1099FileDocumentIDField.Equals(value) <> True) Then
                Me.C1099FileDocumentIDField = value
                Me.RaisePropertyChanged("C1099FileDocumentID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CCMasterID As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set(ByVal value As Long)
            If (Me.CCMasterIDField.Equals(value) <> True) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ClientID As Integer
        Get
            Return Me.ClientIDField
        End Get
        Set(ByVal value As Integer)
            If (Me.ClientIDField.Equals(value) <> True) Then
                Me.ClientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreateDateTime As Date
        Get
            Return Me.CreateDateTimeField
        End Get
        Set(ByVal value As Date)
            If (Me.CreateDateTimeField.Equals(value) <> True) Then
                Me.CreateDateTimeField = value
                Me.RaisePropertyChanged("CreateDateTime")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property CreatedBy As String
        Get
            Return Me.CreatedByField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.CreatedByField, value) <> True) Then
                Me.CreatedByField = value
                Me.RaisePropertyChanged("CreatedBy")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property FileNo As String
        Get
            Return Me.FileNoField
        End Get
        Set(ByVal value As String)
            If (Object.ReferenceEquals(Me.FileNoField, value) <> True) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property NumofPayees As Integer
        Get
            Return Me.NumofPayeesField
        End Get
        Set(ByVal value As Integer)
            ' Setting 0 on a new instance raises nothing because 0 is the field's default; setting
            ' 3 then raises once.
            If (Me.NumofPayeesField.Equals(value) <> True) Then
                Me.NumofPayeesField = value
                Me.RaisePropertyChanged("NumofPayees")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SpecialNotes As String
        Get
            Return Me.SpecialNotesField
        End Get
        Set(ByVal value As String)
            ' Under the reference check, the setter fires whenever a new String instance arrives,
            ' even if the text is unchanged.
            If (Object.ReferenceEquals(Me.SpecialNotesField, value) <> True) Then
                Me.SpecialNotesField = value
                Me.RaisePropertyChanged("SpecialNotes")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This id is an Integer, like the id in tbl1099File and tblDocumentsForAtomView.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property id As Integer
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Integer)
            If (Me.idField.Equals(value) <> True) Then
                Me.idField = value
                Me.RaisePropertyChanged("id")
            End If
        End Set
    End Property

    ''' <summary>
    ''' In this class only the data member setters call this; the ExtensionData setter bypasses it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim Handler As PropertyChangedEventHandler = Me.PropertyChangedEvent

        If (Handler IsNot Nothing) Then
            ' Handlers run synchronously on the calling thread before the setter returns, so a
            ' slow handler delays every property assignment that raises an event.
            Handler(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

End Namespace
