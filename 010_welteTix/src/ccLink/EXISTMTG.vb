' Holds one EXISTMTG record as a data contract that a service serializer reads and writes, and
' tells bound listeners when any of its values changes. Each public property wraps a private
' backing field. Its setter compares the incoming value with the stored one and, only when they
' differ, stores it and calls RaisePropertyChanged with the property's own name, which fires
' PropertyChanged. The two Long identifiers are plain values that start at zero. The numeric, date
' and flag members are Nullable so they can be absent, and the rest are strings. Elements the
' contract does not declare are kept in ExtensionData so they survive a read-and-write round trip.
Option Strict On
Option Explicit On


Namespace ccLink

	''' <summary>
	''' The contract name and namespace are fixed here, so the class can be renamed without changing
	''' the XML element it maps to, but the namespace must match what the service sends or the
	''' serializer cannot read incoming data. DebuggerStepThrough makes the debugger step over these
	''' accessors, and Serializable also allows formatter-based serialization of the private fields.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
	 System.Runtime.Serialization.DataContractAttribute(Name:="EXISTMTG", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
	 System.SerializableAttribute()>  _
	Public Class EXISTMTG
		Inherits Object
		Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

		''' <summary>
		''' Excluded from field-based serialization; only the data contract serializer fills it,
		''' through the ExtensionData property.
		''' </summary>
		<System.NonSerializedAttribute()>  _
		Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

		''' <summary>
		''' OptionalField lets field-based deserialization accept a stream that lacks this field,
		''' leaving it at its default; every backing field below carries the same attribute for the
		''' same reason.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private CCMasterIDField As Long

		''' <summary>
		''' Nullable fields read Nothing until set, which lets a record say a value is absent
		''' instead of zero; the setters compare them through Nullable.Equals as shown further down.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private EMTGCRITNField As System.Nullable(Of Integer)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private EMTGIDENTField As System.Nullable(Of Decimal)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private EMTGPROPIDField As System.Nullable(Of Decimal)

		''' <summary>
		''' Like CCMasterIDField this is a plain Long, so it can never be absent and holds 0 until
		''' set.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private ExistMtgIDField As Long

		''' <summary>
		''' String fields start as Nothing and stay so when a record arrives without the element,
		''' since no member is marked required.
		''' </summary>
		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGACCTNOField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGAMOUNTField As System.Nullable(Of Decimal)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGASSIGNField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGBOOKNOField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGDATEField As System.Nullable(Of Date)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGECITYField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGECNTField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGECNTLICIDField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGECNTNMLSIDField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGEMAILField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGENAMEField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGENMLSIDField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGEPHONEField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGESTATEField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGESTLICIDField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGESTREETField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGEZIPField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGOPENENDField As System.Nullable(Of Boolean)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGOTHERField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGPAGENOField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRCITYField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRECDATEField As System.Nullable(Of Date)

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRNAMEField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRSTATEField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRSTREETField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGRZIPField As String

		<System.Runtime.Serialization.OptionalFieldAttribute()>  _
		Private MTGSATField As String

		''' <summary>
		''' The data contract serializer stores elements it does not recognise here while reading
		''' and writes them back while serializing, so a record read from a newer contract and sent
		''' back keeps those members.
		''' </summary>
		Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As System.Runtime.Serialization.ExtensionDataObject)
				' Unlike the data-member setters, this one stores without comparing and raises no
				' PropertyChanged event.
				Me.extensionDataField = value
			End Set
		End Property

		''' <summary>
		''' DataMember without a Name uses the property name as the element name, so renaming a
		''' property changes the wire format; with no Order given, members are written in
		''' alphabetical order of those names.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property CCMasterID() As Long
			Get
				Return Me.CCMasterIDField
			End Get
			Set(value As Long)
				' Long.Equals compares values; because the field starts at 0, setting CCMasterID
				' to 0 on a new instance raises no event, while setting it to 5 stores 5 and
				' raises one.
				If (Me.CCMasterIDField.Equals(value) <> True) Then
					Me.CCMasterIDField = value
					Me.RaisePropertyChanged("CCMasterID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property EMTGCRITN() As System.Nullable(Of Integer)
			Get
				Return Me.EMTGCRITNField
			End Get
			Set(value As System.Nullable(Of Integer))
				' Nullable.Equals treats two empty values as equal and otherwise compares the held
				' values, so Nothing over Nothing or 3 over 3 is skipped, while Nothing over 3 or
				' 3 over Nothing stores the value and raises the event.
				If (Me.EMTGCRITNField.Equals(value) <> True) Then
					Me.EMTGCRITNField = value
					Me.RaisePropertyChanged("EMTGCRITN")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property EMTGIDENT() As System.Nullable(Of Decimal)
			Get
				Return Me.EMTGIDENTField
			End Get
			Set(value As System.Nullable(Of Decimal))
				' Decimal equality is by numeric value, so assigning 1.00 over a stored 1.0 counts
				' as no change: the stored 1.0 keeps its scale and no event is raised.
				If (Me.EMTGIDENTField.Equals(value) <> True) Then
					Me.EMTGIDENTField = value
					Me.RaisePropertyChanged("EMTGIDENT")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property EMTGPROPID() As System.Nullable(Of Decimal)
			Get
				Return Me.EMTGPROPIDField
			End Get
			Set(value As System.Nullable(Of Decimal))
				If (Me.EMTGPROPIDField.Equals(value) <> True) Then
					Me.EMTGPROPIDField = value
					Me.RaisePropertyChanged("EMTGPROPID")
				End If
			End Set
		End Property

		''' <summary>
		''' This identifier follows the same value-compare rule as CCMasterID, starting from 0.
		''' </summary>
		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property ExistMtgID() As Long
			Get
				Return Me.ExistMtgIDField
			End Get
			Set(value As Long)
				If (Me.ExistMtgIDField.Equals(value) <> True) Then
					Me.ExistMtgIDField = value
					Me.RaisePropertyChanged("ExistMtgID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGACCTNO() As String
			Get
				Return Me.MTGACCTNOField
			End Get
			Set(value As String)
				' ReferenceEquals compares instances, not text: assigning a different String
				' object holding the same characters still stores it and raises PropertyChanged,
				' while assigning the same instance, or Nothing over Nothing, does nothing.
				If (Object.ReferenceEquals(Me.MTGACCTNOField, value) <> True) Then
					Me.MTGACCTNOField = value
					Me.RaisePropertyChanged("MTGACCTNO")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGAMOUNT() As System.Nullable(Of Decimal)
			Get
				Return Me.MTGAMOUNTField
			End Get
			Set(value As System.Nullable(Of Decimal))
				' Same Nullable rule: with Nothing stored, assigning 12.5 differs in HasValue, so
				' the value is stored and "MTGAMOUNT" is raised; assigning 12.5 again raises
				' nothing.
				If (Me.MTGAMOUNTField.Equals(value) <> True) Then
					Me.MTGAMOUNTField = value
					Me.RaisePropertyChanged("MTGAMOUNT")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGASSIGN() As String
			Get
				Return Me.MTGASSIGNField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGASSIGNField, value) <> True) Then
					Me.MTGASSIGNField = value
					Me.RaisePropertyChanged("MTGASSIGN")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGBOOKNO() As String
			Get
				Return Me.MTGBOOKNOField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGBOOKNOField, value) <> True) Then
					Me.MTGBOOKNOField = value
					Me.RaisePropertyChanged("MTGBOOKNO")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGDATE() As System.Nullable(Of Date)
			Get
				Return Me.MTGDATEField
			End Get
			Set(value As System.Nullable(Of Date))
				' Date equality compares ticks and ignores Kind, so two values on the same day but
				' at different times count as a change, while equal ticks with different Kind do
				' not.
				If (Me.MTGDATEField.Equals(value) <> True) Then
					Me.MTGDATEField = value
					Me.RaisePropertyChanged("MTGDATE")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGECITY() As String
			Get
				Return Me.MTGECITYField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGECITYField, value) <> True) Then
					Me.MTGECITYField = value
					Me.RaisePropertyChanged("MTGECITY")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGECNT() As String
			Get
				Return Me.MTGECNTField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGECNTField, value) <> True) Then
					Me.MTGECNTField = value
					Me.RaisePropertyChanged("MTGECNT")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGECNTLICID() As String
			Get
				Return Me.MTGECNTLICIDField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGECNTLICIDField, value) <> True) Then
					Me.MTGECNTLICIDField = value
					Me.RaisePropertyChanged("MTGECNTLICID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGECNTNMLSID() As String
			Get
				Return Me.MTGECNTNMLSIDField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGECNTNMLSIDField, value) <> True) Then
					Me.MTGECNTNMLSIDField = value
					Me.RaisePropertyChanged("MTGECNTNMLSID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGEMAIL() As String
			Get
				Return Me.MTGEMAILField
			End Get
			Set(value As String)
				' The name passed to RaisePropertyChanged is a literal, so it has to be kept equal
				' to the property name by hand when a property is renamed, or listeners will be
				' told the wrong name.
				If (Object.ReferenceEquals(Me.MTGEMAILField, value) <> True) Then
					Me.MTGEMAILField = value
					Me.RaisePropertyChanged("MTGEMAIL")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGENAME() As String
			Get
				Return Me.MTGENAMEField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGENAMEField, value) <> True) Then
					Me.MTGENAMEField = value
					Me.RaisePropertyChanged("MTGENAME")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGENMLSID() As String
			Get
				Return Me.MTGENMLSIDField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGENMLSIDField, value) <> True) Then
					Me.MTGENMLSIDField = value
					Me.RaisePropertyChanged("MTGENMLSID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGEPHONE() As String
			Get
				Return Me.MTGEPHONEField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGEPHONEField, value) <> True) Then
					Me.MTGEPHONEField = value
					Me.RaisePropertyChanged("MTGEPHONE")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGESTATE() As String
			Get
				Return Me.MTGESTATEField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGESTATEField, value) <> True) Then
					Me.MTGESTATEField = value
					Me.RaisePropertyChanged("MTGESTATE")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGESTLICID() As String
			Get
				Return Me.MTGESTLICIDField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGESTLICIDField, value) <> True) Then
					Me.MTGESTLICIDField = value
					Me.RaisePropertyChanged("MTGESTLICID")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGESTREET() As String
			Get
				Return Me.MTGESTREETField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGESTREETField, value) <> True) Then
					Me.MTGESTREETField = value
					Me.RaisePropertyChanged("MTGESTREET")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGEZIP() As String
			Get
				Return Me.MTGEZIPField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGEZIPField, value) <> True) Then
					Me.MTGEZIPField = value
					Me.RaisePropertyChanged("MTGEZIP")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGOPENEND() As System.Nullable(Of Boolean)
			Get
				Return Me.MTGOPENENDField
			End Get
			Set(value As System.Nullable(Of Boolean))
				' The Nullable Boolean has three distinct states, Nothing, True and False, so
				' moving from Nothing to False raises the event even though False is the Boolean
				' default.
				If (Me.MTGOPENENDField.Equals(value) <> True) Then
					Me.MTGOPENENDField = value
					Me.RaisePropertyChanged("MTGOPENEND")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGOTHER() As String
			Get
				Return Me.MTGOTHERField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGOTHERField, value) <> True) Then
					Me.MTGOTHERField = value
					Me.RaisePropertyChanged("MTGOTHER")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGPAGENO() As String
			Get
				Return Me.MTGPAGENOField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGPAGENOField, value) <> True) Then
					Me.MTGPAGENOField = value
					Me.RaisePropertyChanged("MTGPAGENO")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRCITY() As String
			Get
				Return Me.MTGRCITYField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGRCITYField, value) <> True) Then
					Me.MTGRCITYField = value
					Me.RaisePropertyChanged("MTGRCITY")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRECDATE() As System.Nullable(Of Date)
			Get
				Return Me.MTGRECDATEField
			End Get
			Set(value As System.Nullable(Of Date))
				' This second Nullable date follows the same tick comparison as MTGDATE.
				If (Me.MTGRECDATEField.Equals(value) <> True) Then
					Me.MTGRECDATEField = value
					Me.RaisePropertyChanged("MTGRECDATE")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRNAME() As String
			Get
				Return Me.MTGRNAMEField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGRNAMEField, value) <> True) Then
					Me.MTGRNAMEField = value
					Me.RaisePropertyChanged("MTGRNAME")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRSTATE() As String
			Get
				Return Me.MTGRSTATEField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGRSTATEField, value) <> True) Then
					Me.MTGRSTATEField = value
					Me.RaisePropertyChanged("MTGRSTATE")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRSTREET() As String
			Get
				Return Me.MTGRSTREETField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGRSTREETField, value) <> True) Then
					Me.MTGRSTREETField = value
					Me.RaisePropertyChanged("MTGRSTREET")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGRZIP() As String
			Get
				Return Me.MTGRZIPField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.MTGRZIPField, value) <> True) Then
					Me.MTGRZIPField = value
					Me.RaisePropertyChanged("MTGRZIP")
				End If
			End Set
		End Property

		<System.Runtime.Serialization.DataMemberAttribute()>  _
		Public Property MTGSAT() As String
			Get
				Return Me.MTGSATField
			End Get
			Set(value As String)
				' A new data member needs the same pattern: an OptionalField backing field, a
				' DataMember property, and a compare-then-store setter that raises its own name.
				If (Object.ReferenceEquals(Me.MTGSATField, value) <> True) Then
					Me.MTGSATField = value
					Me.RaisePropertyChanged("MTGSAT")
				End If
			End Set
		End Property

		''' <summary>
		''' Raised only after the new value is stored, so a handler that reads the property back
		''' sees the new value.
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' Protected so that derived classes can raise the event for their own members through the
		''' same path.
		''' </summary>
		Protected Sub RaisePropertyChanged(propertyName As String)
			' The sender is always this instance; with no handlers attached RaiseEvent does
			' nothing, so a setter never fails for lack of subscribers.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
		End Sub
	End Class
End Namespace
