' Defines the data-contract types that carry the result rows of several lookups: a search by
' closers documents file, a file-number lookup by borrower and loan, and three lookups keyed by
' email that return master IDs, client IDs, file numbers and, in the widest one, client name,
' status and property address. Every class follows one pattern. Each member is a private field
' behind a public property marked as a data member. Each setter stores the value and raises
' PropertyChanged only when it differs from the current one. An ExtensionData slot keeps elements
' that no member claims, so they can be written back unchanged.
Imports System.Runtime.Serialization

Namespace ccLink

''' <summary>
''' The contract Name and Namespace, not the class name, decide which XML element and namespace this
''' type maps to. Renaming the class is harmless on the wire, but editing either attribute value
''' stops it matching the payloads it is meant to read.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="uspSearchforClosersDocsFile_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class uspSearchforClosersDocsFile_Result
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This field is marked NonSerialized, so binary serialization skips it. Unknown members
    ''' captured during a data-contract read are kept only while the object is handled through the
    ''' data-contract serializer.
    ''' </summary>
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets binary deserialization accept older payloads that lack this field,
    ''' leaving it at its default instead of failing. It has no effect on the data-contract wire
    ''' format.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BSLASTNAMEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ClientIDField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FILENOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPCITYField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPSTATEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPSTREETField As String
    
    ''' <summary>
    ''' The data-contract serializer fills this slot with any incoming elements that match no data
    ''' member, and writes them out again on serialization. BrowsableAttribute(false) keeps it out
    ''' of property grids and designers.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataMember sets no Name, so the property name itself is the element name, and XML matching
    ''' is case-sensitive. Renaming BSLASTNAME, or changing its case, changes what is read and
    ''' written. The member is not required, so an absent element leaves the string at Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BSLASTNAME() As String
        Get
            Return Me.BSLASTNAMEField
        End Get
        Set
            ' String setters compare references, not contents. Assigning a different String
            ' instance holding the same text, such as "Smith" read twice from two payloads, still
            ' stores it and raises PropertyChanged. Assigning the very same instance, or Nothing
            ' over Nothing, raises nothing.
            If (Object.ReferenceEquals(Me.BSLASTNAMEField, value) <> true) Then
                Me.BSLASTNAMEField = value
                Me.RaisePropertyChanged("BSLASTNAME")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            ' Value-type setters use Equals, so setting CCMasterID to 42 when it already holds 42
            ' raises no event. If the element is absent the field stays 0, which cannot be told
            ' apart from a real ID of 0.
            If (Me.CCMasterIDField.Equals(value) <> true) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClientID() As Integer
        Get
            Return Me.ClientIDField
        End Get
        Set
            ' ClientID follows the same equality rule as CCMasterID. Its element name carries this
            ' exact casing, which differs from the ClientId and clientid spellings used by the
            ' other result types.
            If (Me.ClientIDField.Equals(value) <> true) Then
                Me.ClientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FILENO() As String
        Get
            Return Me.FILENOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                Me.FILENOField = value
                Me.RaisePropertyChanged("FILENO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPCITY() As String
        Get
            Return Me.PROPCITYField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPCITYField, value) <> true) Then
                Me.PROPCITYField = value
                Me.RaisePropertyChanged("PROPCITY")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPSTATE() As String
        Get
            Return Me.PROPSTATEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPSTATEField, value) <> true) Then
                Me.PROPSTATEField = value
                Me.RaisePropertyChanged("PROPSTATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPSTREET() As String
        Get
            Return Me.PROPSTREETField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPSTREETField, value) <> true) Then
                Me.PROPSTREETField = value
                Me.RaisePropertyChanged("PROPSTREET")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The event exists to satisfy INotifyPropertyChanged, so bound UI or other listeners can
    ''' refresh when a setter changes a value. The handler receives the instance as sender and the
    ''' property name as a string.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every setter routes through here with a literal name. That literal must stay identical to
    ''' the property name, or binding listeners will ignore the notification. With no subscribers,
    ''' RaiseEvent does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Same contract namespace as the other types, under a different contract name. Its members mix
''' plain Integer and Long fields with Nullable(Of Integer) fields, so absent numbers behave
''' differently depending on the member.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="uspGetFileNoByBorrowerandLoan_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class uspGetFileNoByBorrowerandLoan_Result
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BSNAMEField As String
    
    ''' <summary>
    ''' Nullable(Of Integer) lets a missing or nil BSORDER come through as Nothing rather than 0.
    ''' Callers should check HasValue before reading Value.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BSORDERField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CLOSETYPEField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' The field and property are spelled ClientId here, so the element this type expects is
    ''' ClientId, not the ClientID of the search result type.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ClientIdField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FILENOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private LENDNAMEField As String
    
    ''' <summary>
    ''' LOANAMOUNT is held as a nullable whole-number Integer. An absent amount stays Nothing rather
    ''' than 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private LOANAMOUNTField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private LOANNOField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPCITYField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPSTATEField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPSTREETField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PROPZIPField As String
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BSNAME() As String
        Get
            Return Me.BSNAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.BSNAMEField, value) <> true) Then
                Me.BSNAMEField = value
                Me.RaisePropertyChanged("BSNAME")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BSORDER() As System.Nullable(Of Integer)
        Get
            Return Me.BSORDERField
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and compares the underlying
            ' numbers otherwise. Going from Nothing to 3 raises BSORDER, 3 to 3 raises nothing,
            ' and 3 back to Nothing raises again.
            If (Me.BSORDERField.Equals(value) <> true) Then
                Me.BSORDERField = value
                Me.RaisePropertyChanged("BSORDER")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            If (Me.CCMasterIDField.Equals(value) <> true) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CLOSETYPE() As System.Nullable(Of Integer)
        Get
            Return Me.CLOSETYPEField
        End Get
        Set
            If (Me.CLOSETYPEField.Equals(value) <> true) Then
                Me.CLOSETYPEField = value
                Me.RaisePropertyChanged("CLOSETYPE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClientId() As Integer
        Get
            Return Me.ClientIdField
        End Get
        Set
            If (Me.ClientIdField.Equals(value) <> true) Then
                Me.ClientIdField = value
                ' The name raised here is "ClientId", matching this type's own property. It is not
                ' interchangeable with the spellings used in the other classes.
                Me.RaisePropertyChanged("ClientId")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FILENO() As String
        Get
            Return Me.FILENOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FILENOField, value) <> true) Then
                Me.FILENOField = value
                Me.RaisePropertyChanged("FILENO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LENDNAME() As String
        Get
            Return Me.LENDNAMEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.LENDNAMEField, value) <> true) Then
                Me.LENDNAMEField = value
                Me.RaisePropertyChanged("LENDNAME")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' LOANAMOUNT's setter follows the same nullable comparison as BSORDER. Clearing a value by
    ''' assigning Nothing counts as a change and notifies listeners.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LOANAMOUNT() As System.Nullable(Of Integer)
        Get
            Return Me.LOANAMOUNTField
        End Get
        Set
            If (Me.LOANAMOUNTField.Equals(value) <> true) Then
                Me.LOANAMOUNTField = value
                Me.RaisePropertyChanged("LOANAMOUNT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LOANNO() As String
        Get
            Return Me.LOANNOField
        End Get
        Set
            If (Object.ReferenceEquals(Me.LOANNOField, value) <> true) Then
                Me.LOANNOField = value
                Me.RaisePropertyChanged("LOANNO")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPCITY() As String
        Get
            Return Me.PROPCITYField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPCITYField, value) <> true) Then
                Me.PROPCITYField = value
                Me.RaisePropertyChanged("PROPCITY")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPSTATE() As String
        Get
            Return Me.PROPSTATEField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPSTATEField, value) <> true) Then
                Me.PROPSTATEField = value
                Me.RaisePropertyChanged("PROPSTATE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPSTREET() As String
        Get
            Return Me.PROPSTREETField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPSTREETField, value) <> true) Then
                Me.PROPSTREETField = value
                Me.RaisePropertyChanged("PROPSTREET")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PROPZIP() As String
        Get
            Return Me.PROPZIPField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PROPZIPField, value) <> true) Then
                Me.PROPZIPField = value
                Me.RaisePropertyChanged("PROPZIP")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This is the smallest result shape, just the two identifiers returned by the email lookup. It has
''' no file number or descriptive fields.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="uspGetCCMasterIDAndClientIDByEmail_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class uspGetCCMasterIDAndClientIDByEmail_Result
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    ''' <summary>
    ''' The lowercase clientid spelling is part of the element name this type reads. A payload that
    ''' sends ClientID or ClientId will not fill it, and the value lands in ExtensionData while this
    ''' field stays 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private clientidField As Integer
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            If (Me.CCMasterIDField.Equals(value) <> true) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' With no Order set, the serializer writes members in ordinal alphabetical order, so uppercase
    ''' CCMasterID comes before lowercase clientid. A reader built against this contract expects
    ''' that sequence.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property clientid() As Integer
        Get
            Return Me.clientidField
        End Get
        Set
            If (Me.clientidField.Equals(value) <> true) Then
                Me.clientidField = value
                Me.RaisePropertyChanged("clientid")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This shape extends the two-identifier email result with a file number. Its members are spelled
