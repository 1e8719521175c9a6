' Holds one line of a payoff-style record as a WCF data contract, with amounts, dates, payee
' details and five named fee slots, and raises PropertyChanged on each real change. Every setter
' compares the incoming value with its backing field, stores it, and then raises the event
' carrying the property name. Strings are compared by reference, while Decimal, DateTime, Integer,
' Long and Boolean nullables use value Equals. The class computes nothing from its amounts, so any
' total or balance must be worked out by the caller. Contract members unknown to this type are
' carried in ExtensionData across DataContractSerializer round trips.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace ccLink
''' <summary>
''' The Name and Namespace here must match the service contract. Each DataMember is written under
''' its property name, so renaming a property changes the wire format.
''' </summary>
<Serializable(), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex", Name:="DISCPAYOFF")> _
Public Class DISCPAYOFF
    Inherits Object
    Implements IExtensibleDataObject, INotifyPropertyChanged

#Region "Variables"
	''' <summary>
	''' This field is excluded from binary serialization by NonSerialized, so extension data is lost
	''' when the object is copied through a binary formatter.
	''' </summary>
	<NonSerialized()> _
	Private extensionDataField As ExtensionDataObject
	<OptionalField()> _
	Private ACCOUNTNOField As String
	''' <summary>
	''' The five ADDFEE name and amount pairs are independent members. Nothing here links a name to
	''' its amount or requires both to be set, so each one is assigned and notified on its own.
	''' </summary>
	<OptionalField()> _
	Private ADDFEE1Field As String
	<OptionalField()> _
	Private ADDFEE1AMTField As Decimal?
	<OptionalField()> _
	Private ADDFEE2Field As String
	<OptionalField()> _
	Private ADDFEE2AMTField As Decimal?
	<OptionalField()> _
	Private ADDFEE3Field As String
	<OptionalField()> _
	Private ADDFEE3AMTField As Decimal?
	<OptionalField()> _
	Private ADDFEE4Field As String
	<OptionalField()> _
	Private ADDFEE4AMTField As Decimal?
	<OptionalField()> _
	Private ADDFEE5Field As String
	<OptionalField()> _
	Private ADDFEE5AMTField As Decimal?
	''' <summary>
	''' The nullable amounts let an absent value stay Nothing instead of 0, and OptionalField leaves
	''' them as Nothing when a binary stream omits them.
	''' </summary>
	<OptionalField()> _
	Private AMOUNTField As Decimal?
	<OptionalField()> _
	Private ASOFDATEField As DateTime?
	<OptionalField()> _
	Private BALANCEField As Decimal?
	<OptionalField()> _
	Private CALCULATEDField As Decimal?
	<OptionalField()> _
	Private CCMasterIDField As Long
	<OptionalField()> _
	Private DiscPayoffIDField As Long
	<OptionalField()> _
	Private IDField As Long?
	<OptionalField()> _
	Private ISMORTPAYField As Boolean?
	<OptionalField()> _
	Private LINENOField As Integer?
	<OptionalField()> _
	Private PAIDONDATEField As DateTime?
	<OptionalField()> _
	Private PAYEEADDRSField As String
	<OptionalField()> _
	Private PAYEECODEField As String
	<OptionalField()> _
	Private PAYEENAMEField As String
	<OptionalField()> _
	Private PAYEETYPEField As Integer?
	<OptionalField()> _
	Private PERDIEMField As Decimal?
	<OptionalField()> _
	Private TYPEField As String
	<OptionalField()> _
	Private TYPEKEYField As String
#End Region

