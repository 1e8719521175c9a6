Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization

Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AxisBatches", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model"),  _
     System.SerializableAttribute()>  _
    Public Class AxisBatches
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AxisBatchIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastRefreshDateTimeField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private processedField As Boolean
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AxisBatchID() As Long
            Get
                Return Me.AxisBatchIDField
            End Get
            Set
                If (Me.AxisBatchIDField.Equals(value) <> True) Then
                    Me.AxisBatchIDField = value
                    Me.RaisePropertyChanged("AxisBatchID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchID() As Long
            Get
                Return Me.BatchIDField
            End Get
            Set
                If (Me.BatchIDField.Equals(value) <> True) Then
                    Me.BatchIDField = value
                    Me.RaisePropertyChanged("BatchID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentName() As String
            Get
                Return Me.DocumentNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentNameField, value) <> True) Then
                    Me.DocumentNameField = value
                    Me.RaisePropertyChanged("DocumentName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastRefreshDateTime() As System.Nullable(Of Date)
            Get
                Return Me.LastRefreshDateTimeField
            End Get
            Set
                If (Me.LastRefreshDateTimeField.Equals(value) <> True) Then
                    Me.LastRefreshDateTimeField = value
                    Me.RaisePropertyChanged("LastRefreshDateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                If (Me.processedField.Equals(value) <> True) Then
                    Me.processedField = value
                    Me.RaisePropertyChanged("processed")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemittanceFiles", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model"),  _
     System.SerializableAttribute()>  _
    Public Class RemittanceFiles
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TotalRemitAmountField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ccMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fileNoField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyAddress() As String
            Get
                Return Me.PropertyAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyAddressField, value) <> True) Then
                    Me.PropertyAddressField = value
                    Me.RaisePropertyChanged("PropertyAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TotalRemitAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.TotalRemitAmountField
            End Get
            Set
                If (Me.TotalRemitAmountField.Equals(value) <> True) Then
                    Me.TotalRemitAmountField = value
                    Me.RaisePropertyChanged("TotalRemitAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TrackingNo() As String
            Get
                Return Me.TrackingNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrackingNoField, value) <> True) Then
                    Me.TrackingNoField = value
                    Me.RaisePropertyChanged("TrackingNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ccMasterID() As Long
            Get
                Return Me.ccMasterIDField
            End Get
            Set
                If (Me.ccMasterIDField.Equals(value) <> True) Then
                    Me.ccMasterIDField = value
                    Me.RaisePropertyChanged("ccMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fileNo() As String
            Get
                Return Me.fileNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.fileNoField, value) <> True) Then
                    Me.fileNoField = value
                    Me.RaisePropertyChanged("fileNo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RemittanceHistory", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class RemittanceHistory
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreatedDateTimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NetAmountField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PolicyDocsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RemitAmountField As System.Nullable(Of Decimal)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ccMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emailIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fileNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private orderNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private propertyAddressField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NetAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.NetAmountField
            End Get
            Set
                If (Me.NetAmountField.Equals(value) <> True) Then
                    Me.NetAmountField = value
                    Me.RaisePropertyChanged("NetAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PolicyDocs() As String
            Get
                Return Me.PolicyDocsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PolicyDocsField, value) <> True) Then
                    Me.PolicyDocsField = value
                    Me.RaisePropertyChanged("PolicyDocs")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RemitAmount() As System.Nullable(Of Decimal)
            Get
                Return Me.RemitAmountField
            End Get
            Set
                If (Me.RemitAmountField.Equals(value) <> True) Then
                    Me.RemitAmountField = value
                    Me.RaisePropertyChanged("RemitAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TrackingNumber() As String
            Get
                Return Me.TrackingNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrackingNumberField, value) <> True) Then
                    Me.TrackingNumberField = value
                    Me.RaisePropertyChanged("TrackingNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ccMasterID() As Long
            Get
                Return Me.ccMasterIDField
            End Get
            Set
                If (Me.ccMasterIDField.Equals(value) <> True) Then
                    Me.ccMasterIDField = value
                    Me.RaisePropertyChanged("ccMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property emailID() As String
            Get
                Return Me.emailIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailIDField, value) <> True) Then
                    Me.emailIDField = value
                    Me.RaisePropertyChanged("emailID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fileNo() As String
            Get
                Return Me.fileNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.fileNoField, value) <> True) Then
                    Me.fileNoField = value
                    Me.RaisePropertyChanged("fileNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property orderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.orderNumberField, value) <> True) Then
                    Me.orderNumberField = value
                    Me.RaisePropertyChanged("orderNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BringDown", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class BringDown
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BringDownOrderDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CloseDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyAddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleSearchIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private bringDownOrderedField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ccMasterIDField As Long
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private fileNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private orderIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private partnerNameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BringDownOrderDate() As System.Nullable(Of Date)
            Get
                Return Me.BringDownOrderDateField
            End Get
            Set
                If (Me.BringDownOrderDateField.Equals(value) <> True) Then
                    Me.BringDownOrderDateField = value
                    Me.RaisePropertyChanged("BringDownOrderDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CloseDate() As System.Nullable(Of Date)
            Get
                Return Me.CloseDateField
            End Get
            Set
                If (Me.CloseDateField.Equals(value) <> True) Then
                    Me.CloseDateField = value
                    Me.RaisePropertyChanged("CloseDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PropertyAddress() As String
            Get
                Return Me.PropertyAddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyAddressField, value) <> True) Then
                    Me.PropertyAddressField = value
                    Me.RaisePropertyChanged("PropertyAddress")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TitleSearchID() As Integer
            Get
                Return Me.TitleSearchIDField
            End Get
            Set
                If (Me.TitleSearchIDField.Equals(value) <> True) Then
                    Me.TitleSearchIDField = value
                    Me.RaisePropertyChanged("TitleSearchID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TrackingName() As String
            Get
                Return Me.TrackingNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrackingNameField, value) <> True) Then
                    Me.TrackingNameField = value
                    Me.RaisePropertyChanged("TrackingName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property bringDownOrdered() As Boolean
            Get
                Return Me.bringDownOrderedField
            End Get
            Set
                If (Me.bringDownOrderedField.Equals(value) <> True) Then
                    Me.bringDownOrderedField = value
                    Me.RaisePropertyChanged("bringDownOrdered")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ccMasterID() As Long
            Get
                Return Me.ccMasterIDField
            End Get
            Set
                If (Me.ccMasterIDField.Equals(value) <> True) Then
                    Me.ccMasterIDField = value
                    Me.RaisePropertyChanged("ccMasterID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property fileNo() As String
            Get
                Return Me.fileNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.fileNoField, value) <> True) Then
                    Me.fileNoField = value
                    Me.RaisePropertyChanged("fileNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property orderID() As String
            Get
                Return Me.orderIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.orderIDField, value) <> True) Then
                    Me.orderIDField = value
                    Me.RaisePropertyChanged("orderID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property partnerName() As String
            Get
                Return Me.partnerNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.partnerNameField, value) <> True) Then
                    Me.partnerNameField = value
                    Me.RaisePropertyChanged("partnerName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BringDownResponse", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex"),  _
     System.SerializableAttribute()>  _
    Public Class BringDownResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private bringDownField As BringDown
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> True) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property bringDown() As BringDown
            Get
                Return Me.bringDownField
            End Get
            Set
                If (Object.ReferenceEquals(Me.bringDownField, value) <> True) Then
                    Me.bringDownField = value
                    Me.RaisePropertyChanged("bringDown")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