''' CCMasterID, FileNo and clientid, each casing taken as-is on the wire.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="uspGetCCMasterIDAndClientIDandFileNoByEmail_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class uspGetCCMasterIDAndClientIDandFileNoByEmail_Result
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    ''' <summary>
    ''' FileNo here is a different element name from the FILENO used by the search and borrower-loan
    ''' results. Code that copies file numbers between these types has to map the properties
    ''' explicitly.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FileNoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private clientidField As Integer
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            If (Me.CCMasterIDField.Equals(value) <> true) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FileNo() As String
        Get
            Return Me.FileNoField
        End Get
        Set
            ' FileNo uses the same reference comparison as the other string setters. An equal-text
            ' but separate string still triggers a change notification.
            If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property clientid() As Integer
        Get
            Return Me.clientidField
        End Get
        Set
            If (Me.clientidField.Equals(value) <> true) Then
                Me.clientidField = value
                Me.RaisePropertyChanged("clientid")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' This is the widest email-keyed result. On top of the identifiers and file number, it adds a
''' client name, a status string and a single combined property address instead of separate street,
''' city and state parts.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result", [Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex"),  _
 System.SerializableAttribute()>  _
Public Class uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CCMasterIDField As Long
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ClientNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FileNoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StatusField As String
    
    ''' <summary>
    ''' Ordinal ordering puts the uppercase-initial members CCMasterID, ClientName, FileNo and
    ''' Status ahead of clientid and propertyaddress. The fields are declared in that same sequence.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private clientidField As Integer
    
    ''' <summary>
    ''' The address arrives as one string, so unlike the other result types there is no separate
    ''' city, state or zip to read.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private propertyaddressField As String
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CCMasterID() As Long
        Get
            Return Me.CCMasterIDField
        End Get
        Set
            If (Me.CCMasterIDField.Equals(value) <> true) Then
                Me.CCMasterIDField = value
                Me.RaisePropertyChanged("CCMasterID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ClientName() As String
        Get
            Return Me.ClientNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ClientNameField, value) <> true) Then
                Me.ClientNameField = value
                Me.RaisePropertyChanged("ClientName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FileNo() As String
        Get
            Return Me.FileNoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FileNoField, value) <> true) Then
                Me.FileNoField = value
                Me.RaisePropertyChanged("FileNo")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Status() As String
        Get
            Return Me.StatusField
        End Get
        Set
            ' Status is free text carried as a string. The setter applies no validation, and any
            ' value, including Nothing, is stored and announced if its reference differs.
            If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                Me.StatusField = value
                Me.RaisePropertyChanged("Status")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property clientid() As Integer
        Get
            Return Me.clientidField
        End Get
        Set
            ' This setter compares the Integer by value. Assigning the same client ID again is a
            ' no-op, and only a different number raises the "clientid" notification.
            If (Me.clientidField.Equals(value) <> true) Then
                Me.clientidField = value
                Me.RaisePropertyChanged("clientid")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property propertyaddress() As String
        Get
            Return Me.propertyaddressField
        End Get
        Set
            If (Object.ReferenceEquals(Me.propertyaddressField, value) <> true) Then
                Me.propertyaddressField = value
                Me.RaisePropertyChanged("propertyaddress")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Each class declares its own PropertyChanged event and raiser rather than sharing a base
    ''' type. A change to the notification pattern has to be repeated in all five classes.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected scope lets a derived class raise notifications for members it adds, using the same
    ''' event and sender as the data members here.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
