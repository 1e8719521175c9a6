' Wraps an error text, one UIField and an array of UIField in a single data contract. The single
' field and the array are separate members, and any combination of them may be set.
Imports System.Runtime.Serialization

Namespace WCFAtoms
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<System.Diagnostics.DebuggerStepThroughAttribute()>  _
<System.Runtime.Serialization.DataContractAttribute(Name:="msTokenUIField", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
 System.SerializableAttribute()>  _
Public Class msTokenUIField
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private errorField As String
    
    ''' <summary>
    ''' uifield holds a reference to a UIField object. Edits made through that object raise that
    ''' UIField's own PropertyChanged, not this one's.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private uifieldField As welteTix.WCFAtoms.UIField
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private uifieldsField() As welteTix.WCFAtoms.UIField
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property [error]() As String
        Get
            Return Me.errorField
        End Get
        Set
            If (Object.ReferenceEquals(Me.errorField, value) = false) Then
                Me.errorField = value
                Me.RaisePropertyChanged("error")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property uifield() As welteTix.WCFAtoms.UIField
        Get
            Return Me.uifieldField
        End Get
        Set
            ' Only assigning a different UIField instance notifies here. Reassigning the same
            ' instance after changing its properties raises nothing.
            If (Object.ReferenceEquals(Me.uifieldField, value) = false) Then
                Me.uifieldField = value
                Me.RaisePropertyChanged("uifield")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property uifields() As welteTix.WCFAtoms.UIField()
        Get
            Return Me.uifieldsField
        End Get
        Set
            ' The same identity test applies to the array, so editing its elements in place raises
            ' no event.
            If (Object.ReferenceEquals(Me.uifieldsField, value) = false) Then
                Me.uifieldsField = value
                Me.RaisePropertyChanged("uifields")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
