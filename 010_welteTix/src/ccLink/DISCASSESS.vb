' Carries one record of contract data between service and client, with change notification. The
' setters follow the same pattern used across this namespace. Strings are compared by reference
' and nullable values with Equals, and the event is raised only after the field has been updated.
' Unknown contract members are kept in ExtensionData.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace ccLink
<Serializable(), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex", Name:="DISCASSESS")> _
Public Class DISCASSESS
    Inherits Object
    Implements IExtensibleDataObject, INotifyPropertyChanged

#Region "Variables"
	<NonSerialized()> _
	Private extensionDataField As ExtensionDataObject
	<OptionalField()> _
	Private ASSESSKEYField As String
	<OptionalField()> _
	Private ASSESSNAMEField As String
	<OptionalField()> _
	Private CCMasterIDField As Long
	<OptionalField()> _
	Private DiscCassesIDField As Long
	''' <summary>
	''' Unlike DiscCassesID and CCMasterID, which default to 0, this ID is nullable, so an absent
	''' value stays Nothing and stays distinct from 0.
	''' </summary>
	<OptionalField()> _
	Private IDField As Long?
	<OptionalField()> _
	Private ISESCROWField As Boolean?
	<OptionalField()> _
	Private ISSOMEField As Boolean?
#End Region

#Region "Properties"
	<DataMember()> _
	Public Property ASSESSKEY As String
		Get
			Return Me.ASSESSKEYField
		End Get
		Set(value As String)
			' Assigning an equal string held in a different instance still raises ASSESSKEY,
			' because only references are compared.
			If (Object.ReferenceEquals(Me.ASSESSKEYField, value) <> True) Then
				Me.ASSESSKEYField = value
				Me.RaisePropertyChanged("ASSESSKEY")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ASSESSNAME As String
		Get
			Return Me.ASSESSNAMEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ASSESSNAMEField, value) <> True) Then
				Me.ASSESSNAMEField = value
				Me.RaisePropertyChanged("ASSESSNAME")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property CCMasterID As Long
		Get
			Return Me.CCMasterIDField
		End Get
		Set(value As Long)
			If (Me.CCMasterIDField.Equals(value) <> True) Then
				Me.CCMasterIDField = value
				Me.RaisePropertyChanged("CCMasterID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property DiscCassesID As Long
		Get
			Return Me.DiscCassesIDField
		End Get
		Set(value As Long)
			If (Me.DiscCassesIDField.Equals(value) <> True) Then
				Me.DiscCassesIDField = value
				Me.RaisePropertyChanged("DiscCassesID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ID As Long?
		Get
			Return Me.IDField
		End Get
		Set(value As Long?)
			If (Me.IDField.Equals(value) <> True) Then
				Me.IDField = value
				Me.RaisePropertyChanged("ID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ISESCROW As Boolean?
		Get
			Return Me.ISESCROWField
		End Get
		Set(value As Boolean?)
			' For a nullable Boolean, Nothing, False and True are three distinct states. Going
			' from Nothing to False raises the event, while assigning False over False does not.
			If (Me.ISESCROWField.Equals(value) <> True) Then
				Me.ISESCROWField = value
				Me.RaisePropertyChanged("ISESCROW")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ISSOME As Boolean?
		Get
			Return Me.ISSOMEField
		End Get
		Set(value As Boolean?)
			If (Me.ISSOMEField.Equals(value) <> True) Then
				Me.ISSOMEField = value
				Me.RaisePropertyChanged("ISSOME")
			End If
		End Set
	End Property

    Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
#End Region

#Region "Methods"
    ''' <summary>
    ''' Subclasses may call this to notify handlers. The name passed must match the property name
    ''' exactly for handlers that filter on it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
End Namespace
