' Carries the description of one form field between a WCF service and this client as a data
' contract, with one property for each element on the wire. Each property reads and writes a
' private backing field. Each setter compares the incoming value with the stored one, and only on
' a change stores it and calls RaisePropertyChanged with the property's own name, which fires
' PropertyChanged to any subscribers. Strings are compared by reference, while Boolean and Integer
' values are compared by value. Incoming members that the contract does not know are kept in
' ExtensionData, so they survive a read-and-write round trip.
Imports System.Runtime.Serialization

Namespace WCFAtoms
''' <summary>
''' The debugger steps over everything in this class, so stepping into a property accessor passes
''' straight through it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<System.Diagnostics.DebuggerStepThroughAttribute()>  _
<System.Runtime.Serialization.DataContractAttribute(Name:="UIField", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
 System.SerializableAttribute()>  _
Public Class UIField
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds the elements of an incoming message that match no data member, so that writing this
    ''' object back out sends them again. It is left out of field-based serialization and is not
    ''' itself a data member.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets field-based deserialization accept a stream that lacks this field,
    ''' leaving it at its default. The same attribute is repeated on every backing field below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private childrenField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private cssclassField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private editTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private fieldDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private fieldNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private fieldTextField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private fieldTypeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private groupNameField As String
    
    ''' <summary>
    ''' Boolean and Integer backing fields default to False and 0. A message that omits them
    ''' therefore reads the same as one that sends False or 0 explicitly.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isCheckedField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isEnabledField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isEndLineField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isMultiLineField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isRequiredField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isSameLineField As Boolean
    
    ''' <summary>
    ''' max, maxlength, min, size and step have no range checks here. Any Integer is stored as sent,
    ''' including a negative one or a min larger than max.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private maxField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private maxlengthField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private minField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoDepthField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoNamespacesField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoSchemaField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoValueField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoXLinksField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private mismoXSIField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private patternField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private sizeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private stepField As Integer
    
    ''' <summary>
    ''' The serializer fills and reads ExtensionData itself. Its setter stores whatever it is given
    ''' and, unlike the data members, raises no PropertyChanged.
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
    ''' With no explicit Name, the element name on the wire is the property name exactly as written,
    ''' lowercase first letter included, so renaming a property breaks the contract. With no Order
    ''' set, members are written in alphabetical order.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property children() As String
        Get
            Return Me.childrenField
        End Get
        Set
            ' ReferenceEquals compares string instances, not their text. If the field holds a
            ' string built at run time and an equal string from another source is assigned, the
            ' new one is stored and the event still fires. Assigning the identical instance, or
            ' Nothing over Nothing, does nothing.
            If (Object.ReferenceEquals(Me.childrenField, value) = false) Then
                Me.childrenField = value
                ' The name passed must equal the property name exactly, because listeners match on
                ' it. Every setter below follows this same compare, store, notify pattern.
                Me.RaisePropertyChanged("children")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property cssclass() As String
        Get
            Return Me.cssclassField
        End Get
        Set
            If (Object.ReferenceEquals(Me.cssclassField, value) = false) Then
                Me.cssclassField = value
                Me.RaisePropertyChanged("cssclass")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property editType() As String
        Get
            Return Me.editTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.editTypeField, value) = false) Then
                Me.editTypeField = value
                Me.RaisePropertyChanged("editType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property fieldDescription() As String
        Get
            Return Me.fieldDescriptionField
        End Get
        Set
            If (Object.ReferenceEquals(Me.fieldDescriptionField, value) = false) Then
                Me.fieldDescriptionField = value
                Me.RaisePropertyChanged("fieldDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property fieldName() As String
        Get
            Return Me.fieldNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.fieldNameField, value) = false) Then
                Me.fieldNameField = value
                Me.RaisePropertyChanged("fieldName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property fieldText() As String
        Get
            Return Me.fieldTextField
        End Get
        Set
            If (Object.ReferenceEquals(Me.fieldTextField, value) = false) Then
                Me.fieldTextField = value
                Me.RaisePropertyChanged("fieldText")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property fieldType() As String
        Get
            Return Me.fieldTypeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.fieldTypeField, value) = false) Then
                Me.fieldTypeField = value
                Me.RaisePropertyChanged("fieldType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property groupName() As String
        Get
            Return Me.groupNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.groupNameField, value) = false) Then
                Me.groupNameField = value
                Me.RaisePropertyChanged("groupName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isChecked() As Boolean
        Get
            Return Me.isCheckedField
        End Get
        Set
            ' Value comparison: setting isChecked to True when it is already True is a no-op and
            ' raises no event. Only a real flip between False and True stores and notifies.
            If (Me.isCheckedField.Equals(value) <> true) Then
                Me.isCheckedField = value
                Me.RaisePropertyChanged("isChecked")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isEnabled() As Boolean
        Get
            Return Me.isEnabledField
        End Get
        Set
            If (Me.isEnabledField.Equals(value) <> true) Then
                Me.isEnabledField = value
                Me.RaisePropertyChanged("isEnabled")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isEndLine() As Boolean
        Get
            Return Me.isEndLineField
        End Get
        Set
            If (Me.isEndLineField.Equals(value) <> true) Then
                Me.isEndLineField = value
                Me.RaisePropertyChanged("isEndLine")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isMultiLine() As Boolean
        Get
            Return Me.isMultiLineField
        End Get
        Set
            If (Me.isMultiLineField.Equals(value) <> true) Then
                Me.isMultiLineField = value
                Me.RaisePropertyChanged("isMultiLine")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isRequired() As Boolean
        Get
            Return Me.isRequiredField
        End Get
        Set
            If (Me.isRequiredField.Equals(value) <> true) Then
                Me.isRequiredField = value
                Me.RaisePropertyChanged("isRequired")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isSameLine() As Boolean
        Get
            Return Me.isSameLineField
        End Get
        Set
            If (Me.isSameLineField.Equals(value) <> true) Then
                Me.isSameLineField = value
                Me.RaisePropertyChanged("isSameLine")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property max() As Integer
        Get
            Return Me.maxField
        End Get
        Set
            ' Integer.Equals compares values. Setting max from 10 to 10 raises nothing, while 10
            ' to 11 stores 11 and raises PropertyChanged with the name max.
            If (Me.maxField.Equals(value) <> true) Then
                Me.maxField = value
                Me.RaisePropertyChanged("max")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property maxlength() As Integer
        Get
            Return Me.maxlengthField
        End Get
        Set
            If (Me.maxlengthField.Equals(value) <> true) Then
                Me.maxlengthField = value
                Me.RaisePropertyChanged("maxlength")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property min() As Integer
        Get
            Return Me.minField
        End Get
        Set
            If (Me.minField.Equals(value) <> true) Then
                Me.minField = value
                Me.RaisePropertyChanged("min")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoDepth() As String
        Get
            Return Me.mismoDepthField
        End Get
        Set
            ' Uses the same reference test as the other strings. The value is stored exactly as
            ' received, with no parsing or validation here.
            If (Object.ReferenceEquals(Me.mismoDepthField, value) = false) Then
                Me.mismoDepthField = value
                Me.RaisePropertyChanged("mismoDepth")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoNamespaces() As String
        Get
            Return Me.mismoNamespacesField
        End Get
        Set
            If (Object.ReferenceEquals(Me.mismoNamespacesField, value) = false) Then
                Me.mismoNamespacesField = value
                Me.RaisePropertyChanged("mismoNamespaces")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoSchema() As String
        Get
            Return Me.mismoSchemaField
        End Get
        Set
            If (Object.ReferenceEquals(Me.mismoSchemaField, value) = false) Then
                Me.mismoSchemaField = value
                Me.RaisePropertyChanged("mismoSchema")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoValue() As String
        Get
            Return Me.mismoValueField
        End Get
        Set
            If (Object.ReferenceEquals(Me.mismoValueField, value) = false) Then
                Me.mismoValueField = value
                Me.RaisePropertyChanged("mismoValue")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoXLinks() As String
        Get
            Return Me.mismoXLinksField
        End Get
        Set
            If (Object.ReferenceEquals(Me.mismoXLinksField, value) = false) Then
                Me.mismoXLinksField = value
                Me.RaisePropertyChanged("mismoXLinks")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property mismoXSI() As String
        Get
            Return Me.mismoXSIField
        End Get
        Set
            If (Object.ReferenceEquals(Me.mismoXSIField, value) = false) Then
                Me.mismoXSIField = value
                Me.RaisePropertyChanged("mismoXSI")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' pattern is held as plain text; nothing in this class compiles or applies it.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property pattern() As String
        Get
            Return Me.patternField
        End Get
        Set
            If (Object.ReferenceEquals(Me.patternField, value) = false) Then
                Me.patternField = value
                Me.RaisePropertyChanged("pattern")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property size() As Integer
        Get
            Return Me.sizeField
        End Get
        Set
            If (Me.sizeField.Equals(value) <> true) Then
                Me.sizeField = value
                Me.RaisePropertyChanged("size")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' step is bracketed because Step is a VB keyword. The brackets are not part of the name, so
    ''' both the wire element and the notification use step.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property [step]() As Integer
        Get
            Return Me.stepField
        End Get
        Set
            If (Me.stepField.Equals(value) <> true) Then
                Me.stepField = value
                Me.RaisePropertyChanged("step")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers run synchronously on the thread that calls a setter. During deserialization the
    ''' serializer calls the setters on a new instance, which has no subscribers at that point.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so that derived types can raise notifications for their own properties.
    ''' RaiseEvent does nothing when no handler is attached, so notifying with no subscribers has no
    ''' effect.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
