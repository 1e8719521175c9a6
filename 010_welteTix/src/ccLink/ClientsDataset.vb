' Defines two data-contract record classes, SETLCHRG and RECINSTRUM, that DataContractSerializer
' reads and writes under the contract names and namespace given in their attributes. Each class
' keeps its state in private fields and exposes every field through a DataMember property. Each
' setter compares the incoming value with the stored one and only on a difference stores it and
' raises PropertyChanged with the property's name, so listeners see each real change once.
' Elements the contract does not define are held in ExtensionData when read, so writing the object
' again can carry them back out. The two classes share no state and neither refers to the other.
Namespace ccLink

    ''' <summary>
    ''' The contract name and namespace fixed here, not the class name, are what go on the wire, so
    ''' renaming the class alone leaves serialized data compatible. Serializable also opens the
    ''' class to formatters that walk fields rather than DataMember properties. DebuggerStepThrough
    ''' makes the debugger step over these accessors rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="SETLCHRG", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Public Class SETLCHRG
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps this field out of field-based formatters; unknown elements only
        ''' travel through DataContractSerializer via the ExtensionData property below.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field without
        ''' failing, leaving it at its default. As a plain Long, a missing CCMasterID reads as 0 and
        ''' cannot be told apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private CCMasterIDField As Long

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMACTIONField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMADDRXField As String

        ''' <summary>
        ''' Nullable fields start as Nothing, so a missing or nil element stays Nothing, distinct
        ''' from a real 0, False or date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMANNUALField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMAPPGFEField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMBUYERField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMDESCField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMDOCSField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMFROMField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMFRSTINField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMGFEField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMGFECRGField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMMOAMTField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMMODUEField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMMONTHSField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMNAMEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMNOField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPAGESField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPAYCDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPAYEEField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPERCNTField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPOCField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPOCAMTField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPOCPARField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPOCSRCField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMPROCODField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMREGZField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMSELLERField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMSHOWTSField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMSUBField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMTHRUField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMTOTALField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SITMTOTCNGField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SetlChargsIDField As Long

        ''' <summary>
        ''' The serializer fills this on read with any elements the contract does not define and
        ''' writes them back on the next write; replacing or clearing it drops them.
        ''' Browsable(False) hides it from property grids, and its setter raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DataMember with no Name, Order or IsRequired means the element takes the property name,
        ''' may be absent on read, and is written in ordinal name order. The serializer assigns
        ''' through these setters while reading, before any caller can have attached a handler.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CCMasterID() As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(value As Long)
                ' Long.Equals compares values, so assigning 0 to a new instance raises nothing,
                ' since the field already holds 0.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' String setters compare references, not text, unlike the value-type setters that call
        ''' Equals.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMACTION() As String
            Get
                Return Me.SITMACTIONField
            End Get
            Set(value As String)
                ' Assigning the same instance, or Nothing when already Nothing, raises nothing. A
                ' different instance with equal text still counts as a change: the field takes the
                ' new instance and the event fires. "" and Nothing differ, and the serializer
                ' writes Nothing as a nil element.
                If (Object.ReferenceEquals(Me.SITMACTIONField, value) <> True) Then
                    Me.SITMACTIONField = value
                    Me.RaisePropertyChanged("SITMACTION")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMADDRX() As String
            Get
                Return Me.SITMADDRXField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.SITMADDRXField, value) <> True) Then
                    Me.SITMADDRXField = value
                    Me.RaisePropertyChanged("SITMADDRX")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable.Equals treats two Nothing values as equal, Nothing against any value as
        ''' unequal, and two values by the Decimal comparison.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMANNUAL() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMANNUALField
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' Decimal equality ignores scale. With 1.0 stored, assigning 1.00 compares equal,
                ' so no event fires and the field keeps 1.0, which is the text written on the next
                ' serialization.
                If (Me.SITMANNUALField.Equals(value) <> True) Then
                    Me.SITMANNUALField = value
                    Me.RaisePropertyChanged("SITMANNUAL")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMAPPGFE() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMAPPGFEField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' A Nullable Boolean has three states. Going from Nothing to False counts as a
                ' change and raises the event, even though False is also Boolean's default.
                If (Me.SITMAPPGFEField.Equals(value) <> True) Then
                    Me.SITMAPPGFEField = value
                    Me.RaisePropertyChanged("SITMAPPGFE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMBUYER() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMBUYERField
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' No sign or range check is made; any Decimal, including a negative one, is stored
                ' as given.
                If (Me.SITMBUYERField.Equals(value) <> True) Then
                    Me.SITMBUYERField = value
                    Me.RaisePropertyChanged("SITMBUYER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMDESC() As String
            Get
                Return Me.SITMDESCField
            End Get
            Set(value As String)
                ' The text is stored as given, with no trimming or length limit, so surrounding
                ' spaces survive a round trip.
                If (Object.ReferenceEquals(Me.SITMDESCField, value) <> True) Then
                    Me.SITMDESCField = value
                    Me.RaisePropertyChanged("SITMDESC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMDOCS() As System.Nullable(Of Integer)
            Get
                Return Me.SITMDOCSField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' Integer values are not range-checked; 0 and negative numbers are kept as
                ' distinct from Nothing.
                If (Me.SITMDOCSField.Equals(value) <> True) Then
                    Me.SITMDOCSField = value
                    Me.RaisePropertyChanged("SITMDOCS")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateTime equality compares ticks only and ignores Kind.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMFROM() As System.Nullable(Of Date)
            Get
                Return Me.SITMFROMField
            End Get
            Set(value As System.Nullable(Of Date))
                ' With a Local date stored, assigning a Utc date with the same ticks compares
                ' equal, so no event fires and the stored Kind stays Local.
                If (Me.SITMFROMField.Equals(value) <> True) Then
                    Me.SITMFROMField = value
                    Me.RaisePropertyChanged("SITMFROM")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMFRSTIN() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMFRSTINField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' Each setter touches only its own field; changing one flag never sets or clears
                ' another.
                If (Me.SITMFRSTINField.Equals(value) <> True) Then
                    Me.SITMFRSTINField = value
                    Me.RaisePropertyChanged("SITMFRSTIN")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMGFE() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMGFEField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.SITMGFEField.Equals(value) <> True) Then
                    Me.SITMGFEField = value
                    Me.RaisePropertyChanged("SITMGFE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMGFECRG() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMGFECRGField
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' Amount fields are independent; none is derived here from another, so related
                ' amounts agree only if callers set them consistently.
                If (Me.SITMGFECRGField.Equals(value) <> True) Then
                    Me.SITMGFECRGField = value
                    Me.RaisePropertyChanged("SITMGFECRG")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMMOAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMMOAMTField
            End Get
            Set(value As System.Nullable(Of Decimal))
                If (Me.SITMMOAMTField.Equals(value) <> True) Then
                    Me.SITMMOAMTField = value
                    Me.RaisePropertyChanged("SITMMOAMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMMODUE() As System.Nullable(Of Integer)
            Get
                Return Me.SITMMODUEField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' No relation between this value and SITMMONTHS is checked; either can be set
                ' without the other.
                If (Me.SITMMODUEField.Equals(value) <> True) Then
                    Me.SITMMODUEField = value
                    Me.RaisePropertyChanged("SITMMODUE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMMONTHS() As System.Nullable(Of Integer)
            Get
                Return Me.SITMMONTHSField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.SITMMONTHSField.Equals(value) <> True) Then
                    Me.SITMMONTHSField = value
                    Me.RaisePropertyChanged("SITMMONTHS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMNAME() As String
            Get
                Return Me.SITMNAMEField
            End Get
            Set(value As String)
                ' Comparison is by reference, so passing a new string built from the same text
                ' still raises the event.
                If (Object.ReferenceEquals(Me.SITMNAMEField, value) <> True) Then
                    Me.SITMNAMEField = value
                    Me.RaisePropertyChanged("SITMNAME")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMNO() As System.Nullable(Of Integer)
            Get
                Return Me.SITMNOField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' Nothing and 0 differ here: going from Nothing to 0 raises the event, and 0 back
                ' to 0 does not.
                If (Me.SITMNOField.Equals(value) <> True) Then
                    Me.SITMNOField = value
                    Me.RaisePropertyChanged("SITMNO")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPAGES() As System.Nullable(Of Integer)
            Get
                Return Me.SITMPAGESField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.SITMPAGESField.Equals(value) <> True) Then
                    Me.SITMPAGESField = value
                    Me.RaisePropertyChanged("SITMPAGES")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPAYCD() As System.Nullable(Of Integer)
            Get
                Return Me.SITMPAYCDField
            End Get
            Set(value As System.Nullable(Of Integer))
                If (Me.SITMPAYCDField.Equals(value) <> True) Then
                    Me.SITMPAYCDField = value
                    Me.RaisePropertyChanged("SITMPAYCD")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPAYEE() As String
            Get
                Return Me.SITMPAYEEField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.SITMPAYEEField, value) <> True) Then
                    Me.SITMPAYEEField = value
                    Me.RaisePropertyChanged("SITMPAYEE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPERCNT() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMPERCNTField
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' Stored as given, with no scaling or rounding, so 0.05 and 5 are both accepted as
                ' written.
                If (Me.SITMPERCNTField.Equals(value) <> True) Then
                    Me.SITMPERCNTField = value
                    Me.RaisePropertyChanged("SITMPERCNT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPOC() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMPOCField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' This flag and the related SITMPOC members below are set independently; nothing
                ' here ties the flag to whether SITMPOCAMT holds a value.
                If (Me.SITMPOCField.Equals(value) <> True) Then
                    Me.SITMPOCField = value
                    Me.RaisePropertyChanged("SITMPOC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPOCAMT() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMPOCAMTField
            End Get
            Set(value As System.Nullable(Of Decimal))
                If (Me.SITMPOCAMTField.Equals(value) <> True) Then
                    Me.SITMPOCAMTField = value
                    Me.RaisePropertyChanged("SITMPOCAMT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPOCPAR() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMPOCPARField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.SITMPOCPARField.Equals(value) <> True) Then
                    Me.SITMPOCPARField = value
                    Me.RaisePropertyChanged("SITMPOCPAR")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPOCSRC() As System.Nullable(Of Integer)
            Get
                Return Me.SITMPOCSRCField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' Integer comparison is by value, so a repeated identical assignment raises
                ' nothing.
                If (Me.SITMPOCSRCField.Equals(value) <> True) Then
                    Me.SITMPOCSRCField = value
                    Me.RaisePropertyChanged("SITMPOCSRC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMPROCOD() As String
            Get
                Return Me.SITMPROCODField
            End Get
            Set(value As String)
                ' The text is not normalized, so codes that differ only in case or spacing count
                ' as different values.
                If (Object.ReferenceEquals(Me.SITMPROCODField, value) <> True) Then
                    Me.SITMPROCODField = value
                    Me.RaisePropertyChanged("SITMPROCOD")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMREGZ() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMREGZField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' Boolean Equals compares the value, so assigning True over True raises nothing.
                If (Me.SITMREGZField.Equals(value) <> True) Then
                    Me.SITMREGZField = value
                    Me.RaisePropertyChanged("SITMREGZ")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMSELLER() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMSELLERField
            End Get
            Set(value As System.Nullable(Of Decimal))
                If (Me.SITMSELLERField.Equals(value) <> True) Then
                    Me.SITMSELLERField = value
                    Me.RaisePropertyChanged("SITMSELLER")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMSHOWTS() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMSHOWTSField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.SITMSHOWTSField.Equals(value) <> True) Then
                    Me.SITMSHOWTSField = value
                    Me.RaisePropertyChanged("SITMSHOWTS")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMSUB() As String
            Get
                Return Me.SITMSUBField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.SITMSUBField, value) <> True) Then
                    ' Even an empty string replaces Nothing and raises the event, because the two
                    ' are different references.
                    Me.SITMSUBField = value
                    Me.RaisePropertyChanged("SITMSUB")
                End If
            End Set
        End Property

        ''' <summary>
        ''' No check keeps this date at or after SITMFROM; any pair of dates, or Nothing on either
        ''' side, is accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMTHRU() As System.Nullable(Of Date)
            Get
                Return Me.SITMTHRUField
            End Get
            Set(value As System.Nullable(Of Date))
                If (Me.SITMTHRUField.Equals(value) <> True) Then
                    Me.SITMTHRUField = value
                    Me.RaisePropertyChanged("SITMTHRU")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMTOTAL() As System.Nullable(Of Decimal)
            Get
                Return Me.SITMTOTALField
            End Get
            Set(value As System.Nullable(Of Decimal))
                ' This total is whatever was last assigned or deserialized; it is not recomputed
                ' from the other amounts when they change.
                If (Me.SITMTOTALField.Equals(value) <> True) Then
                    Me.SITMTOTALField = value
                    Me.RaisePropertyChanged("SITMTOTAL")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SITMTOTCNG() As System.Nullable(Of Boolean)
            Get
                Return Me.SITMTOTCNGField
            End Get
            Set(value As System.Nullable(Of Boolean))
                If (Me.SITMTOTCNGField.Equals(value) <> True) Then
                    Me.SITMTOTCNGField = value
                    Me.RaisePropertyChanged("SITMTOTCNG")
                End If
            End Set
        End Property

        ''' <summary>
        ''' In ordinal order uppercase letters sort before lowercase, so this element is written
        ''' after every SITM element ('I' sorts before 'e') and CCMasterID comes first. As a plain
        ''' Long, an absent element reads as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SetlChargsID() As Long
            Get
                Return Me.SetlChargsIDField
            End Get
            Set(value As Long)
                If (Me.SetlChargsIDField.Equals(value) <> True) Then
                    Me.SetlChargsIDField = value
                    Me.RaisePropertyChanged("SetlChargsID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handlers run synchronously on whatever thread calls the setter; nothing here marshals to
        ''' a UI thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each setter passes its property name as a literal, so renaming a property without
        ''' updating the literal makes listeners watch a name that no longer exists. Protected lets
        ''' a derived class raise the event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters on an unobserved
            ' instance cost only the comparison. The field is already updated, so handlers read
            ' the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' Built like SETLCHRG, with its own contract name in the same namespace, so the two are
    ''' matched separately when read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="RECINSTRUM", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"), _
     System.SerializableAttribute()> _
    Public Class RECINSTRUM
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' ClientID is nullable and can be absent, unlike RecInstrumID, which as a plain Integer
        ''' always holds a number and reads as 0 when missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private INSTRUMENTField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private RecInstrumIDField As Integer

        ''' <summary>
        ''' This does the same job as in SETLCHRG: it holds unknown elements between a read and the
        ''' next write, and changing it raises no event.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClientID() As System.Nullable(Of Integer)
            Get
                Return Me.ClientIDField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' With Nothing stored, assigning 5 raises the event. Assigning 5 again compares
                ' equal and raises nothing.
                If (Me.ClientIDField.Equals(value) <> True) Then
                    Me.ClientIDField = value
                    Me.RaisePropertyChanged("ClientID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property INSTRUMENT() As String
            Get
                Return Me.INSTRUMENTField
            End Get
            Set(value As String)
                ' The comparison is by reference, so equal text held in a new string instance
                ' still replaces the field and notifies.
                If (Object.ReferenceEquals(Me.INSTRUMENTField, value) <> True) Then
                    Me.INSTRUMENTField = value
                    Me.RaisePropertyChanged("INSTRUMENT")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RecInstrumID() As Integer
            Get
                Return Me.RecInstrumIDField
            End Get
            Set(value As Integer)
                ' A fresh or unread instance holds 0, so assigning 0 raises nothing, while any
                ' other value raises the event once.
                If (Me.RecInstrumIDField.Equals(value) <> True) Then
                    Me.RecInstrumIDField = value
                    Me.RaisePropertyChanged("RecInstrumID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like SETLCHRG's event, handlers run synchronously on the thread that calls the setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new args object is created for each change, carrying the property name passed by
            ' the setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class
End Namespace
