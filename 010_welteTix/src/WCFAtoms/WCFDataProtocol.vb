' Defines the data-contract classes exchanged with a WCF service: a recursive name/value tree, a
' role record, a letter-request record, and two envelopes that pair an error string with a single
' item or an array of items. Each class is serialized by the DataContractSerializer through its
' DataMember properties. Each class also supports the classic Serializable path through its
' private fields. Each class keeps unknown incoming members in ExtensionData so they survive a
' round trip. Each setter raises PropertyChanged only when the stored value is judged different,
' so UI bindings update without a separate refresh call.
Imports System
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace WCFAtoms


#Region " Base "

    ''' <summary>
    ''' A node in a name/value tree. Nesting comes only through children, and each child is itself
    ''' an NVPair, so depth is limited only by the data. The DataContract Name and Namespace set the
    ''' wire identity, so the class can be renamed in code, but changing either attribute value
    ''' stops it matching the other side's contract.
    ''' </summary>
    <System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
    System.Runtime.Serialization.DataContractAttribute(Name:="NVPair", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")>  _
    Public Class NVPair
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members the serializer met but could not map, so they are written back out on
        ''' reserialization. NonSerialized keeps this holder out of the classic Serializable field
        ''' stream, where it has no meaning.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets classic formatter deserialization succeed when an older stream lacks
        ''' this field, leaving it Nothing instead of throwing; the same holds for each field marked
        ''' this way below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private XMLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private childrenField() As NVPair
        
        ''' <summary>
        ''' The compiler backs this event with a hidden PropertyChangedEvent field, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The serializer sets and reads this through IExtensibleDataObject; the setter raises no
        ''' change event because it is plumbing, not user data.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning "A" over a different
                ' instance also holding "A" still raises PropertyChanged, while assigning Nothing
                ' over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.ValueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValueField, value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' XML is carried as an opaque string; nothing here parses or checks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property XML() As String
            Get
                Return Me.XMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.XMLField, value) <> true) Then
                    Me.XMLField = value
                    Me.RaisePropertyChanged("XML")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name on the wire is lowercase "children" because the DataMember takes the
        ''' property name as written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property children() As NVPair()
            Get
                Return Me.childrenField
            End Get
            Set
                ' Only replacing the array raises PropertyChanged. Writing into an element of the
                ' existing array, such as children(0) = x, keeps the same reference and notifies
                ' no one.
                If (Object.ReferenceEquals(Me.childrenField, value) <> true) Then
                    Me.childrenField = value
                    Me.RaisePropertyChanged("children")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by every setter in this class, and Protected so a subclass can raise
        ''' notifications for its own properties with the same sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler removed on another thread
            ' between the Nothing test and the call cannot turn the invocation into a null
            ' dereference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    

    ''' <summary>
    ''' An envelope that carries an error string beside either one NVPair or an array of them. No
    ''' rule here forces only one of these three to be set, so callers decide which to read.
    ''' </summary>
    <System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
    System.Runtime.Serialization.DataContractAttribute(Name:="msTokenPairs", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")>  _
    Public Class msTokenPairs
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private pairField As NVPair
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private pairsField() As NVPair
        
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
        ''' Brackets escape the keyword, and the DataMember name on the wire is plain "error". A
        ''' Nothing value here is indistinguishable from an absent member after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.errorField, value) <> true) Then
                    Me.errorField = value
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting the same NVPair instance again raises nothing. Edits made inside that NVPair
        ''' raise on the NVPair's own PropertyChanged, not on this container's event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property pair() As NVPair
            Get
                Return Me.pairField
            End Get
            Set
                If (Object.ReferenceEquals(Me.pairField, value) <> true) Then
                    Me.pairField = value
                    Me.RaisePropertyChanged("pair")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same reference rule as children: changing elements in place is not reported.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property pairs() As NVPair()
            Get
                Return Me.pairsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.pairsField, value) <> true) Then
                    Me.pairsField = value
                    Me.RaisePropertyChanged("pairs")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Identical to the helper in NVPair; each class keeps its own copy because the classes
        ''' share no base type beyond Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    
    ''' <summary>
    ''' A role record with two Guid keys and three strings. Guids use value comparison in their
    ''' setters, while the strings use reference comparison like the other classes.
    ''' </summary>
    <System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
    System.Runtime.Serialization.DataContractAttribute(Name:="aspnet_Roles", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")>  _
    Public Class aspnet_Roles
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A Guid defaults to Guid.Empty. On a fresh instance, assigning Guid.Empty raises no event
        ''' because the setter sees equal values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LoweredRoleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RoleIdField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RoleNameField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ApplicationId() As System.Guid
            Get
                Return Me.ApplicationIdField
            End Get
            Set
                ' Value types are compared with Equals, not reference identity. Assigning a Guid
                ' equal to the stored one is therefore a silent no-op.
                If (Me.ApplicationIdField.Equals(value) <> true) Then
                    Me.ApplicationIdField = value
                    Me.RaisePropertyChanged("ApplicationId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing ties this to RoleName. Setting RoleName leaves LoweredRoleName unchanged, so
        ''' callers must set both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LoweredRoleName() As String
            Get
                Return Me.LoweredRoleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LoweredRoleNameField, value) <> true) Then
                    Me.LoweredRoleNameField = value
                    Me.RaisePropertyChanged("LoweredRoleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RoleId() As System.Guid
            Get
                Return Me.RoleIdField
            End Get
            Set
                If (Me.RoleIdField.Equals(value) <> true) Then
                    Me.RoleIdField = value
                    Me.RaisePropertyChanged("RoleId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RoleName() As String
            Get
                Return Me.RoleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RoleNameField, value) <> true) Then
                    Me.RoleNameField = value
                    Me.RaisePropertyChanged("RoleName")
                End If
            End Set
        End Property
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

#End Region

#Region " UI"

    ''' <summary>
    ''' A flat record of letter metadata plus an optional byte payload. Strings, bytes, and two
    ''' integers use the same notify-on-change setters, and every member is independent; no setter
    ''' validates or derives another member.
    ''' </summary>
    <System.Serializable(), _
    System.Diagnostics.DebuggerStepThrough(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
    System.Runtime.Serialization.DataContractAttribute(Name:="UILetterRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")>  _
    Public Class UILetterRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BlobTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CategoryField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyField As String
        
        ''' <summary>
        ''' The payload travels as a byte array. The DataContractSerializer writes a byte array as
        ''' base64 text, so the wire form is about a third larger than the raw length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirmIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As String
        
        ''' <summary>
        ''' MD5 is stored as an arbitrary string; nothing here computes it from Content or compares
        ''' it against Content.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MD5Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MagicIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Offset and Size are plain integers, defaulting to 0, and are never checked against
        ''' Content's length or each other; negative values are accepted as is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OffsetField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyTimeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SizeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubCatField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UWCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BlobType() As String
            Get
                Return Me.BlobTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BlobTypeField, value) <> true) Then
                    Me.BlobTypeField = value
                    Me.RaisePropertyChanged("BlobType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Category() As String
            Get
                Return Me.CategoryField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CategoryField, value) <> true) Then
                    Me.CategoryField = value
                    Me.RaisePropertyChanged("Category")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.CompanyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyField, value) <> true) Then
                    Me.CompanyField = value
                    Me.RaisePropertyChanged("Company")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Replacing Content with another array raises PropertyChanged. Filling or resizing bytes
        ''' inside the current array does not.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Content() As Byte()
            Get
                Return Me.ContentField
            End Get
            Set
                ' Two distinct arrays with identical bytes still count as a change, because only
                ' identity is compared.
                If (Object.ReferenceEquals(Me.ContentField, value) <> true) Then
                    Me.ContentField = value
                    Me.RaisePropertyChanged("Content")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Fileno() As String
            Get
                Return Me.FilenoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FilenoField, value) <> true) Then
                    Me.FilenoField = value
                    Me.RaisePropertyChanged("Fileno")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirmID() As String
            Get
                Return Me.FirmIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirmIDField, value) <> true) Then
                    Me.FirmIDField = value
                    Me.RaisePropertyChanged("FirmID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IDField, value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MD5() As String
            Get
                Return Me.MD5Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.MD5Field, value) <> true) Then
                    Me.MD5Field = value
                    Me.RaisePropertyChanged("MD5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MagicID() As String
            Get
                Return Me.MagicIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MagicIDField, value) <> true) Then
                    Me.MagicIDField = value
                    Me.RaisePropertyChanged("MagicID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Offset() As Integer
            Get
                Return Me.OffsetField
            End Get
            Set
                ' Integer comparison is by value. Setting Offset to 0 on a new instance, where it
                ' is already 0, raises nothing; setting it to 5 raises once, and setting it to 5
                ' again raises nothing.
                If (Me.OffsetField.Equals(value) <> true) Then
                    Me.OffsetField = value
                    Me.RaisePropertyChanged("Offset")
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
        Public Property PolicyTime() As String
            Get
                Return Me.PolicyTimeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PolicyTimeField, value) <> true) Then
                    Me.PolicyTimeField = value
                    Me.RaisePropertyChanged("PolicyTime")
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
        Public Property Size() As Integer
            Get
                Return Me.SizeField
            End Get
            Set
                ' Same value comparison as Offset. A caller that sets Size before Content gets two
                ' separate notifications, in that order.
                If (Me.SizeField.Equals(value) <> true) Then
                    Me.SizeField = value
                    Me.RaisePropertyChanged("Size")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubCat() As String
            Get
                Return Me.SubCatField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubCatField, value) <> true) Then
                    Me.SubCatField = value
                    Me.RaisePropertyChanged("SubCat")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UWC() As String
            Get
                Return Me.UWCField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UWCField, value) <> true) Then
                    Me.UWCField = value
                    Me.RaisePropertyChanged("UWC")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionField, value) <> true) Then
                    Me.VersionField = value
                    Me.RaisePropertyChanged("Version")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setters call this only after storing the new value, so a handler that reads the property
        ''' sees the updated value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' An envelope shaped like msTokenPairs but carrying UILetterRequest items. Error text, one
    ''' request, and a request array are all optional and independent, so a response may fill any
    ''' mix of them.
    ''' </summary>
    <System.Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
