' Carries one record of String, Long and nullable Decimal values as a WCF data contract, so each
' public property maps to one element of the same name in the contract namespace given on the
' class. Each property setter stores its value in a private backing field. Only when the new value
' differs from the stored one does it call RaisePropertyChanged, which raises PropertyChanged for
' bound listeners. Elements that no property matches are kept in ExtensionData when a message is
' read and written back on the next write, so they survive a round trip through this class. The
' contract Name and Namespace must stay equal to the service's, or incoming elements will not
' match. No DataMember sets an Order, so members are written in alphabetical order of their names.
Option Strict On
Option Explicit On


Namespace WCFAtoms
'''<summary>
'''SETLCHRG
'''</summary>
<System.Runtime.Serialization.DataContractAttribute(Name:="SETLCHRG", [Namespace]:="http://schemas.datacontract.org/2004/07/AtomPublic.Common.Data"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
Public Class SETLCHRG
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' NonSerialized keeps the extension data out of the [Serializable] formatter path. The
    ''' DataContractSerializer instead fills and reads it through the ExtensionData property, so
    ''' unknown elements survive only contract-serializer round trips.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets the [Serializable] formatters accept a stream that lacks this field and
    ''' leave it at its default. Every following field carries the same attribute and so gets the
    ''' same tolerance.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private COMPANYIDField As String
    
    ''' <summary>
    ''' Unlike the other value fields this is a plain Long, so an instance never assigned, or a
    ''' message without this element, reads as 0 rather than Nothing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SETLCHRGSIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMADDRXField As String
    
    ''' <summary>
    ''' Nullable Decimal lets an absent or nil element stay distinct from zero: Nothing means no
    ''' value, while 0 is a stored value like any other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMANNUALField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMAPPGFEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMBUYERField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMDESCField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMDOCSField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMFILENOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMFROMField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMFRSTINField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMGFEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMGFECRGField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMMOAMTField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMMODUEField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMMONTHSField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMNAMEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMNOField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPAGESField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPAYCDField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPAYEEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPERCNTField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPOCField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPOCAMTField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPOCPARField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPOCSRCField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMPROCODField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMREGZField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMSELLERField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMSHOWTSField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMSUBField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMTHRUField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMTOTALField As Nullable(Of Decimal)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SITMTOTCNGField As String
    
    ''' <summary>
    ''' The serializer sets this on read with the elements that no property matches and reads it
    ''' again on write. Replacing or clearing it drops those elements from the next message, and
    ''' changing it raises no PropertyChanged.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            ' Returns the held ExtensionDataObject reference itself, so two records given the same
            ' object through the setter share it.
            Return Me.extensionDataField
        End Get
        Set
            ' Code that copies a record by assigning properties one by one must copy ExtensionData
            ' too, or the unmatched elements are lost from the copy.
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataMember sits on the property, not the field, so the serializer writes through this setter
    ''' on read and reads this getter on write. The element name is the property name, so renaming
    ''' the property changes the wire format. On a freshly deserialized object no handler can be
    ''' attached yet, so those setter calls notify nobody.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property COMPANYID() As String
        Get
            Return Me.COMPANYIDField
        End Get
        Set
            ' Strings are compared by reference, not by content. Assigning Nothing over Nothing,
            ' or the very instance already held, is skipped. A different String instance with
            ' identical text still counts as a change, stores the new instance and raises the
            ' event.
            If (Object.ReferenceEquals(Me.COMPANYIDField, value) <> true) Then
                Me.COMPANYIDField = value
                ' The literal must match the property name exactly, since listeners look
                ' properties up by this string. A misspelling would notify a wrong property or
                ' none, with no error.
                Me.RaisePropertyChanged("COMPANYID")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SETLCHRGSID() As Long
        Get
            ' Getters only return the field, so reading any property has no side effects and never
            ' raises PropertyChanged.
            Return Me.SETLCHRGSIDField
        End Get
        Set
            ' Long.Equals compares the numbers, so setting 5 while 5 is stored does nothing, and
            ' setting 0 on a new instance is skipped because 0 is already the default.
            If (Me.SETLCHRGSIDField.Equals(value) <> true) Then
                Me.SETLCHRGSIDField = value
                Me.RaisePropertyChanged("SETLCHRGSID")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMADDRX() As String
        Get
            Return Me.SITMADDRXField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMADDRXField, value) <> true) Then
                Me.SITMADDRXField = value
                Me.RaisePropertyChanged("SITMADDRX")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMANNUAL() As Nullable(Of Decimal)
        Get
            Return Me.SITMANNUALField
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing against any number as
            ' different, and otherwise compares by Decimal value. Storing 1.00 over 1.0 is
            ' therefore skipped, and the field keeps the 1.0 it already held, with its scale.
            If (Me.SITMANNUALField.Equals(value) <> true) Then
                Me.SITMANNUALField = value
                Me.RaisePropertyChanged("SITMANNUAL")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMAPPGFE() As String
        Get
            Return Me.SITMAPPGFEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMAPPGFEField, value) <> true) Then
                Me.SITMAPPGFEField = value
                Me.RaisePropertyChanged("SITMAPPGFE")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMBUYER() As Nullable(Of Decimal)
        Get
            Return Me.SITMBUYERField
        End Get
        Set
            ' Setting Nothing while a number is held counts as a change and raises the event,
            ' while setting Nothing a second time does not.
            If (Me.SITMBUYERField.Equals(value) <> true) Then
                Me.SITMBUYERField = value
                Me.RaisePropertyChanged("SITMBUYER")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMDESC() As String
        Get
            Return Me.SITMDESCField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMDESCField, value) <> true) Then
                Me.SITMDESCField = value
                Me.RaisePropertyChanged("SITMDESC")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMDOCS() As Nullable(Of Decimal)
        Get
            Return Me.SITMDOCSField
        End Get
        Set
            ' No Decimal property checks range or sign: negative values, fractions and values of
            ' any size are stored as given and raise the event like any other change.
            If (Me.SITMDOCSField.Equals(value) <> true) Then
                Me.SITMDOCSField = value
                Me.RaisePropertyChanged("SITMDOCS")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMFILENO() As String
        Get
            Return Me.SITMFILENOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMFILENOField, value) <> true) Then
                Me.SITMFILENOField = value
                Me.RaisePropertyChanged("SITMFILENO")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMFROM() As String
        Get
            Return Me.SITMFROMField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMFROMField, value) <> true) Then
                Me.SITMFROMField = value
                Me.RaisePropertyChanged("SITMFROM")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMFRSTIN() As String
        Get
            Return Me.SITMFRSTINField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMFRSTINField, value) <> true) Then
                Me.SITMFRSTINField = value
                Me.RaisePropertyChanged("SITMFRSTIN")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMGFE() As String
        Get
            Return Me.SITMGFEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMGFEField, value) <> true) Then
                Me.SITMGFEField = value
                Me.RaisePropertyChanged("SITMGFE")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMGFECRG() As Nullable(Of Decimal)
        Get
            Return Me.SITMGFECRGField
        End Get
        Set
            If (Me.SITMGFECRGField.Equals(value) <> true) Then
                Me.SITMGFECRGField = value
                Me.RaisePropertyChanged("SITMGFECRG")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMMOAMT() As Nullable(Of Decimal)
        Get
            Return Me.SITMMOAMTField
        End Get
        Set
            If (Me.SITMMOAMTField.Equals(value) <> true) Then
                Me.SITMMOAMTField = value
                Me.RaisePropertyChanged("SITMMOAMT")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMMODUE() As Nullable(Of Decimal)
        Get
            Return Me.SITMMODUEField
        End Get
        Set
            If (Me.SITMMODUEField.Equals(value) <> true) Then
                Me.SITMMODUEField = value
                Me.RaisePropertyChanged("SITMMODUE")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMMONTHS() As Nullable(Of Decimal)
        Get
            Return Me.SITMMONTHSField
        End Get
        Set
            If (Me.SITMMONTHSField.Equals(value) <> true) Then
                Me.SITMMONTHSField = value
                Me.RaisePropertyChanged("SITMMONTHS")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMNAME() As String
        Get
            Return Me.SITMNAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMNAMEField, value) <> true) Then
                Me.SITMNAMEField = value
                Me.RaisePropertyChanged("SITMNAME")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMNO() As Nullable(Of Decimal)
        Get
            Return Me.SITMNOField
        End Get
        Set
            If (Me.SITMNOField.Equals(value) <> true) Then
                Me.SITMNOField = value
                Me.RaisePropertyChanged("SITMNO")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPAGES() As Nullable(Of Decimal)
        Get
            Return Me.SITMPAGESField
        End Get
        Set
            If (Me.SITMPAGESField.Equals(value) <> true) Then
                Me.SITMPAGESField = value
                Me.RaisePropertyChanged("SITMPAGES")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPAYCD() As Nullable(Of Decimal)
        Get
            Return Me.SITMPAYCDField
        End Get
        Set
            If (Me.SITMPAYCDField.Equals(value) <> true) Then
                Me.SITMPAYCDField = value
                Me.RaisePropertyChanged("SITMPAYCD")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPAYEE() As String
        Get
            Return Me.SITMPAYEEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMPAYEEField, value) <> true) Then
                Me.SITMPAYEEField = value
                Me.RaisePropertyChanged("SITMPAYEE")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPERCNT() As Nullable(Of Decimal)
        Get
            Return Me.SITMPERCNTField
        End Get
        Set
            If (Me.SITMPERCNTField.Equals(value) <> true) Then
                Me.SITMPERCNTField = value
                Me.RaisePropertyChanged("SITMPERCNT")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPOC() As String
        Get
            Return Me.SITMPOCField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMPOCField, value) <> true) Then
                Me.SITMPOCField = value
                Me.RaisePropertyChanged("SITMPOC")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPOCAMT() As Nullable(Of Decimal)
        Get
            Return Me.SITMPOCAMTField
        End Get
        Set
            If (Me.SITMPOCAMTField.Equals(value) <> true) Then
                Me.SITMPOCAMTField = value
                Me.RaisePropertyChanged("SITMPOCAMT")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPOCPAR() As String
        Get
            Return Me.SITMPOCPARField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMPOCPARField, value) <> true) Then
                Me.SITMPOCPARField = value
                Me.RaisePropertyChanged("SITMPOCPAR")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPOCSRC() As Nullable(Of Decimal)
        Get
            Return Me.SITMPOCSRCField
        End Get
        Set
            If (Me.SITMPOCSRCField.Equals(value) <> true) Then
                Me.SITMPOCSRCField = value
                Me.RaisePropertyChanged("SITMPOCSRC")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMPROCOD() As String
        Get
            Return Me.SITMPROCODField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMPROCODField, value) <> true) Then
                Me.SITMPROCODField = value
                Me.RaisePropertyChanged("SITMPROCOD")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMREGZ() As String
        Get
            Return Me.SITMREGZField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMREGZField, value) <> true) Then
                Me.SITMREGZField = value
                Me.RaisePropertyChanged("SITMREGZ")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMSELLER() As Nullable(Of Decimal)
        Get
            Return Me.SITMSELLERField
        End Get
        Set
            If (Me.SITMSELLERField.Equals(value) <> true) Then
                Me.SITMSELLERField = value
                Me.RaisePropertyChanged("SITMSELLER")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMSHOWTS() As String
        Get
            Return Me.SITMSHOWTSField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMSHOWTSField, value) <> true) Then
                Me.SITMSHOWTSField = value
                Me.RaisePropertyChanged("SITMSHOWTS")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMSUB() As String
        Get
            Return Me.SITMSUBField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMSUBField, value) <> true) Then
                Me.SITMSUBField = value
                Me.RaisePropertyChanged("SITMSUB")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMTHRU() As String
        Get
            Return Me.SITMTHRUField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMTHRUField, value) <> true) Then
                Me.SITMTHRUField = value
                Me.RaisePropertyChanged("SITMTHRU")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMTOTAL() As Nullable(Of Decimal)
        Get
            Return Me.SITMTOTALField
        End Get
        Set
            ' The setter stores the value as given; nothing in this class recomputes it from, or
            ' checks it against, the other values on the record.
            If (Me.SITMTOTALField.Equals(value) <> true) Then
                Me.SITMTOTALField = value
                Me.RaisePropertyChanged("SITMTOTAL")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SITMTOTCNG() As String
        Get
            Return Me.SITMTOTCNGField
        End Get
        Set
            If (Object.ReferenceEquals(Me.SITMTOTCNGField, value) <> true) Then
                Me.SITMTOTCNGField = value
                Me.RaisePropertyChanged("SITMTOTCNG")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Declared as a VB Event, so RaiseEvent does nothing when no handler is attached. Handlers run
    ''' synchronously on the thread that calls the setter, before the setter returns.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected so a derived class can signal its own properties. It passes on exactly the name it
    ''' is given, with no check that such a property exists.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
