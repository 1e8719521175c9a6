' Four data contract classes carry requests and results across WCF-style serialization: msToken is
' a flat record of strings, a Date, a Guid and byte arrays; msTokenAtoms and msTokenClient each
' wrap one item, an array of items and an error string; Atom holds identifiers, ordering numbers
' and a set of nullable typed value fields next to an integer VType. Every class follows the same
' pattern. Values live in private backing fields. DataMember properties expose those fields, and
' each setter raises PropertyChanged only when its equality test says the value changed.
' ExtensionData keeps unrecognized incoming members so they survive a read-then-write round trip.
' No class calls another; they are linked only through field types, since msTokenAtoms holds Atom
' instances and msTokenClient holds CLIENT instances.
Imports System
Imports System.Runtime.Serialization

Namespace WCFAtoms
    
    ''' <summary>
    ''' msToken is serializable two ways: as a data contract through DataContractAttribute, and
    ''' through formatter-based serialization because of SerializableAttribute. Its DataMembers are
    ''' not marked required, so a message that leaves out a member deserializes with that field at
    ''' its type default, for example Nothing for strings and byte arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msToken", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class msToken
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of formatter-based serialization. It is filled and
        ''' read only by the data contract serializer through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, leaving it at its default instead of failing. Every other backing field in the
        ''' file carries the same attribute for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CommandField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        ''' <summary>
        ''' Expiration is a value type, so it is never Nothing. When the member is absent, it holds
        ''' the default Date value rather than an "unset" marker.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExpirationField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocalPathField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultsField As String
        
        ''' <summary>
        ''' ResultsBinary stores the caller's array reference directly; no copy is made on set or
        ''' get.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultsBinaryField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultsDescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultsNumberField As String
        
        ''' <summary>
        ''' SpecialGuid is also a value type. When the member is absent, it is Guid.Empty, not
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SpecialGuidField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TokenField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserNameField As String
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so setters can raise this
        ''' event unconditionally, with no null check.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' On read, the data contract serializer places members it does not recognize here, and on
        ''' write it emits them again, so extra fields from a peer are not dropped when this object
        ''' is sent back. Unlike the other setters, this one raises no PropertyChanged.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Args() As String
            Get
                Return Me.ArgsField
            End Get
            Set
                ' The comparison is by reference, not by text. Assigning a different String
                ' instance with the same characters still stores it and raises PropertyChanged,
                ' while assigning the same instance, or Nothing over Nothing, does neither.
                If (Object.ReferenceEquals(Me.ArgsField, value) <> true) Then
                    Me.ArgsField = value
                    Me.RaisePropertyChanged("Args")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Command() As String
            Get
                Return Me.CommandField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CommandField, value) <> true) Then
                    Me.CommandField = value
                    Me.RaisePropertyChanged("Command")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyId() As String
            Get
                Return Me.CompanyIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyIdField, value) <> true) Then
                    Me.CompanyIdField = value
                    Me.RaisePropertyChanged("CompanyId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Expiration() As Date
            Get
                Return Me.ExpirationField
            End Get
            Set
                ' Date.Equals compares ticks only. A value with the same ticks but a different
                ' Kind counts as equal, so the field keeps its old Kind and no event is raised.
                If (Me.ExpirationField.Equals(value) <> true) Then
                    Me.ExpirationField = value
                    Me.RaisePropertyChanged("Expiration")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LocalPath() As String
            Get
                Return Me.LocalPathField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LocalPathField, value) <> true) Then
                    Me.LocalPathField = value
                    Me.RaisePropertyChanged("LocalPath")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                ' Same reference test as the other string setters: only a different instance,
                ' including Nothing replacing a string, raises "Password".
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Results() As String
            Get
                Return Me.ResultsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultsField, value) <> true) Then
                    Me.ResultsField = value
                    Me.RaisePropertyChanged("Results")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultsBinary() As Byte()
            Get
                Return Me.ResultsBinaryField
            End Get
            Set
                ' Arrays are compared by reference, so changing bytes inside the currently stored
                ' array raises no event. Only assigning a different array object, or Nothing,
                ' notifies listeners.
                If (Object.ReferenceEquals(Me.ResultsBinaryField, value) <> true) Then
                    Me.ResultsBinaryField = value
                    Me.RaisePropertyChanged("ResultsBinary")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultsDescription() As String
            Get
                Return Me.ResultsDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultsDescriptionField, value) <> true) Then
                    Me.ResultsDescriptionField = value
                    Me.RaisePropertyChanged("ResultsDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ResultsNumber() As String
            Get
                Return Me.ResultsNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultsNumberField, value) <> true) Then
                    Me.ResultsNumberField = value
                    Me.RaisePropertyChanged("ResultsNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SpecialGuid() As System.Guid
            Get
                Return Me.SpecialGuidField
            End Get
            Set
                ' Guid.Equals compares by value, so assigning an equal Guid built separately
                ' raises nothing.
                If (Me.SpecialGuidField.Equals(value) <> true) Then
                    Me.SpecialGuidField = value
                    Me.RaisePropertyChanged("SpecialGuid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Token() As String
            Get
                Return Me.TokenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TokenField, value) <> true) Then
                    Me.TokenField = value
                    Me.RaisePropertyChanged("Token")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserName() As String
            Get
                Return Me.UserNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserNameField, value) <> true) Then
                    Me.UserNameField = value
                    Me.RaisePropertyChanged("UserName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter funnels through here with its own property name as a literal string. The
        ''' literal must match the property name exactly, for example "ResultsNumber", or listeners
        ''' that filter by name will miss the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' msTokenAtoms can carry one Atom in atom, several in atoms, or an error text. The class does
    ''' not enforce which of these is populated, so callers may find any combination set, or none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msTokenAtoms", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class msTokenAtoms
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' atomField holds a reference to an Atom that raises its own PropertyChanged. Edits made
        ''' inside that Atom are not reported by this container.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private atomField As Atom
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private atomsField() As Atom
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property atom() As Atom
            Get
                Return Me.atomField
            End Get
            Set
                ' Replacing the held Atom with a different object raises "atom" even if the two
                ' have identical contents. Reassigning the same object does not.
                If (Object.ReferenceEquals(Me.atomField, value) <> true) Then
                    Me.atomField = value
                    Me.RaisePropertyChanged("atom")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property atoms() As Atom()
            Get
                Return Me.atomsField
            End Get
            Set
                ' Reference comparison again: replacing elements inside the existing array goes
                ' unnoticed here. Only assigning a new array raises "atoms".
                If (Object.ReferenceEquals(Me.atomsField, value) <> true) Then
                    Me.atomsField = value
                    Me.RaisePropertyChanged("atoms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The name is bracketed because Error is a VB keyword. The contract member and the
        ''' notification name are both the plain lowercase "error".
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Atom pairs identifiers (AtomID, ParentID), two Long counters (Seed, pSequence) and a
    ''' Description with many optional typed value fields and an integer VType. Nothing in this
    ''' class links VType to which value field is filled; any number of them may be set at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Atom", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class Atom
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' AtomID and ParentID are value-type Guids, so an absent member yields Guid.Empty rather
        ''' than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AtomIDField As System.Guid
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParentIDField As System.Guid
        
        ''' <summary>
        ''' Seed and pSequence are plain Longs, so a missing member reads back as 0, which cannot be
        ''' told apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SeedField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VBlobField() As Byte
        
        ''' <summary>
        ''' The V-prefixed scalar fields are Nullable, so absence is Nothing and stays distinct from
        ''' 0 or False. This differs from Seed, VType and pSequence.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VBoolField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VDateTimeField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VFloatField As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VGuidField As System.Nullable(Of System.Guid)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VIntField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VLongField As System.Nullable(Of Long)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VMISMOReqField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VMISMORespField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VStringField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VStringMaxField As String
        
        ''' <summary>
        ''' VTimeStamp, VBlob and VMISMOResp are byte arrays with the same reference-based change
        ''' test as the other arrays in this file.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VTimeStampField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VTypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VXMLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private pSequenceField As Long
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AtomID() As System.Guid
            Get
                Return Me.AtomIDField
            End Get
            Set
                ' A value comparison on Guid means a new but equal AtomID raises no event.
                If (Me.AtomIDField.Equals(value) <> true) Then
                    Me.AtomIDField = value
                    Me.RaisePropertyChanged("AtomID")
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ParentID() As System.Guid
            Get
                Return Me.ParentIDField
            End Get
            Set
                If (Me.ParentIDField.Equals(value) <> true) Then
                    Me.ParentIDField = value
                    Me.RaisePropertyChanged("ParentID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Seed() As Long
            Get
                Return Me.SeedField
            End Get
            Set
                ' Long.Equals compares by value, so setting Seed from 5 to 5 is ignored, while 5
                ' to 6 stores and raises "Seed".
                If (Me.SeedField.Equals(value) <> true) Then
                    Me.SeedField = value
                    Me.RaisePropertyChanged("Seed")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VBlob() As Byte()
            Get
                Return Me.VBlobField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VBlobField, value) <> true) Then
                    Me.VBlobField = value
                    Me.RaisePropertyChanged("VBlob")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VBool() As System.Nullable(Of Boolean)
            Get
                Return Me.VBoolField
            End Get
            Set
                ' Nullable.Equals treats Nothing as equal only to Nothing. Going from Nothing to
                ' False stores the value and raises "VBool", while False to False does not.
                If (Me.VBoolField.Equals(value) <> true) Then
                    Me.VBoolField = value
                    Me.RaisePropertyChanged("VBool")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VDateTime() As System.Nullable(Of Date)
            Get
                Return Me.VDateTimeField
            End Get
            Set
                ' The tick-only Date comparison applies inside the Nullable as well. Moving from
                ' Nothing to a value raises, but changing only the Kind of an existing value does
                ' not.
                If (Me.VDateTimeField.Equals(value) <> true) Then
                    Me.VDateTimeField = value
                    Me.RaisePropertyChanged("VDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VFloat() As System.Nullable(Of Double)
            Get
                Return Me.VFloatField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning NaN
                ' over NaN, or -0.0 over 0.0, raises nothing and leaves the stored value as it
                ' was.
                If (Me.VFloatField.Equals(value) <> true) Then
                    Me.VFloatField = value
                    Me.RaisePropertyChanged("VFloat")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VGuid() As System.Nullable(Of System.Guid)
            Get
                Return Me.VGuidField
            End Get
            Set
                If (Me.VGuidField.Equals(value) <> true) Then
                    Me.VGuidField = value
                    Me.RaisePropertyChanged("VGuid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VInt() As System.Nullable(Of Integer)
            Get
                Return Me.VIntField
            End Get
            Set
                ' Going from Nothing to 0 counts as a change and raises "VInt", because Nothing
                ' and 0 are different Nullable states.
                If (Me.VIntField.Equals(value) <> true) Then
                    Me.VIntField = value
                    Me.RaisePropertyChanged("VInt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VLong() As System.Nullable(Of Long)
            Get
                Return Me.VLongField
            End Get
            Set
                If (Me.VLongField.Equals(value) <> true) Then
                    Me.VLongField = value
                    Me.RaisePropertyChanged("VLong")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VMISMOReq() As String
            Get
                Return Me.VMISMOReqField
            End Get
            Set
                ' String reference comparison, as elsewhere: equal text held in a new instance
                ' still raises "VMISMOReq".
                If (Object.ReferenceEquals(Me.VMISMOReqField, value) <> true) Then
                    Me.VMISMOReqField = value
                    Me.RaisePropertyChanged("VMISMOReq")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VMISMOResp() As Byte()
            Get
                Return Me.VMISMORespField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VMISMORespField, value) <> true) Then
                    Me.VMISMORespField = value
                    Me.RaisePropertyChanged("VMISMOResp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VString() As String
            Get
                Return Me.VStringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VStringField, value) <> true) Then
                    Me.VStringField = value
                    Me.RaisePropertyChanged("VString")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VStringMax() As String
            Get
                Return Me.VStringMaxField
            End Get
            Set
                ' VStringMax has the same type and change rule as VString. Nothing here limits or
                ' checks the length of either one.
                If (Object.ReferenceEquals(Me.VStringMaxField, value) <> true) Then
                    Me.VStringMaxField = value
                    Me.RaisePropertyChanged("VStringMax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VTimeStamp() As Byte()
            Get
                Return Me.VTimeStampField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VTimeStampField, value) <> true) Then
                    Me.VTimeStampField = value
                    Me.RaisePropertyChanged("VTimeStamp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VType() As Integer
            Get
                Return Me.VTypeField
            End Get
            Set
                ' VType is a plain Integer that defaults to 0 when absent. The setter compares by
                ' value, so only a different number raises "VType".
                If (Me.VTypeField.Equals(value) <> true) Then
                    Me.VTypeField = value
                    Me.RaisePropertyChanged("VType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VXML() As String
            Get
                Return Me.VXMLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VXMLField, value) <> true) Then
                    Me.VXMLField = value
                    Me.RaisePropertyChanged("VXML")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property pSequence() As Long
            Get
                Return Me.pSequenceField
            End Get
            Set
                ' Value comparison on Long: pSequence raises only when the number actually
                ' changes.
                If (Me.pSequenceField.Equals(value) <> true) Then
                    Me.pSequenceField = value
                    Me.RaisePropertyChanged("pSequence")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Atom's own notification helper, used by all of its setters. Listeners on an msTokenAtoms
        ''' container do not receive these events.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' msTokenClient mirrors msTokenAtoms with CLIENT in place of Atom: a single client, an array
    ''' of clients, and an error string. No rule ties these three together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="msTokenClient", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
     System.SerializableAttribute()>  _
    Public Class msTokenClient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private clientField As CLIENT
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private clientsField() As CLIENT
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private errorField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property client() As CLIENT
            Get
                Return Me.clientField
            End Get
            Set
                ' Reference comparison: a different CLIENT object raises "client" even with equal
                ' contents, and changes inside the held object are not reported here.
                If (Object.ReferenceEquals(Me.clientField, value) <> true) Then
                    Me.clientField = value
                    Me.RaisePropertyChanged("client")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property clients() As CLIENT()
            Get
                Return Me.clientsField
            End Get
            Set
                ' Assigning a new array raises "clients", but editing elements of the existing
                ' array does not.
                If (Object.ReferenceEquals(Me.clientsField, value) <> true) Then
                    Me.clientsField = value
                    Me.RaisePropertyChanged("clients")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                ' The error text uses the same reference-based test as every string setter. The
                ' event name is the lowercase "error" to match the property.
                If (Object.ReferenceEquals(Me.errorField, value) <> true) Then
                    Me.errorField = value
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected so that a derived class can raise notifications for members it adds, using the
        ''' same sender and argument shape.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
