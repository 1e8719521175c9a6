' Holds two serializable data contracts: a flat record of client details and a container that
' groups arrays of other contract types around a single CCMASTER object. Both classes are built
' the same way: each private field backs one public property marked as a data member, and each
' setter stores the new value and then raises PropertyChanged through the class's own
' RaisePropertyChanged. Both implement IExtensibleDataObject, so a DataContractSerializer round
' trip keeps data members this code does not declare. The two classes share no state.
' msTokenMaster only refers to the other contract types.
Namespace WCFAtoms
''' <summary>
''' With both DataContract and Serializable present, DataContractSerializer uses the data member
''' properties (so the setters run), while a field-based formatter reads and writes the private
''' fields directly and never raises PropertyChanged. DebuggerStepThrough makes the debugger step
''' over these members rather than into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute([Name]:="CLIENT", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class CLIENT
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps the extension data out of field-based serialization, so unknown members
    ''' survive only a DataContractSerializer round trip, not a binary one.
    ''' </summary>
    <System.NonSerialized()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a field-based formatter read a stream that lacks this field without
    ''' throwing. The field just keeps its default, Nothing for these strings.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ACCESSCODEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ADDRESS1Field As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ADDRESS2Field As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ARField As String

    ''' <summary>
    ''' Nullable so a missing or empty value can be told apart from zero. After deserializing
    ''' without this member it stays Nothing (HasValue False).
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private BANKSELECTIONField As System.Nullable(Of Long)

    ''' <summary>
    ''' CIDField is a plain Long, so unlike BANKSELECTION it cannot be Nothing. A stream that omits
    ''' it leaves 0, which cannot be told apart from an explicit 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CIDField As Long

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CITYField As String

    ''' <summary>
    ''' Holds raw bytes. The property hands out and stores this array by reference, so callers share
    ''' the same buffer.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CLIENTLOGOField() As Byte

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CLIENTLOGONAMEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CLIENTNAMEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CLOSINGField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CNOField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private CNOROField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private COMPIDField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private COUNTYField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EAField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private EMAILIDField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private FAXField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private GNFILECLOSEDField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private GNSELLCORPField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private GNTRANSREFField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private NSSPField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PHONEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PHONEEXTField As String

    ''' <summary>
    ''' Nullable Date, so an absent value stays Nothing rather than Date.MinValue.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private PROCESSYEARField As System.Nullable(Of Date)

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private SECURITYField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private SIGNAGENTNAMEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private STATEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TAXIDNOField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TITLEField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TRIGCODE1Field As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private TRIGCODE2Field As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private URLField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private USERLICENSESField As System.Nullable(Of Long)

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private VERSIONField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ZIPField As String

    ''' <summary>
    ''' Browsable(false) hides this from property grids. The serializer fills it with members it
    ''' reads but cannot map, and writes them back out on serialization.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' DataMember without a Name uses the property name as the element name, and with no IsRequired
    ''' a missing member is accepted on read.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ACCESSCODE() As String
        Get
            Return Me.ACCESSCODEField
        End Get
        Set
            ' Strings are compared by reference, not content. Setting "ABC" and then a different
            ' String instance also holding "ABC" raises PropertyChanged again. Setting Nothing
            ' while the field is Nothing raises nothing, because ReferenceEquals(Nothing, Nothing)
            ' is True.
            If (Object.ReferenceEquals(Me.ACCESSCODEField, value) <> true) Then
                Me.ACCESSCODEField = value
                ' Raised after the field is assigned, so a handler that reads ACCESSCODE already
                ' sees the new value.
                Me.RaisePropertyChanged("ACCESSCODE")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADDRESS1() As String
        Get
            Return Me.ADDRESS1Field
        End Get
        Set
            ' Same reference check as the other string setters, so a handler may fire even when
            ' the text has not changed.
            If (Object.ReferenceEquals(Me.ADDRESS1Field, value) <> true) Then
                Me.ADDRESS1Field = value
                Me.RaisePropertyChanged("ADDRESS1")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ADDRESS2() As String
        Get
            Return Me.ADDRESS2Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.ADDRESS2Field, value) <> true) Then
                Me.ADDRESS2Field = value
                Me.RaisePropertyChanged("ADDRESS2")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property AR() As String
        Get
            Return Me.ARField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ARField, value) <> true) Then
                Me.ARField = value
                Me.RaisePropertyChanged("AR")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property BANKSELECTION() As System.Nullable(Of Long)
        Get
            ' Returns the Nullable as is. Callers must check HasValue before reading Value, or
            ' reading Value throws InvalidOperationException when it is empty.
            Return Me.BANKSELECTIONField
        End Get
        Set
            ' Nullable Equals compares by value and treats two empty values as equal. Nothing to
            ' Nothing raises nothing, 5 to 5 raises nothing, and Nothing to 0 raises, because an
            ' empty value does not equal 0.
            If (Me.BANKSELECTIONField.Equals(value) <> true) Then
                Me.BANKSELECTIONField = value
                Me.RaisePropertyChanged("BANKSELECTION")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CID() As Long
        Get
            Return Me.CIDField
        End Get
        Set
            ' Long.Equals compares values. On a new object CIDField is 0, so setting CID to 0
            ' raises no event, while setting it to 7 raises one.
            If (Me.CIDField.Equals(value) <> true) Then
                Me.CIDField = value
                Me.RaisePropertyChanged("CID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CITY() As String
        Get
            Return Me.CITYField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CITYField, value) <> true) Then
                Me.CITYField = value
                Me.RaisePropertyChanged("CITY")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CLIENTLOGO() As Byte()
        Get
            ' The caller gets the stored array itself, so writing into it changes this object's
            ' logo bytes without going through the setter.
            Return Me.CLIENTLOGOField
        End Get
        Set
            ' Only a new array reference counts as a change. Editing bytes inside the current
            ' array, or assigning an identical copy of it, behaves differently: the first raises
            ' nothing, the copy raises an event.
            If (Object.ReferenceEquals(Me.CLIENTLOGOField, value) <> true) Then
                Me.CLIENTLOGOField = value
                Me.RaisePropertyChanged("CLIENTLOGO")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CLIENTLOGONAME() As String
        Get
            Return Me.CLIENTLOGONAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CLIENTLOGONAMEField, value) <> true) Then
                Me.CLIENTLOGONAMEField = value
                Me.RaisePropertyChanged("CLIENTLOGONAME")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CLIENTNAME() As String
        Get
            Return Me.CLIENTNAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CLIENTNAMEField, value) <> true) Then
                ' A blank string and Nothing are different references, so switching between them
                ' raises PropertyChanged.
                Me.CLIENTNAMEField = value
                Me.RaisePropertyChanged("CLIENTNAME")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CLOSING() As String
        Get
            Return Me.CLOSINGField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CLOSINGField, value) <> true) Then
                Me.CLOSINGField = value
                Me.RaisePropertyChanged("CLOSING")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CNO() As String
        Get
            Return Me.CNOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CNOField, value) <> true) Then
                Me.CNOField = value
                Me.RaisePropertyChanged("CNO")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CNORO() As String
        Get
            Return Me.CNOROField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CNOROField, value) <> true) Then
                Me.CNOROField = value
                Me.RaisePropertyChanged("CNORO")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property COMPID() As String
        Get
            Return Me.COMPIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.COMPIDField, value) <> true) Then
                Me.COMPIDField = value
                Me.RaisePropertyChanged("COMPID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property COUNTY() As String
        Get
            Return Me.COUNTYField
        End Get
        Set
            If (Object.ReferenceEquals(Me.COUNTYField, value) <> true) Then
                Me.COUNTYField = value
                Me.RaisePropertyChanged("COUNTY")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EA() As String
        Get
            Return Me.EAField
        End Get
        Set
            If (Object.ReferenceEquals(Me.EAField, value) <> true) Then
                Me.EAField = value
                Me.RaisePropertyChanged("EA")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property EMAILID() As String
        Get
            Return Me.EMAILIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.EMAILIDField, value) <> true) Then
                Me.EMAILIDField = value
                Me.RaisePropertyChanged("EMAILID")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property FAX() As String
        Get
            Return Me.FAXField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FAXField, value) <> true) Then
                Me.FAXField = value
                Me.RaisePropertyChanged("FAX")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property GNFILECLOSED() As String
        Get
            Return Me.GNFILECLOSEDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.GNFILECLOSEDField, value) <> true) Then
                Me.GNFILECLOSEDField = value
                Me.RaisePropertyChanged("GNFILECLOSED")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property GNSELLCORP() As String
        Get
            Return Me.GNSELLCORPField
        End Get
        Set
            If (Object.ReferenceEquals(Me.GNSELLCORPField, value) <> true) Then
                Me.GNSELLCORPField = value
                Me.RaisePropertyChanged("GNSELLCORP")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property GNTRANSREF() As String
        Get
            Return Me.GNTRANSREFField
        End Get
        Set
            If (Object.ReferenceEquals(Me.GNTRANSREFField, value) <> true) Then
                Me.GNTRANSREFField = value
                Me.RaisePropertyChanged("GNTRANSREF")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NSSP() As String
        Get
            Return Me.NSSPField
        End Get
        Set
            If (Object.ReferenceEquals(Me.NSSPField, value) <> true) Then
                Me.NSSPField = value
                Me.RaisePropertyChanged("NSSP")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PHONE() As String
        Get
            Return Me.PHONEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PHONEField, value) <> true) Then
                Me.PHONEField = value
                Me.RaisePropertyChanged("PHONE")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PHONEEXT() As String
        Get
            Return Me.PHONEEXTField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PHONEEXTField, value) <> true) Then
                Me.PHONEEXTField = value
                Me.RaisePropertyChanged("PHONEEXT")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property PROCESSYEAR() As System.Nullable(Of Date)
        Get
            Return Me.PROCESSYEARField
        End Get
        Set
            ' Date equality compares tick counts. Two values at the same instant but with
            ' different Kind count as equal and raise no event.
            If (Me.PROCESSYEARField.Equals(value) <> true) Then
                Me.PROCESSYEARField = value
                Me.RaisePropertyChanged("PROCESSYEAR")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SECURITY() As String
        Get
            Return Me.SECURITYField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SECURITYField, value) <> true) Then
                Me.SECURITYField = value
                Me.RaisePropertyChanged("SECURITY")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SIGNAGENTNAME() As String
        Get
            Return Me.SIGNAGENTNAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SIGNAGENTNAMEField, value) <> true) Then
                Me.SIGNAGENTNAMEField = value
                Me.RaisePropertyChanged("SIGNAGENTNAME")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The brackets only escape the identifier. The property, its data member element and the name
    ''' passed to RaisePropertyChanged are all STATE.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property [STATE]() As String
        Get
            Return Me.STATEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.STATEField, value) <> true) Then
                Me.STATEField = value
                Me.RaisePropertyChanged("STATE")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TAXIDNO() As String
        Get
            Return Me.TAXIDNOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TAXIDNOField, value) <> true) Then
                Me.TAXIDNOField = value
                Me.RaisePropertyChanged("TAXIDNO")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TITLE() As String
        Get
            Return Me.TITLEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TITLEField, value) <> true) Then
                Me.TITLEField = value
                Me.RaisePropertyChanged("TITLE")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TRIGCODE1() As String
        Get
            Return Me.TRIGCODE1Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.TRIGCODE1Field, value) <> true) Then
                Me.TRIGCODE1Field = value
                Me.RaisePropertyChanged("TRIGCODE1")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property TRIGCODE2() As String
        Get
            Return Me.TRIGCODE2Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.TRIGCODE2Field, value) <> true) Then
                Me.TRIGCODE2Field = value
                Me.RaisePropertyChanged("TRIGCODE2")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property URL() As String
        Get
            Return Me.URLField
        End Get
        Set
            If (Object.ReferenceEquals(Me.URLField, value) <> true) Then
                Me.URLField = value
                Me.RaisePropertyChanged("URL")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property USERLICENSES() As System.Nullable(Of Long)
        Get
            Return Me.USERLICENSESField
        End Get
        Set
            ' Same Nullable comparison as BANKSELECTION: going from Nothing to 0 counts as a
            ' change, but assigning the current number again does not.
            If (Me.USERLICENSESField.Equals(value) <> true) Then
                Me.USERLICENSESField = value
                Me.RaisePropertyChanged("USERLICENSES")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property VERSION() As String
        Get
            Return Me.VERSIONField
        End Get
        Set
            If (Object.ReferenceEquals(Me.VERSIONField, value) <> true) Then
                Me.VERSIONField = value
                Me.RaisePropertyChanged("VERSION")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ZIP() As String
        Get
            Return Me.ZIPField
        End Get
        Set
            ' Like the other string members, ZIP has no length or format check here. Any string,
            ' including Nothing, is stored as given.
            If (Object.ReferenceEquals(Me.ZIPField, value) <> true) Then
                Me.ZIPField = value
                Me.RaisePropertyChanged("ZIP")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Handlers attached here receive this instance as sender and the changed property's name in
    ''' the event args. The names match the property identifiers exactly, in upper case.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected, so a subclass can raise change notices for its own members. RaiseEvent with no
    ''' handlers attached does nothing, so no null check is needed, and handlers run synchronously
    ''' on the setter's thread.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' A new PropertyChangedEventArgs is made per call. The name is passed through unchecked,
        ' so a misspelled name would notify a property that does not exist.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Groups one CCMASTER and nine arrays of other contract types under a single contract. It only
''' stores and hands back these references and does not check that the arrays relate to one another.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute([Name]:="msTokenMaster", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class msTokenMaster
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Excluded from field-based serialization for the same reason as in CLIENT. Unknown members
    ''' survive only through the data contract path.
    ''' </summary>
    <System.NonSerialized()> _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' An array that is absent from a field-based stream stays Nothing, not empty, so callers must
    ''' test for Nothing before taking Length or looping.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private bscorpsField() As BSCORP

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private bsinfoesField() As BSINFO

    ''' <summary>
    ''' A single object rather than an array, unlike every other member of this class.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private masterField As CCMASTER

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private parcelsField() As PARCEL

    ''' <summary>
    ''' PROPERTY is a Visual Basic keyword, so the element type is written in brackets. The type
    ''' name itself is still PROPERTY.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private propertiesField() As [PROPERTY]

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private setlchrgsField() As SETLCHRG

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private ticommitsField() As TICOMMIT

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private tiendorsementsField() As TIENDORSEMENT

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private tilendersField() As TILENDER

    <System.Runtime.Serialization.OptionalFieldAttribute()> _
    Private tiownersField() As TIOWNER

    <Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property bscorps() As BSCORP()
        Get
            Return Me.bscorpsField
        End Get
        Set
            ' Only swapping in a different array raises PropertyChanged. Replacing an element
            ' inside bscorps, or changing an element's own fields, raises nothing on this
            ' container.
            If (Object.ReferenceEquals(Me.bscorpsField, value) <> true) Then
                Me.bscorpsField = value
                Me.RaisePropertyChanged("bscorps")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property bsinfoes() As BSINFO()
        Get
            Return Me.bsinfoesField
        End Get
        Set
            If (Object.ReferenceEquals(Me.bsinfoesField, value) <> true) Then
                Me.bsinfoesField = value
                Me.RaisePropertyChanged("bsinfoes")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property master() As CCMASTER
        Get
            Return Me.masterField
        End Get
        Set
            ' Assigning the same CCMASTER instance again raises nothing. Assigning another
            ' instance raises PropertyChanged even if its contents match.
            If (Object.ReferenceEquals(Me.masterField, value) <> true) Then
                Me.masterField = value
                Me.RaisePropertyChanged("master")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property parcels() As PARCEL()
        Get
            Return Me.parcelsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.parcelsField, value) <> true) Then
                Me.parcelsField = value
                Me.RaisePropertyChanged("parcels")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property properties() As [PROPERTY]()
        Get
            ' Returns the stored array itself, so changes a caller makes to its elements show in
            ' this object without notification.
            Return Me.propertiesField
        End Get
        Set
            If (Object.ReferenceEquals(Me.propertiesField, value) <> true) Then
                Me.propertiesField = value
                Me.RaisePropertyChanged("properties")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property setlchrgs() As SETLCHRG()
        Get
            Return Me.setlchrgsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.setlchrgsField, value) <> true) Then
                Me.setlchrgsField = value
                Me.RaisePropertyChanged("setlchrgs")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ticommits() As TICOMMIT()
        Get
            Return Me.ticommitsField
        End Get
        Set
            ' Assigning Nothing clears the array and raises PropertyChanged once. Assigning
            ' Nothing again raises nothing.
            If (Object.ReferenceEquals(Me.ticommitsField, value) <> true) Then
                Me.ticommitsField = value
                Me.RaisePropertyChanged("ticommits")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property tiendorsements() As TIENDORSEMENT()
        Get
            Return Me.tiendorsementsField
        End Get
        Set
            If (Object.ReferenceEquals(Me.tiendorsementsField, value) <> true) Then
                Me.tiendorsementsField = value
                Me.RaisePropertyChanged("tiendorsements")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property tilenders() As TILENDER()
        Get
            Return Me.tilendersField
        End Get
        Set
            If (Object.ReferenceEquals(Me.tilendersField, value) <> true) Then
                Me.tilendersField = value
                Me.RaisePropertyChanged("tilenders")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property tiowners() As TIOWNER()
        Get
            Return Me.tiownersField
        End Get
        Set
            ' Last data member. With no Order set, the data contract serializer writes members in
            ' alphabetical order, not in declaration order.
            If (Object.ReferenceEquals(Me.tiownersField, value) <> true) Then
                Me.tiownersField = value
                Me.RaisePropertyChanged("tiowners")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This event belongs to msTokenMaster alone. Changes inside the contained objects are not
    ''' forwarded through it.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Mirrors CLIENT's helper. It raises only this object's event, with the member name as given.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
