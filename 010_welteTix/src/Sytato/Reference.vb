' Carries option lists, product field descriptions and order update requests between this program
' and a web service as data contracts read and written by DataContractSerializer. A result type
' wraps an OptionItem array, OptionGroup bundles OptionItem entries under a name, ProductField
' describes one input, and OrderUpdateRequest carries an order id, an optional date, an ArrayOfInt
' of product ids and OrderPartyItem entries. Every setter stores a value only when it differs from
' the current one, by reference for strings and arrays and by Equals for value types, and then
' raises PropertyChanged. Each standalone class keeps unrecognised incoming elements in
' ExtensionData so they are written back on the next send.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace Sytato
    
    ''' <summary>
    ''' Response whose payload is an OptionItem array, with other members and the
    ''' RaisePropertyChanged called below coming from WebMethodResult. The KnownType entry lets the
    ''' serializer accept an OptionItemResult wherever this contract is declared; without it a
    ''' derived instance would not serialize or deserialize under the base contract.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WebMethodResultOfArrayOfOptionItem", [Namespace]:="http://tempuri.org/"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(OptionItemResult))>  _
    Public Class WebMethodResultOfArrayOfOptionItem
        Inherits WebMethodResult
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream has no value for this
        ''' array, leaving it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As OptionItem
        
        ''' <summary>
        ''' EmitDefaultValue false drops the Data element from output when the array is Nothing; an
        ''' empty array is still written, as an element with zero items.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Data() As OptionItem()
            Get
                Return Me.DataField
            End Get
            Set
                ' Identity check only: assigning the very same array instance is a no-op, but a
                ' different array with identical contents still replaces the field and raises
                ' Data. Changing elements inside the existing array raises nothing.
                If (Object.ReferenceEquals(Me.DataField, value)) Then
                    Return
                End If
                Me.DataField = value
                ' Raised only after the field is stored, so a handler that reads Data sees the new
                ' array.
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members; it gives the same payload a distinct contract name, which the serializer
    ''' can read or write as its own type through the KnownType entry on its base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OptionItemResult", [Namespace]:="http://tempuri.org/")>  _
    Public Class OptionItemResult
        Inherits WebMethodResultOfArrayOfOptionItem
        
    End Class
    
    ''' <summary>
    ''' One selectable choice with a numeric Id, a Name, a Value, a Selected flag and the
    ''' RequiresLiens text. Id and Selected must appear on the wire; the three strings may be absent
    ''' and are then Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OptionItem", [Namespace]:="http://tempuri.org/")>  _
    Public Class OptionItem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the captured unknown data out of binary serialization; it only
        ''' round-trips through the data contract serializer via ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type field without OptionalField, so binary streams must carry it; together with
        ''' IsRequired below, a message missing Id fails instead of reading as 0.
        ''' </summary>
        Private IdField As Integer
        
        ''' <summary>
        ''' OptionalField on the string fields lets binary deserialization of streams lacking them
        ''' leave them Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ValueField As String
        
        Private SelectedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RequiresLiensField As String
        
        ''' <summary>
        ''' Browsable false hides this from property grids. The serializer fills it with elements it
        ''' does not recognise and writes them back out, so members added by the other side survive
        ''' a read, modify and send cycle.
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
        ''' IsRequired true makes deserialization throw when the Id element is missing, and the
        ''' value is always written, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As Integer
            Get
                Return Me.IdField
            End Get
            Set
                ' Integer.Equals compares values: on a new instance Id is 0, so setting 0 raises
                ' nothing, while setting 5 raises one Id notification and setting 5 again raises
                ' none.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without Order serialize first and alphabetically among themselves, so the
        ''' sequence is Id, Name, Value, then Selected at Order 3 and RequiresLiens at Order 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Strings compare by reference here, so assigning an equal but separately built
                ' string still raises Name; assigning Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.NameField, value)) Then
                    Return
                End If
                Me.NameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Value() As String
            Get
                Return Me.ValueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ValueField, value)) Then
                    Return
                End If
                Me.ValueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        ''' <summary>
        ''' Required boolean: always written, even when False, and a missing element fails
        ''' deserialization rather than reading as False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Selected() As Boolean
            Get
                Return Me.SelectedField
            End Get
            Set
                If (Me.SelectedField.Equals(value) <> true) Then
                    Me.SelectedField = value
                    Me.RaisePropertyChanged("Selected")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from output only when Nothing; an empty string is still written because only a
        ''' Nothing reference counts as the default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property RequiresLiens() As String
            Get
                Return Me.RequiresLiensField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RequiresLiensField, value)) Then
                    Return
                End If
                Me.RequiresLiensField = value
                Me.RaisePropertyChanged("RequiresLiens")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive this instance as sender and the property name in the event arguments;
        ''' ExtensionData changes raise nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived classes can raise for their own members; with no handlers attached
        ''' RaiseEvent does nothing, so setters work before any binding exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Named set of OptionItem entries with an AllowMultiple flag; the class only stores the flag
    ''' and never checks how many items are Selected.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OptionGroup", [Namespace]:="http://tempuri.org/")>  _
    Public Class OptionGroup
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Name has no Order, so it serializes first, followed by AllowMultiple at Order 1 and
        ''' Items at Order 2.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        Private AllowMultipleField As Boolean
        
        ''' <summary>
        ''' The setter keeps the array reference it is given, so later edits made through that same
        ''' array or its OptionItem entries show here without raising Items.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ItemsField() As OptionItem
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value)) Then
                    Return
                End If
                Me.NameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        ''' <summary>
        ''' Required on the wire: always written, even when False, and its absence in incoming data
        ''' is an error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property AllowMultiple() As Boolean
            Get
                Return Me.AllowMultipleField
            End Get
            Set
                If (Me.AllowMultipleField.Equals(value) <> true) Then
                    Me.AllowMultipleField = value
                    Me.RaisePropertyChanged("AllowMultiple")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Items() As OptionItem()
            Get
                Return Me.ItemsField
            End Get
            Set
                ' Replacing the array raises Items; an OptionItem inside it raises its own
                ' PropertyChanged, which this group does not relay.
                If (Object.ReferenceEquals(Me.ItemsField, value)) Then
                    Return
                End If
                Me.ItemsField = value
                Me.RaisePropertyChanged("Items")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one product input: Name, Label, DefaultValue, a ProductFieldType, AcceptableValues
    ''' as a single string, and IsRequired. Type and IsRequired must appear on the wire; the strings
    ''' are dropped when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProductField", [Namespace]:="http://tempuri.org/")>  _
    Public Class ProductField
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LabelField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefaultValueField As String
        
        ''' <summary>
        ''' Enum-typed field; on deserialization a value that does not match a member of the
        ''' ProductFieldType contract makes the read fail.
        ''' </summary>
        Private TypeField As ProductFieldType
        
        ''' <summary>
        ''' Kept as one string; this class does no splitting and never checks DefaultValue against
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AcceptableValuesField As String
        
        Private IsRequiredField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value)) Then
                    Return
                End If
                Me.NameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        ''' <summary>
        ''' Element sequence runs Name, then Label 1, DefaultValue 2, Type 3, AcceptableValues 4,
        ''' IsRequired 5; renumbering these changes the order the other side expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Label() As String
            Get
                Return Me.LabelField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LabelField, value)) Then
                    Return
                End If
                Me.LabelField = value
                Me.RaisePropertyChanged("Label")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property DefaultValue() As String
            Get
                Return Me.DefaultValueField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DefaultValueField, value)) Then
                    Return
                End If
                Me.DefaultValueField = value
                Me.RaisePropertyChanged("DefaultValue")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Type() As ProductFieldType
            Get
                Return Me.TypeField
            End Get
            Set
                ' Enum comparison through Equals: setting the member already held raises nothing,
                ' a different member raises Type once.
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property AcceptableValues() As String
            Get
                Return Me.AcceptableValuesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AcceptableValuesField, value)) Then
                    Return
                End If
                Me.AcceptableValuesField = value
                Me.RaisePropertyChanged("AcceptableValues")
            End Set
        End Property
        
        ''' <summary>
        ''' This property is the field's own data; the DataMember IsRequired setting on it only
        ''' makes the element mandatory on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property IsRequired() As Boolean
            Get
                Return Me.IsRequiredField
            End Get
            Set
                If (Me.IsRequiredField.Equals(value) <> true) Then
                    Me.IsRequiredField = value
                    Me.RaisePropertyChanged("IsRequired")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request to change an existing order: OrderId is required, NeedByDate is required but may
    ''' hold no date, and the product ids, comments and parties are omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrderUpdateRequest", [Namespace]:="http://tempuri.org/")>  _
    Public Class OrderUpdateRequest
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization; only the data contract serializer fills and writes
        ''' it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private OrderIdField As Integer
        
        ''' <summary>
        ''' Nothing means no date; because the member is required and default values are emitted,
        ''' Nothing is sent as an explicit nil element rather than left out.
        ''' </summary>
        Private NeedByDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductsToUpdateField As ArrayOfInt
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CommentsField As String
        
        ''' <summary>
        ''' Parties array kept by reference, like the other arrays in this file.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartiesField() As OrderPartyItem
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property OrderId() As Integer
            Get
                Return Me.OrderIdField
            End Get
            Set
                If (Me.OrderIdField.Equals(value) <> true) Then
                    Me.OrderIdField = value
                    Me.RaisePropertyChanged("OrderId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places NeedByDate right after the unordered OrderId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property NeedByDate() As System.Nullable(Of Date)
            Get
                Return Me.NeedByDateField
            End Get
            Set
                ' Nullable Equals treats Nothing as equal to Nothing, so clearing an already empty
                ' date raises nothing; Nothing to a date, or one date to another, raises once. Two
                ' dates with equal ticks but different Kind compare equal and raise nothing.
                If (Me.NeedByDateField.Equals(value) <> true) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ArrayOfInt is a List, so adding or removing ids in place raises nothing here; only
        ''' assigning a different list instance raises ProductsToUpdate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ProductsToUpdate() As ArrayOfInt
            Get
                Return Me.ProductsToUpdateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductsToUpdateField, value)) Then
                    Return
                End If
                Me.ProductsToUpdateField = value
                Me.RaisePropertyChanged("ProductsToUpdate")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Comments() As String
            Get
                Return Me.CommentsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CommentsField, value)) Then
                    Return
                End If
                Me.CommentsField = value
                Me.RaisePropertyChanged("Comments")
            End Set
        End Property
        
        ''' <summary>
        ''' Parties follows Comments at Order 4; each OrderPartyItem carries its own required Type
        ''' and IsBusiness.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Parties() As OrderPartyItem()
            Get
                Return Me.PartiesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartiesField, value)) Then
                    Return
                End If
                Me.PartiesField = value
                Me.RaisePropertyChanged("Parties")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' List of integers serialized as a collection whose elements are named int, so ids 3 and 7
    ''' become two int elements with those values. It inherits every List member, starts empty and
    ''' is filled with Add.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfInt", [Namespace]:="http://tempuri.org/", ItemName:="int")>  _
    Public Class ArrayOfInt
        Inherits System.Collections.Generic.List(Of Integer)
        
    End Class
    
    ''' <summary>
    ''' One party on an order: an Id string, an OrderPartyType, an IsBusiness flag, name parts,
    ''' address parts, BusinessKey, Vesting, contact numbers and Notes. Only Type and IsBusiness are
    ''' required; every other member is a string dropped from output when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OrderPartyItem", [Namespace]:="http://tempuri.org/")>  _
    Public Class OrderPartyItem
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Id is a string here, unlike the Integer Id of OptionItem, so it may be Nothing and is
        ''' then omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        ''' <summary>
        ''' Enum and boolean fields carry no OptionalField, so binary streams must include them.
        ''' </summary>
        Private TypeField As OrderPartyType
        
        Private IsBusinessField As Boolean
        
        ''' <summary>
        ''' Name parts are stored separately; the class never joins them or checks them against
        ''' IsBusiness.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NamePrefixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameSuffixField As String
        
        ''' <summary>
        ''' Address, City, State and Zip are free strings with no format checks here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BusinessKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VestingField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhoneNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotesField As String
        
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
        ''' Id and Type carry no Order, so they lead the element sequence alphabetically, followed
        ''' by IsBusiness at Order 2 and the strings from Order 3 to 17.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Id() As String
            Get
                Return Me.IdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdField, value)) Then
                    Return
                End If
                Me.IdField = value
                Me.RaisePropertyChanged("Id")
            End Set
        End Property
        
        ''' <summary>
        ''' Required: a message without Type fails to deserialize, as does a value outside the
        ''' OrderPartyType contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Type() As OrderPartyType
            Get
                Return Me.TypeField
            End Get
            Set
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property IsBusiness() As Boolean
            Get
                Return Me.IsBusinessField
            End Get
            Set
                ' Boolean Equals compares values: the field starts False, so setting False on a
                ' new instance raises nothing, while setting True raises IsBusiness once.
                If (Me.IsBusinessField.Equals(value) <> true) Then
                    Me.IsBusinessField = value
                    Me.RaisePropertyChanged("IsBusiness")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value)) Then
                    Return
                End If
                Me.FirstNameField = value
                Me.RaisePropertyChanged("FirstName")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property MiddleName() As String
            Get
                Return Me.MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiddleNameField, value)) Then
                    Return
                End If
                Me.MiddleNameField = value
                Me.RaisePropertyChanged("MiddleName")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value)) Then
                    Return
                End If
                Me.LastNameField = value
                Me.RaisePropertyChanged("LastName")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property NamePrefix() As String
            Get
                Return Me.NamePrefixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NamePrefixField, value)) Then
                    Return
                End If
                Me.NamePrefixField = value
                Me.RaisePropertyChanged("NamePrefix")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property NameSuffix() As String
            Get
                Return Me.NameSuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameSuffixField, value)) Then
                    Return
                End If
                Me.NameSuffixField = value
                Me.RaisePropertyChanged("NameSuffix")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value)) Then
                    Return
                End If
                Me.AddressField = value
                Me.RaisePropertyChanged("Address")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value)) Then
                    Return
                End If
                Me.CityField = value
                Me.RaisePropertyChanged("City")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value)) Then
                    Return
                End If
                Me.StateField = value
                Me.RaisePropertyChanged("State")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Zip() As String
            Get
                Return Me.ZipField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZipField, value)) Then
                    Return
                End If
                Me.ZipField = value
                Me.RaisePropertyChanged("Zip")
            End Set
        End Property
        
        ''' <summary>
        ''' BusinessKey and Vesting are plain strings; nothing here ties them to IsBusiness.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property BusinessKey() As String
            Get
                Return Me.BusinessKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BusinessKeyField, value)) Then
                    Return
                End If
                Me.BusinessKeyField = value
                Me.RaisePropertyChanged("BusinessKey")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Vesting() As String
            Get
                Return Me.VestingField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VestingField, value)) Then
                    Return
                End If
                Me.VestingField = value
                Me.RaisePropertyChanged("Vesting")
            End Set
        End Property
        
        ''' <summary>
        ''' Contact fields at Orders 14 to 16 keep whatever text the caller sets, with no trimming
        ''' or validation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property EmailAddress() As String
            Get
                Return Me.EmailAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailAddressField, value)) Then
                    Return
                End If
                Me.EmailAddressField = value
                Me.RaisePropertyChanged("EmailAddress")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property PhoneNumber() As String
            Get
                Return Me.PhoneNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhoneNumberField, value)) Then
                    Return
                End If
                Me.PhoneNumberField = value
                Me.RaisePropertyChanged("PhoneNumber")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property FaxNumber() As String
            Get
                Return Me.FaxNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxNumberField, value)) Then
                    Return
                End If
                Me.FaxNumberField = value
                Me.RaisePropertyChanged("FaxNumber")
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property Notes() As String
            Get
                Return Me.NotesField
            End Get
            Set
                ' Same identity check as the other strings: only a different reference, including
                ' Nothing after text, raises Notes.
                If (Object.ReferenceEquals(Me.NotesField, value)) Then
                    Return
                End If
                Me.NotesField = value
                Me.RaisePropertyChanged("Notes")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter above calls this after storing, so handlers reading the property see the new
        ''' value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
