' Defines two data contracts, PARCEL and PROPERTY, that carry record fields between a service and
' its callers. DataContractSerializer reads and writes them through the DataMember properties,
' while the Serializable attribute and the OptionalField markings cover field-based formatters.
' Each class keeps a private backing field per property. Each setter stores a value and raises
' PropertyChanged only when its own comparison finds the new value different. Members that arrive
' but match no property are parked in ExtensionData, so a received object can be sent back without
' losing them.
Imports System.Runtime.Serialization

Namespace WCFAtoms
    ''' <summary>
    ''' The contract name is fixed to PARCEL, so renaming the class leaves the wire name unchanged,
    ''' but changing the Name or Namespace arguments breaks compatibility with the other side.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <Serializable(), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="PARCEL", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")> _
    Public Class PARCEL
        Inherits Object
        Implements IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps field-based formatters from writing the extension bag; only the data
        ''' contract path fills and uses it through ExtensionData.
        ''' </summary>
        <NonSerialized()> _
        Private extensionDataField As ExtensionDataObject
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field without
        ''' failing. The field then keeps its default: Nothing for strings, 0 for Long and Nothing
        ''' for Decimal?.
        ''' </summary>
        <OptionalField()> _
        Private COMPANYIDField As String
        <OptionalField()> _
        Private FILENOField As String
        <OptionalField()> _
        Private PARCELIDField As Long
        <OptionalField()> _
        Private PROPIDField As Decimal?
        <OptionalField()> _
        Private TEXTField As String
        <OptionalField()> _
        Private TYPECODEField As String

        ''' <summary>
        ''' Needed by IExtensibleDataObject. During deserialization the serializer stores unknown
        ''' incoming members here and writes them out again on the next serialization. Its setter
        ''' raises no change notification.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property

        ''' <summary>
        ''' DataMember without a Name argument uses the property name as the element name. Renaming
        ''' COMPANYID or any sibling property therefore renames it on the wire. With no Order given,
        ''' members are written in alphabetical order.
        ''' </summary>
        <DataMember()> _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning a new String instance
                ' with the same text, such as one built by concatenation, still counts as a
                ' change: it replaces the field and raises the event. Assigning the same instance,
                ' or Nothing over Nothing, does neither.
                If (Not (Object.ReferenceEquals(Me.COMPANYIDField, value) = True)) Then
                    Me.COMPANYIDField = value
                    ' The event is raised after the field is stored, so a handler that reads
                    ' COMPANYID back sees the new value.
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property FILENO() As String
            Get
                Return Me.FILENOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.FILENOField, value) = True)) Then
                    Me.FILENOField = value
                    Me.RaisePropertyChanged("FILENO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PARCELID() As Long
            Get
                Return Me.PARCELIDField
            End Get
            Set
                ' Value comparison. Setting PARCELID from 5 to 5 raises nothing, and setting it
                ' from 0 to 5 stores 5 and raises one PARCELID notification.
                If (Me.PARCELIDField.Equals(value) <> True) Then
                    Me.PARCELIDField = value
                    Me.RaisePropertyChanged("PARCELID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPID() As Decimal?
            Get
                Return Me.PROPIDField
            End Get
            Set
                ' The Decimal? comparison is by value and handles Nothing. Nothing over Nothing is
                ' equal, so nothing happens. Nothing to 3 counts as a change. Setting 1.00 over a
                ' stored 1.0 counts as equal, so the field keeps 1.0 with its original scale and
                ' no event fires.
                If (Me.PROPIDField.Equals(value) <> True) Then
                    Me.PROPIDField = value
                    Me.RaisePropertyChanged("PROPID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property TEXT() As String
            Get
                Return Me.TEXTField
            End Get
            Set
                ' Same reference rule as the other string setters: equal text held in a different
                ' String instance still replaces the field and notifies.
                If (Not (Object.ReferenceEquals(Me.TEXTField, value) = True)) Then
                    Me.TEXTField = value
                    Me.RaisePropertyChanged("TEXT")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property TYPECODE() As String
            Get
                Return Me.TYPECODEField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.TYPECODEField, value) = True)) Then
                    Me.TYPECODEField = value
                    Me.RaisePropertyChanged("TYPECODE")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Subscribers, such as data-binding code, get the property name of each change. The event
        ''' carries no old or new value, so a handler must read the property back.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so a derived class can raise the same notification for its own members. Each
        ''' setter passes the literal property name, and a changed property name must be matched by
        ''' a changed string here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work the same with
            ' or without subscribers.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Brackets are needed because Property is a Visual Basic keyword. The contract name stays
    ''' PROPERTY on the wire, in the same namespace as PARCEL.
    ''' </summary>
    <Serializable(), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), DataContract(Name:="PROPERTY", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data")> _
    Public Class [PROPERTY]
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Same arrangement as in PARCEL: the extension bag is excluded from field-based formatting
        ''' and used only by the data contract serializer.
        ''' </summary>
        <NonSerialized()> _
        Private extensionDataField As ExtensionDataObject
        ''' <summary>
        ''' The four ASES amounts that are numbers are nullable Decimal, so a missing amount stays
        ''' Nothing rather than 0. ASESINFO and ASESTAXES are strings and follow the
        ''' reference-comparison rule instead.
        ''' </summary>
        <OptionalField()> _
        Private ASESIMPROVField As Decimal?
        <OptionalField()> _
        Private ASESINFOField As String
        <OptionalField()> _
        Private ASESLANDField As Decimal?
        <OptionalField()> _
        Private ASESOTHERField As Decimal?
        ''' <summary>
        ''' Held as a String, unlike the Decimal? assessment amounts beside it. Any arithmetic on it
        ''' needs parsing first.
        ''' </summary>
        <OptionalField()> _
        Private ASESTAXESField As String
        <OptionalField()> _
        Private ASESTOTALField As Decimal?
        <OptionalField()> _
        Private BLOCKNOField As String
        <OptionalField()> _
        Private BOOKNOField As String
        <OptionalField()> _
        Private COMPANYIDField As String
        <OptionalField()> _
        Private CTYTAXBASEField As String
        <OptionalField()> _
        Private DISTRICTField As String
        <OptionalField()> _
        Private LANDLOTField As String
        <OptionalField()> _
        Private LOTNOField As String
        <OptionalField()> _
        Private PAGENOField As String
        ''' <summary>
        ''' In this class PARCELID is a String, while PARCEL declares a PARCELID of type Long. Code
        ''' that copies between the two must convert explicitly.
        ''' </summary>
        <OptionalField()> _
        Private PARCELIDField As String
        <OptionalField()> _
        Private PFILENOField As String
        <OptionalField()> _
        Private PROPCITYField As String
        <OptionalField()> _
        Private PROPCOUNTYField As String
        ''' <summary>
        ''' A Long key that reads 0 when it was never set or was missing from the incoming data.
        ''' </summary>
        <OptionalField()> _
        Private PROPERTYIDField As Long
        ''' <summary>
        ''' Nullable Decimal, so Nothing marks an absent value and is distinct from 0.
        ''' </summary>
        <OptionalField()> _
        Private PROPIDENTField As Decimal?
        <OptionalField()> _
        Private PROPSTATEField As String
        <OptionalField()> _
        Private PROPSTREETField As String
        <OptionalField()> _
        Private PROPTAXYRField As String
        <OptionalField()> _
        Private PROPTWNSHPField As String
        <OptionalField()> _
        Private PROPTYPEField As String
        <OptionalField()> _
        Private PROPZIPField As String
        <OptionalField()> _
        Private SECTIONField As String
        <OptionalField()> _
        Private SHORTLEGALField As String
        <OptionalField()> _
        Private SUBDCONDOField As String
        <OptionalField()> _
        Private TAXCATNMField As String
        <OptionalField()> _
        Private UNITNOField As String
        <OptionalField()> _
        Private WEEKNOField As String

        ''' <summary>
        ''' Same contract as PARCEL.ExtensionData. Keep this object and send it back, rather than
        ''' building a fresh one, if unknown members must survive a round trip.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property

        <DataMember()> _
        Public Property ASESIMPROV() As Decimal?
            Get
                Return Me.ASESIMPROVField
            End Get
            Set
                ' Nullable value comparison. Going from Nothing to 0 raises ASESIMPROV, because
                ' Nothing and 0 are not equal. Going from 250.0 to 250.00 does not, and the stored
                ' scale stays as it was.
                If (Me.ASESIMPROVField.Equals(value) <> True) Then
                    Me.ASESIMPROVField = value
                    Me.RaisePropertyChanged("ASESIMPROV")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property ASESINFO() As String
            Get
                Return Me.ASESINFOField
            End Get
            Set
                ' Written as ReferenceEquals(...) <> True rather than Not(... = True); both forms
                ' mean the same thing, so this setter behaves like the other string setters.
                If (Object.ReferenceEquals(Me.ASESINFOField, value) <> True) Then
                    Me.ASESINFOField = value
                    Me.RaisePropertyChanged("ASESINFO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property ASESLAND() As Decimal?
            Get
                Return Me.ASESLANDField
            End Get
            Set
                ' Same nullable comparison as the other ASES amounts: Nothing and 0 differ, while
                ' values equal in magnitude but different in scale do not.
                If (Me.ASESLANDField.Equals(value) <> True) Then
                    Me.ASESLANDField = value
                    Me.RaisePropertyChanged("ASESLAND")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property ASESOTHER() As Decimal?
            Get
                Return Me.ASESOTHERField
            End Get
            Set
                If (Me.ASESOTHERField.Equals(value) <> True) Then
                    Me.ASESOTHERField = value
                    Me.RaisePropertyChanged("ASESOTHER")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property ASESTAXES() As String
            Get
                Return Me.ASESTAXESField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ASESTAXESField, value) <> True) Then
                    Me.ASESTAXESField = value
                    Me.RaisePropertyChanged("ASESTAXES")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property ASESTOTAL() As Decimal?
            Get
                Return Me.ASESTOTALField
            End Get
            Set
                ' ASESTOTAL is stored exactly as assigned. Nothing here derives it from ASESLAND,
                ' ASESIMPROV or ASESOTHER or checks it against them.
                If (Me.ASESTOTALField.Equals(value) <> True) Then
                    Me.ASESTOTALField = value
                    Me.RaisePropertyChanged("ASESTOTAL")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property BLOCKNO() As String
            Get
                Return Me.BLOCKNOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.BLOCKNOField, value) = True)) Then
                    Me.BLOCKNOField = value
                    Me.RaisePropertyChanged("BLOCKNO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property BOOKNO() As String
            Get
                Return Me.BOOKNOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.BOOKNOField, value) = True)) Then
                    Me.BOOKNOField = value
                    Me.RaisePropertyChanged("BOOKNO")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Shares the wire name COMPANYID with PARCEL.COMPANYID but is a separate member on a
        ''' separate contract. Setting one never updates the other.
        ''' </summary>
        <DataMember()> _
        Public Property COMPANYID() As String
            Get
                Return Me.COMPANYIDField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.COMPANYIDField, value) = True)) Then
                    Me.COMPANYIDField = value
                    Me.RaisePropertyChanged("COMPANYID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property CTYTAXBASE() As String
            Get
                Return Me.CTYTAXBASEField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.CTYTAXBASEField, value) = True)) Then
                    Me.CTYTAXBASEField = value
                    Me.RaisePropertyChanged("CTYTAXBASE")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property DISTRICT() As String
            Get
                Return Me.DISTRICTField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.DISTRICTField, value) = True)) Then
                    Me.DISTRICTField = value
                    Me.RaisePropertyChanged("DISTRICT")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property LANDLOT() As String
            Get
                Return Me.LANDLOTField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.LANDLOTField, value) = True)) Then
                    Me.LANDLOTField = value
                    Me.RaisePropertyChanged("LANDLOT")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property LOTNO() As String
            Get
                Return Me.LOTNOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.LOTNOField, value) = True)) Then
                    Me.LOTNOField = value
                    Me.RaisePropertyChanged("LOTNO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PAGENO() As String
            Get
                Return Me.PAGENOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PAGENOField, value) = True)) Then
                    Me.PAGENOField = value
                    Me.RaisePropertyChanged("PAGENO")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text comparison is by reference, so a parcel number rebuilt from the same characters
        ''' still triggers a change notification.
        ''' </summary>
        <DataMember()> _
        Public Property PARCELID() As String
            Get
                Return Me.PARCELIDField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PARCELIDField, value) = True)) Then
                    Me.PARCELIDField = value
                    Me.RaisePropertyChanged("PARCELID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PFILENO() As String
            Get
                Return Me.PFILENOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PFILENOField, value) = True)) Then
                    Me.PFILENOField = value
                    Me.RaisePropertyChanged("PFILENO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPCITY() As String
            Get
                Return Me.PROPCITYField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPCITYField, value) = True)) Then
                    Me.PROPCITYField = value
                    Me.RaisePropertyChanged("PROPCITY")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPCOUNTY() As String
            Get
                Return Me.PROPCOUNTYField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPCOUNTYField, value) = True)) Then
                    Me.PROPCOUNTYField = value
                    Me.RaisePropertyChanged("PROPCOUNTY")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPERTYID() As Long
            Get
                Return Me.PROPERTYIDField
            End Get
            Set
                ' Long comparison by value: reassigning the current ID is silent, and any
                ' different ID, including 0, notifies.
                If (Me.PROPERTYIDField.Equals(value) <> True) Then
                    Me.PROPERTYIDField = value
                    Me.RaisePropertyChanged("PROPERTYID")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPIDENT() As Decimal?
            Get
                Return Me.PROPIDENTField
            End Get
            Set
                ' Nullable value comparison. Nothing to 7 notifies, 7 to 7 does not, and 7 to
                ' Nothing notifies again.
                If (Me.PROPIDENTField.Equals(value) <> True) Then
                    Me.PROPIDENTField = value
                    Me.RaisePropertyChanged("PROPIDENT")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPSTATE() As String
            Get
                Return Me.PROPSTATEField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPSTATEField, value) = True)) Then
                    Me.PROPSTATEField = value
                    Me.RaisePropertyChanged("PROPSTATE")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPSTREET() As String
            Get
                Return Me.PROPSTREETField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPSTREETField, value) = True)) Then
                    Me.PROPSTREETField = value
                    Me.RaisePropertyChanged("PROPSTREET")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPTAXYR() As String
            Get
                Return Me.PROPTAXYRField
            End Get
            Set
                ' The tax year is kept as text, so nothing here checks its format or range, and
                ' sorting it compares characters, not numbers.
                If (Not (Object.ReferenceEquals(Me.PROPTAXYRField, value) = True)) Then
                    Me.PROPTAXYRField = value
                    Me.RaisePropertyChanged("PROPTAXYR")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPTWNSHP() As String
            Get
                Return Me.PROPTWNSHPField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPTWNSHPField, value) = True)) Then
                    Me.PROPTWNSHPField = value
                    Me.RaisePropertyChanged("PROPTWNSHP")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPTYPE() As String
            Get
                Return Me.PROPTYPEField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.PROPTYPEField, value) = True)) Then
                    Me.PROPTYPEField = value
                    Me.RaisePropertyChanged("PROPTYPE")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property PROPZIP() As String
            Get
                Return Me.PROPZIPField
            End Get
            Set
                ' Kept as a String, which preserves leading zeros that a numeric type would drop.
                If (Not (Object.ReferenceEquals(Me.PROPZIPField, value) = True)) Then
                    Me.PROPZIPField = value
                    Me.RaisePropertyChanged("PROPZIP")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property SECTION() As String
            Get
                Return Me.SECTIONField
            End Get
            Set
                ' Same reference rule: equal text in a new instance replaces the field and raises
                ' SECTION.
                If (Not (Object.ReferenceEquals(Me.SECTIONField, value) = True)) Then
                    Me.SECTIONField = value
                    Me.RaisePropertyChanged("SECTION")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property SHORTLEGAL() As String
            Get
                Return Me.SHORTLEGALField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.SHORTLEGALField, value) = True)) Then
                    Me.SHORTLEGALField = value
                    Me.RaisePropertyChanged("SHORTLEGAL")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property SUBDCONDO() As String
            Get
                Return Me.SUBDCONDOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.SUBDCONDOField, value) = True)) Then
                    Me.SUBDCONDOField = value
                    Me.RaisePropertyChanged("SUBDCONDO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property TAXCATNM() As String
            Get
                Return Me.TAXCATNMField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.TAXCATNMField, value) = True)) Then
                    Me.TAXCATNMField = value
                    Me.RaisePropertyChanged("TAXCATNM")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property UNITNO() As String
            Get
                Return Me.UNITNOField
            End Get
            Set
                If (Not (Object.ReferenceEquals(Me.UNITNOField, value) = True)) Then
                    Me.UNITNOField = value
                    Me.RaisePropertyChanged("UNITNO")
                End If
            End Set
        End Property

        <DataMember()> _
        Public Property WEEKNO() As String
            Get
                Return Me.WEEKNOField
            End Get
            Set
                ' Last data member. Like every string property here, an unset WEEKNO is serialized
                ' as a nil element, not left out.
                If (Not (Object.ReferenceEquals(Me.WEEKNOField, value) = True)) Then
                    Me.WEEKNOField = value
                    Me.RaisePropertyChanged("WEEKNO")
                End If
            End Set
        End Property

        ''' <summary>
        ''' One event covers every property of this class. Handlers that filter by name must match
        ''' these literal strings, which differ in type between PARCEL.PARCELID and
        ''' PROPERTY.PARCELID only by value, not by name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Called by each setter only after its comparison reports a change, and never by the
        ''' ExtensionData setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
