' Bundles an array of UILetterRequest with two separate arrays of NVPair so that they travel as
' one data contract. Each array property notifies through RaisePropertyChanged only when a
' different array object is assigned.
Imports System.Runtime.Serialization

Namespace WCFAtoms
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<System.Diagnostics.DebuggerStepThroughAttribute()>  _
<System.Runtime.Serialization.DataContractAttribute(Name:="ccLettersAndPairs", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
 System.SerializableAttribute()>  _
Public Class ccLettersAndPairs
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' An array is Nothing when the message omits it, so readers must check for Nothing before
    ''' indexing or looping.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private lettersField() As welteTix.WCFAtoms.UILetterRequest
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private pairs0Field() As welteTix.WCFAtoms.NVPair
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private pairs1Field() As welteTix.WCFAtoms.NVPair
    
    ''' <summary>
    ''' Keeps unknown incoming members for round trips; its setter raises no event.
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
    Public Property letters() As welteTix.WCFAtoms.UILetterRequest()
        Get
            Return Me.lettersField
        End Get
        Set
            ' The test is on array identity, so changing elements inside the current array raises
            ' no event; assign a new array to notify listeners. An empty array replacing Nothing
            ' does raise the event.
            If (Object.ReferenceEquals(Me.lettersField, value) = false) Then
                Me.lettersField = value
                Me.RaisePropertyChanged("letters")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property pairs0() As welteTix.WCFAtoms.NVPair()
        Get
            Return Me.pairs0Field
        End Get
        Set
            ' pairs0 and pairs1 are independent arrays of the same type; nothing here ties their
            ' lengths or contents together.
            If (Object.ReferenceEquals(Me.pairs0Field, value) = false) Then
                Me.pairs0Field = value
                Me.RaisePropertyChanged("pairs0")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property pairs1() As welteTix.WCFAtoms.NVPair()
        Get
            Return Me.pairs1Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.pairs1Field, value) = false) Then
                Me.pairs1Field = value
                Me.RaisePropertyChanged("pairs1")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
