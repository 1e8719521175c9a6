' Holds one record as a WCF data contract that the DataContractSerializer reads and writes through
' the public properties, and it raises PropertyChanged whenever a setter stores a different value.
' Each property wraps a private backing field. Its setter compares the incoming value with the
' field, assigns it, and only then calls RaisePropertyChanged, so handlers already see the new
' value. Data members the contract does not know about are kept in ExtensionData, so they can be
' sent back on a later serialization. Nothing checks the values or how one field relates to
' another.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace ccLink
''' <summary>
''' The contract Name and Namespace set the wire identity, and they must match the service side for
''' deserialization to succeed. The DataMember properties have no explicit Name, so renaming a
''' property also renames its element on the wire.
''' </summary>
<Serializable(), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), DataContract([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex", Name:="DEED")> _
Public Class DEED
    Inherits Object
    Implements IExtensibleDataObject, INotifyPropertyChanged

#Region "Variables"
	''' <summary>
	''' This field is skipped by Serializable-style formatters, so unknown contract data survives
	''' only DataContractSerializer round trips and not a binary copy of the object.
	''' </summary>
	<NonSerialized()> _
	Private extensionDataField As ExtensionDataObject
	''' <summary>
	''' OptionalField lets a binary stream that lacks this field still deserialize. The field then
	''' keeps its default: Nothing for strings and nullables, and 0 for Long.
	''' </summary>
	<OptionalField()> _
	Private ADDRESSField As String
	<OptionalField()> _
	Private BOOKPAGEField As String
	''' <summary>
	''' This field is a plain Long rather than a nullable one, so an absent value reads as 0 and
	''' cannot be told apart from a real 0.
	''' </summary>
	<OptionalField()> _
	Private CCMasterIDField As Long
	<OptionalField()> _
	Private CONSIDERField As Decimal?
	<OptionalField()> _
	Private DOCNUMBERField As String
	<OptionalField()> _
	Private DeedsIDField As Long
	<OptionalField()> _
	Private GRANTEEField As String
	<OptionalField()> _
	Private GRANTORField As String
	<OptionalField()> _
	Private IDENTIFYField As Integer?
	<OptionalField()> _
	Private INSTRDATEField As DateTime?
	<OptionalField()> _
	Private MANOFTITLEField As String
	<OptionalField()> _
	Private OTHERINFOField As String
	<OptionalField()> _
	Private PAGENOField As String
	<OptionalField()> _
	Private PROPIDField As Integer?
	<OptionalField()> _
	Private RECDATEField As DateTime?
	<OptionalField()> _
	Private TYPEOFDEEDField As String
#End Region

#Region "Properties"
	<DataMember()> _
	Public Property ADDRESS As String
		Get
			Return Me.ADDRESSField
		End Get
		Set(value As String)
			' Strings are compared by reference, not by content. Two separate string instances
			' holding the same text still count as a change and raise the event, while assigning
			' the same instance or Nothing over Nothing raises nothing.
			If (Object.ReferenceEquals(Me.ADDRESSField, value) <> True) Then
				Me.ADDRESSField = value
				Me.RaisePropertyChanged("ADDRESS")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property BOOKPAGE As String
		Get
			Return Me.BOOKPAGEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.BOOKPAGEField, value) <> True) Then
				Me.BOOKPAGEField = value
				Me.RaisePropertyChanged("BOOKPAGE")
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
	Public Property CONSIDER As Decimal?
		Get
			Return Me.CONSIDERField
		End Get
		Set(value As Decimal?)
			' Nullable Decimal Equals compares numeric value. If the field holds 1.0 and 1.00 is
			' assigned, no event fires and the field keeps 1.0, so the scale of the new value is
			' lost. Going from Nothing to 0 does raise the event.
			If (Me.CONSIDERField.Equals(value) <> True) Then
				Me.CONSIDERField = value
				Me.RaisePropertyChanged("CONSIDER")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property DOCNUMBER As String
		Get
			Return Me.DOCNUMBERField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.DOCNUMBERField, value) <> True) Then
				Me.DOCNUMBERField = value
				Me.RaisePropertyChanged("DOCNUMBER")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property DeedsID As Long
		Get
			Return Me.DeedsIDField
		End Get
		Set(value As Long)
			If (Me.DeedsIDField.Equals(value) <> True) Then
				Me.DeedsIDField = value
				Me.RaisePropertyChanged("DeedsID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property GRANTEE As String
		Get
			Return Me.GRANTEEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.GRANTEEField, value) <> True) Then
				Me.GRANTEEField = value
				Me.RaisePropertyChanged("GRANTEE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property GRANTOR As String
		Get
			Return Me.GRANTORField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.GRANTORField, value) <> True) Then
				Me.GRANTORField = value
				Me.RaisePropertyChanged("GRANTOR")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property IDENTIFY As Integer?
		Get
			Return Me.IDENTIFYField
		End Get
		Set(value As Integer?)
			If (Me.IDENTIFYField.Equals(value) <> True) Then
				Me.IDENTIFYField = value
				Me.RaisePropertyChanged("IDENTIFY")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property INSTRDATE As DateTime?
		Get
			Return Me.INSTRDATEField
		End Get
		Set(value As DateTime?)
			' DateTime equality compares ticks only. Assigning the same instant with a different
			' DateTimeKind is treated as no change, so the stored Kind stays as it was.
			If (Me.INSTRDATEField.Equals(value) <> True) Then
				Me.INSTRDATEField = value
				Me.RaisePropertyChanged("INSTRDATE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property MANOFTITLE As String
		Get
			Return Me.MANOFTITLEField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.MANOFTITLEField, value) <> True) Then
				Me.MANOFTITLEField = value
				Me.RaisePropertyChanged("MANOFTITLE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property OTHERINFO As String
		Get
			Return Me.OTHERINFOField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.OTHERINFOField, value) <> True) Then
				Me.OTHERINFOField = value
				Me.RaisePropertyChanged("OTHERINFO")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PAGENO As String
		Get
			Return Me.PAGENOField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.PAGENOField, value) <> True) Then
				Me.PAGENOField = value
				Me.RaisePropertyChanged("PAGENO")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property PROPID As Integer?
		Get
			Return Me.PROPIDField
		End Get
		Set(value As Integer?)
			If (Me.PROPIDField.Equals(value) <> True) Then
				Me.PROPIDField = value
				Me.RaisePropertyChanged("PROPID")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property RECDATE As DateTime?
		Get
			Return Me.RECDATEField
		End Get
		Set(value As DateTime?)
			If (Me.RECDATEField.Equals(value) <> True) Then
				Me.RECDATEField = value
				Me.RaisePropertyChanged("RECDATE")
			End If
		End Set
	End Property

	<DataMember()> _
	Public Property TYPEOFDEED As String
		Get
			Return Me.TYPEOFDEEDField
		End Get
		Set(value As String)
			If (Object.ReferenceEquals(Me.TYPEOFDEEDField, value) <> True) Then
				Me.TYPEOFDEEDField = value
				Me.RaisePropertyChanged("TYPEOFDEED")
			End If
		End Set
	End Property

    ''' <summary>
    ''' This setter assigns directly and raises no PropertyChanged, because the serializer sets it
    ''' during deserialization.
    ''' </summary>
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
    ''' Each setter passes its own property name as a literal string, so the literal must be kept in
    ''' step when a property is renamed. RaiseEvent does nothing when no handler is attached.
    ''' Handlers run synchronously on the thread that called the setter.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
End Namespace
