' Groups an error text, two jagged arrays of AGENTNET_JACKET_ENDORSEMENT and
' AGENTNET_PRODUCT_SERVICE_FIELD, four Boolean flags and an array of NVPair into one data
' contract. Reference-typed members notify when a different object is assigned, and the flags
' notify when their value changes. Nothing here checks that the error text and the data are set
' consistently with each other.
Imports System.Runtime.Serialization

Namespace WCFAtoms
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
<System.Diagnostics.DebuggerStepThroughAttribute()>  _
<System.Runtime.Serialization.DataContractAttribute(Name:="msTokenJALROVIOJacket", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
 System.SerializableAttribute()>  _
Public Class msTokenJALROVIOJacket
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' endorsements is an array of arrays. Each outer element is its own inner array, which may
    ''' have a different length or be Nothing, so loops must check each inner array before reading
    ''' it. For example, endorsements(0)(2) is the third item of the first inner array.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private endorsementsField()() As welteTix.WCFAtoms.AGENTNET_JACKET_ENDORSEMENT
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private errorField As String
    
    ''' <summary>
    ''' fields has the same jagged shape. Its outer length need not match that of endorsements,
    ''' since nothing here links the two.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private fieldsField()() As welteTix.WCFAtoms.AGENTNET_PRODUCT_SERVICE_FIELD
    
    ''' <summary>
    ''' The four flags default to False when absent from the message, exactly as if False had been
    ''' sent.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isAltFileNoField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isMOFriendlyField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isSigFirmField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private isSigScheduleAField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private pairsField() As welteTix.WCFAtoms.NVPair
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property endorsements() As welteTix.WCFAtoms.AGENTNET_JACKET_ENDORSEMENT()()
        Get
            Return Me.endorsementsField
        End Get
        Set
            ' Only the outer reference is compared. Replacing an inner array, or an item inside
            ' one, within the current outer array raises nothing.
            If (Object.ReferenceEquals(Me.endorsementsField, value) = false) Then
                Me.endorsementsField = value
                Me.RaisePropertyChanged("endorsements")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' error is bracketed because Error is a VB keyword. The wire name and the notification name
    ''' are both error.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property [error]() As String
        Get
            Return Me.errorField
        End Get
        Set
            ' Reference comparison: a new string instance with the same text still stores and
            ' raises the event.
            If (Object.ReferenceEquals(Me.errorField, value) = false) Then
                Me.errorField = value
                Me.RaisePropertyChanged("error")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property fields() As welteTix.WCFAtoms.AGENTNET_PRODUCT_SERVICE_FIELD()()
        Get
            Return Me.fieldsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.fieldsField, value) = false) Then
                Me.fieldsField = value
                Me.RaisePropertyChanged("fields")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isAltFileNo() As Boolean
        Get
            Return Me.isAltFileNoField
        End Get
        Set
            ' Only an actual change between False and True stores the value and notifies.
            If (Me.isAltFileNoField.Equals(value) <> true) Then
                Me.isAltFileNoField = value
                Me.RaisePropertyChanged("isAltFileNo")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isMOFriendly() As Boolean
        Get
            Return Me.isMOFriendlyField
        End Get
        Set
            If (Me.isMOFriendlyField.Equals(value) <> true) Then
                Me.isMOFriendlyField = value
                Me.RaisePropertyChanged("isMOFriendly")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isSigFirm() As Boolean
        Get
            Return Me.isSigFirmField
        End Get
        Set
            If (Me.isSigFirmField.Equals(value) <> true) Then
                Me.isSigFirmField = value
                Me.RaisePropertyChanged("isSigFirm")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property isSigScheduleA() As Boolean
        Get
            Return Me.isSigScheduleAField
        End Get
        Set
            If (Me.isSigScheduleAField.Equals(value) <> true) Then
                Me.isSigScheduleAField = value
                Me.RaisePropertyChanged("isSigScheduleA")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property pairs() As welteTix.WCFAtoms.NVPair()
        Get
            Return Me.pairsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.pairsField, value) = false) Then
                Me.pairsField = value
                Me.RaisePropertyChanged("pairs")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Listeners receive only the changed property's name and must read its new value from the
    ''' sender.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