System.Runtime.Serialization.DataContractAttribute(Name:="msTokenUILetterRequest", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")>  _
Public Class msTokenUILetterRequest
        Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private errorField As String

        ''' <summary>
        ''' A request held here is referenced, not copied, so later edits through either reference
        ''' show in both places.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private lrField As UILetterRequest

        ''' <summary>
        ''' An empty array and Nothing are different states: the first is a reference the setter
        ''' sees as a change from Nothing, and the second raises nothing when already Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private lrsField() As UILetterRequest

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Escaped for the same keyword reason as in msTokenPairs; the wire element name is
        ''' "error".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.errorField, value) <> True) Then
                    Me.errorField = value
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Replacing lr with a different instance raises "lr" even if both requests hold the same
        ''' field values, because the check is identity.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lr() As UILetterRequest
            Get
                Return Me.lrField
            End Get
            Set(ByVal value As UILetterRequest)
                If (Object.ReferenceEquals(Me.lrField, value) <> True) Then
                    Me.lrField = value
                    Me.RaisePropertyChanged("lr")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only assigning a new array reference notifies listeners; element edits inside lrs go
        ''' unreported at this level.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lrs() As UILetterRequest()
            Get
                Return Me.lrsField
            End Get
            Set(ByVal value As UILetterRequest())
                If (Object.ReferenceEquals(Me.lrsField, value) <> True) Then
                    Me.lrsField = value
                    Me.RaisePropertyChanged("lrs")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same local-copy pattern as the other classes, so a concurrent unsubscribe between the
        ''' Nothing test and the call cannot cause a null dereference.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
#End Region

End Namespace