#Region "Properties"
	<DataMember()> _
	Public Property ACCOUNTNO As String
		Get
			Return Me.ACCOUNTNOField
		End Get
		Set(value As String)
			' Strings are compared with ReferenceEquals, so a new instance with identical text
			' still raises ACCOUNTNO. Assigning Nothing over Nothing raises nothing.
			If (Object.ReferenceEquals(Me.ACCOUNTNOField, value) <> True) Then
				Me.ACCOUNTNOField = value
				Me.RaisePropertyChanged("ACCOUNTNO")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE1 As String
		Get
			Return Me.ADDFEE1Field
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ADDFEE1Field, value) <> True) Then
				Me.ADDFEE1Field = value
				Me.RaisePropertyChanged("ADDFEE1")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE1AMT As Decimal?
		Get
			Return Me.ADDFEE1AMTField
		End Get
		Set(value As Decimal?)
			' Decimal equality ignores scale. With the field at 25.5, assigning 25.50 counts as no
			' change, so the event is skipped and the stored value keeps scale 1. Assigning 25.51
			' stores it and raises ADDFEE1AMT.
			If (Me.ADDFEE1AMTField.Equals(value) <> True) Then
				Me.ADDFEE1AMTField = value
				Me.RaisePropertyChanged("ADDFEE1AMT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE2 As String
		Get
			Return Me.ADDFEE2Field
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ADDFEE2Field, value) <> True) Then
				Me.ADDFEE2Field = value
				Me.RaisePropertyChanged("ADDFEE2")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE2AMT As Decimal?
		Get
			Return Me.ADDFEE2AMTField
		End Get
		Set(value As Decimal?)
			If (Me.ADDFEE2AMTField.Equals(value) <> True) Then
				Me.ADDFEE2AMTField = value
				Me.RaisePropertyChanged("ADDFEE2AMT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE3 As String
		Get
			Return Me.ADDFEE3Field
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ADDFEE3Field, value) <> True) Then
				Me.ADDFEE3Field = value
				Me.RaisePropertyChanged("ADDFEE3")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE3AMT As Decimal?
		Get
			Return Me.ADDFEE3AMTField
		End Get
		Set(value As Decimal?)
			If (Me.ADDFEE3AMTField.Equals(value) <> True) Then
				Me.ADDFEE3AMTField = value
				Me.RaisePropertyChanged("ADDFEE3AMT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE4 As String
		Get
			Return Me.ADDFEE4Field
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ADDFEE4Field, value) <> True) Then
				Me.ADDFEE4Field = value
				Me.RaisePropertyChanged("ADDFEE4")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE4AMT As Decimal?
		Get
			Return Me.ADDFEE4AMTField
		End Get
		Set(value As Decimal?)
			If (Me.ADDFEE4AMTField.Equals(value) <> True) Then
				Me.ADDFEE4AMTField = value
				Me.RaisePropertyChanged("ADDFEE4AMT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE5 As String
		Get
			Return Me.ADDFEE5Field
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.ADDFEE5Field, value) <> True) Then
				Me.ADDFEE5Field = value
				Me.RaisePropertyChanged("ADDFEE5")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ADDFEE5AMT As Decimal?
		Get
			Return Me.ADDFEE5AMTField
		End Get
		Set(value As Decimal?)
			If (Me.ADDFEE5AMTField.Equals(value) <> True) Then
				Me.ADDFEE5AMTField = value
				Me.RaisePropertyChanged("ADDFEE5AMT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property AMOUNT As Decimal?
		Get
			Return Me.AMOUNTField
		End Get
		Set(value As Decimal?)
			If (Me.AMOUNTField.Equals(value) <> True) Then
				Me.AMOUNTField = value
				Me.RaisePropertyChanged("AMOUNT")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ASOFDATE As DateTime?
		Get
			Return Me.ASOFDATEField
		End Get
		Set(value As DateTime?)
			' DateTime Equals compares ticks and ignores Kind. An instant that differs only in
			' Local versus Utc kind leaves the field, and its Kind, unchanged.
			If (Me.ASOFDATEField.Equals(value) <> True) Then
				Me.ASOFDATEField = value
				Me.RaisePropertyChanged("ASOFDATE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property BALANCE As Decimal?
		Get
			Return Me.BALANCEField
		End Get
		Set(value As Decimal?)
			If (Me.BALANCEField.Equals(value) <> True) Then
				Me.BALANCEField = value
				Me.RaisePropertyChanged("BALANCE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property CALCULATED As Decimal?
		Get
			Return Me.CALCULATEDField
		End Get
		Set(value As Decimal?)
			If (Me.CALCULATEDField.Equals(value) <> True) Then
				Me.CALCULATEDField = value
				Me.RaisePropertyChanged("CALCULATED")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property CCMasterID As Long
		Get
			Return Me.CCMasterIDField
		End Get
		Set(value As Long)
			' CCMasterID and DiscPayoffID are non-nullable, so a record built without them reads
			' as 0 rather than Nothing.
			If (Me.CCMasterIDField.Equals(value) <> True) Then
				Me.CCMasterIDField = value
				Me.RaisePropertyChanged("CCMasterID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property DiscPayoffID As Long
		Get
			Return Me.DiscPayoffIDField
		End Get
		Set(value As Long)
			If (Me.DiscPayoffIDField.Equals(value) <> True) Then
				Me.DiscPayoffIDField = value
				Me.RaisePropertyChanged("DiscPayoffID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ID As Long?
		Get
			Return Me.IDField
		End Get
		Set(value As Long?)
			' Nullable Long Equals treats Nothing as equal only to Nothing. Setting 0 over Nothing
			' raises the event.
			If (Me.IDField.Equals(value) <> True) Then
				Me.IDField = value
				Me.RaisePropertyChanged("ID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property ISMORTPAY As Boolean?
		Get
			Return Me.ISMORTPAYField
		End Get
		Set(value As Boolean?)
			If (Me.ISMORTPAYField.Equals(value) <> True) Then
				Me.ISMORTPAYField = value
				Me.RaisePropertyChanged("ISMORTPAY")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property LINENO As Integer?
		Get
			Return Me.LINENOField
		End Get
		Set(value As Integer?)
			' Same nullable pattern as the other numbers: only a change of value, or a change
			' between Nothing and a value, raises LINENO.
			If (Me.LINENOField.Equals(value) <> True) Then
				Me.LINENOField = value
				Me.RaisePropertyChanged("LINENO")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAIDONDATE As DateTime?
		Get
			Return Me.PAIDONDATEField
		End Get
		Set(value As DateTime?)
			If (Me.PAIDONDATEField.Equals(value) <> True) Then
				Me.PAIDONDATEField = value
				Me.RaisePropertyChanged("PAIDONDATE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAYEEADDRS As String
		Get
			Return Me.PAYEEADDRSField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.PAYEEADDRSField, value) <> True) Then
				Me.PAYEEADDRSField = value
				Me.RaisePropertyChanged("PAYEEADDRS")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAYEECODE As String
		Get
			Return Me.PAYEECODEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.PAYEECODEField, value) <> True) Then
				Me.PAYEECODEField = value
				Me.RaisePropertyChanged("PAYEECODE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAYEENAME As String
		Get
			Return Me.PAYEENAMEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.PAYEENAMEField, value) <> True) Then
				Me.PAYEENAMEField = value
				Me.RaisePropertyChanged("PAYEENAME")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAYEETYPE As Integer?
		Get
			Return Me.PAYEETYPEField
		End Get
		Set(value As Integer?)
			If (Me.PAYEETYPEField.Equals(value) <> True) Then
				Me.PAYEETYPEField = value
				Me.RaisePropertyChanged("PAYEETYPE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PERDIEM As Decimal?
		Get
			Return Me.PERDIEMField
		End Get
		Set(value As Decimal?)
			If (Me.PERDIEMField.Equals(value) <> True) Then
				Me.PERDIEMField = value
				Me.RaisePropertyChanged("PERDIEM")
			End If
		End Set
	End Property

	''' <summary>
	''' The brackets escape the keyword Type so it can be used as a property name. The wire member
	''' and the event argument are both the plain text TYPE.
	''' </summary>
	<DataMember()> _
	Public Property [TYPE] As String
		Get
			Return Me.TYPEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.TYPEField, value) <> True) Then
				Me.TYPEField = value
				Me.RaisePropertyChanged("TYPE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property TYPEKEY As String
		Get
			Return Me.TYPEKEYField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.TYPEKEYField, value) <> True) Then
				Me.TYPEKEYField = value
				Me.RaisePropertyChanged("TYPEKEY")
			End If
		End Set
	End Property

    ''' <summary>
    ''' The serializer fills this during deserialization and reads it back when writing. Its setter
    ''' raises no change event, unlike the data properties.
    ''' </summary>
    Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' The event is raised for the DataMember setters only, and never for ExtensionData.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
#End Region

#Region "Methods"
    ''' <summary>
    ''' A new PropertyChangedEventArgs is created on each call. RaiseEvent skips the call when no
    ''' handler is attached, so setters on an unobserved object only pay for the comparison and the
    ''' assignment.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
End Namespace
