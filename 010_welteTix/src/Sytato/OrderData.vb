' Defines the OrderData data contract, carrying identifiers, status, loan and sale figures, a
' property address, child collections and audit dates. Each property reads straight from a private
' backing field. Each setter writes the field and calls RaisePropertyChanged only when the new
' value differs, so bound listeners see one PropertyChanged per real change. The DataMember
' settings fix the wire format: Id and ClosingOfficeGuid are required, the rest are left out when
' null, and Order values 2 through 22 fix the element sequence. Unknown incoming elements are kept
' in ExtensionData, so a read-then-write cycle does not drop them.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Namespace Sytato
' ReSharper disable once RedundantExtendsListEntry
<Serializable()>
<DebuggerStepThrough()>
<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<DataContract(Name:="OrderData", [Namespace]:="http://tempuri.org/")>
Public Class OrderData
    Inherits Object
    Implements IExtensibleDataObject, INotifyPropertyChanged
    ''' <summary>
    ''' Excluded from Serializable serialization; for data contracts the extension data travels
    ''' through the ExtensionData property instead.
    ''' </summary>
    <NonSerialized()>
    Private extensionDataField As ExtensionDataObject

    ''' <summary>
    ''' Carries no OptionalField mark, unlike most fields here, matching the IsRequired flag on Id;
    ''' ClosingOfficeGuidField is the same.
    ''' </summary>
    Private IdField As Guid?

    ''' <summary>
    ''' OptionalField lets runtime serialization read older streams that lack this field, leaving it
    ''' Nothing instead of failing.
    ''' </summary>
    <OptionalField()>
    Private StatusField As String

    <OptionalField()>
    Private FileNumberField As String

    <OptionalField()>
    Private TransactionTypeField As String

    <OptionalField()>
    Private NeedByDateField As String

    <OptionalField()>
    Private LoanNumberField As String

    <OptionalField()>
    Private LoanTypeField As String

    <OptionalField()>
    Private LoanAmountField As String

    <OptionalField()>
    Private SaleAmountField As String

    <OptionalField()>
    Private PropertyField As PropertyAddress

    <OptionalField()>
    Private ProductsField As ArrayOfProductData

    <OptionalField()>
    Private PartiesField As ArrayOfPartyData

    <OptionalField()>
    Private CommentsField As ArrayOfCommentData

    <OptionalField()>
    Private FieldsField As ArrayOfFieldData

    <OptionalField()>
    Private DocumentsField As ArrayOfDocumentData

    <OptionalField()>
    Private SourceField As String

    <OptionalField()>
    Private DateCreatedField As String

    <OptionalField()>
    Private DateSubmittedField As String

    <OptionalField()>
    Private DateCompletedField As String

    <OptionalField()>
    Private ErrorMessageField As String

    Private ClosingOfficeGuidField As Guid?

    <OptionalField()>
    Private SettlementOfficerIdField As String

    <OptionalField()>
    Private NoteField As String

    ''' <summary>
    ''' Raised from RaisePropertyChanged by each setter that changes its field; the ExtensionData
    ''' setter never raises it.
    ''' </summary>
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' DataContractSerializer stores elements it cannot map to a DataMember here on read and writes
    ''' them back on write. Data added by a newer contract therefore survives a round trip through
    ''' this class.
    ''' </summary>
    Property ExtensionData As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    ''' <summary>
    ''' IsRequired makes deserialization fail when the Id element is missing, and the element is
    ''' always written even when Id is Nothing. With no Order, Id and Status sort alphabetically
    ''' before every ordered member, so the wire sequence starts Id, Status, FileNumber (Order 2).
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property Id As Guid?
        Get
            Return Me.IdField
        End Get
        Set
            ' Nullable Equals compares values. Setting the same Guid twice, or Nothing over
            ' Nothing, leaves the field alone and raises no event, while Nothing versus a Guid
            ' counts as a change.
            If Not Me.IdField.Equals(value) Then
                Me.IdField = value
                Me.RaisePropertyChanged("Id")
            End If
        End Set
    End Property
    ''' <summary>
    ''' EmitDefaultValue False drops the element from output while Status is Nothing; an empty
    ''' string is still written.
    ''' </summary>
    <DataMember(EmitDefaultValue:=False)>
    Public Property Status As String
        Get
            Return Me.StatusField
        End Get
        Set
            ' ReferenceEquals tests identity, not text. Assigning a different String instance with
            ' equal characters still raises PropertyChanged, while reassigning the same instance
            ' does nothing. All string and object setters below follow this pattern.
            If Not Object.ReferenceEquals(Me.StatusField, value) Then
                Me.StatusField = value
                Me.RaisePropertyChanged("Status")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=2)>
    Public Property FileNumber As String
        Get
            Return Me.FileNumberField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.FileNumberField, value) Then
                Me.FileNumberField = value
                Me.RaisePropertyChanged("FileNumber")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=3)>
    Public Property TransactionType As String
        Get
            Return Me.TransactionTypeField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.TransactionTypeField, value) Then
                Me.TransactionTypeField = value
                Me.RaisePropertyChanged("TransactionType")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dates and amounts such as NeedByDate, LoanAmount and SaleAmount are held as plain strings;
    ''' nothing here parses or validates their format.
    ''' </summary>
    <DataMember(EmitDefaultValue:=False, Order:=4)>
    Public Property NeedByDate As String
        Get
            Return Me.NeedByDateField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.NeedByDateField, value) Then
                Me.NeedByDateField = value
                Me.RaisePropertyChanged("NeedByDate")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=5)>
    Public Property LoanNumber As String
        Get
            Return Me.LoanNumberField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.LoanNumberField, value) Then
                Me.LoanNumberField = value
                Me.RaisePropertyChanged("LoanNumber")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=6)>
    Public Property LoanType As String
        Get
            Return Me.LoanTypeField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.LoanTypeField, value) Then
                Me.LoanTypeField = value
                Me.RaisePropertyChanged("LoanType")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=7)>
    Public Property LoanAmount As String
        Get
            Return Me.LoanAmountField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.LoanAmountField, value) Then
                Me.LoanAmountField = value
                Me.RaisePropertyChanged("LoanAmount")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=8)>
    Public Property SaleAmount As String
        Get
            Return Me.SaleAmountField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.SaleAmountField, value) Then
                Me.SaleAmountField = value
                Me.RaisePropertyChanged("SaleAmount")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Brackets escape the Property keyword; the data member and the name passed to
    ''' RaisePropertyChanged are both Property.
    ''' </summary>
    <DataMember(EmitDefaultValue:=False, Order:=9)>
    Public Property [Property] As PropertyAddress
        Get
            Return Me.PropertyField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.PropertyField, value) Then
                Me.PropertyField = value
                Me.RaisePropertyChanged("Property")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only replacing the whole collection object raises PropertyChanged; adding to or editing the
    ''' existing collection goes unnoticed here. The same holds for Parties, Comments, Fields and
    ''' Documents.
    ''' </summary>
    <DataMember(EmitDefaultValue:=False, Order:=10)>
    Public Property Products As ArrayOfProductData
        Get
            Return Me.ProductsField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.ProductsField, value) Then
                Me.ProductsField = value
                Me.RaisePropertyChanged("Products")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=11)>
    Public Property Parties As ArrayOfPartyData
        Get
            Return Me.PartiesField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.PartiesField, value) Then
                Me.PartiesField = value
                Me.RaisePropertyChanged("Parties")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=12)>
    Public Property Comments As ArrayOfCommentData
        Get
            Return Me.CommentsField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.CommentsField, value) Then
                Me.CommentsField = value
                Me.RaisePropertyChanged("Comments")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=13)>
    Public Property Fields As ArrayOfFieldData
        Get
            Return Me.FieldsField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.FieldsField, value) Then
                Me.FieldsField = value
                Me.RaisePropertyChanged("Fields")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=14)>
    Public Property Documents As ArrayOfDocumentData
        Get
            Return Me.DocumentsField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.DocumentsField, value) Then
                Me.DocumentsField = value
                Me.RaisePropertyChanged("Documents")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=15)>
    Public Property Source As String
        Get
            Return Me.SourceField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.SourceField, value) Then
                Me.SourceField = value
                Me.RaisePropertyChanged("Source")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=16)>
    Public Property DateCreated As String
        Get
            Return Me.DateCreatedField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.DateCreatedField, value) Then
                Me.DateCreatedField = value
                Me.RaisePropertyChanged("DateCreated")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=17)>
    Public Property DateSubmitted As String
        Get
            Return Me.DateSubmittedField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.DateSubmittedField, value) Then
                Me.DateSubmittedField = value
                Me.RaisePropertyChanged("DateSubmitted")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=18)>
    Public Property DateCompleted As String
        Get
            Return Me.DateCompletedField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.DateCompletedField, value) Then
                Me.DateCompletedField = value
                Me.RaisePropertyChanged("DateCompleted")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=19)>
    Public Property ErrorMessage As String
        Get
            Return Me.ErrorMessageField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.ErrorMessageField, value) Then
                Me.ErrorMessageField = value
                Me.RaisePropertyChanged("ErrorMessage")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Required like Id: it is always written, as nil when Nothing, and a payload lacking it fails
    ''' to deserialize. Its setter uses value equality, as Id's does.
    ''' </summary>
    <DataMember(IsRequired:=True, Order:=20)>
    Public Property ClosingOfficeGuid As Guid?
        Get
            Return Me.ClosingOfficeGuidField
        End Get
        Set
            If Not Me.ClosingOfficeGuidField.Equals(value) Then
                Me.ClosingOfficeGuidField = value
                Me.RaisePropertyChanged("ClosingOfficeGuid")
            End If
        End Set
    End Property
    <DataMember(EmitDefaultValue:=False, Order:=21)>
    Public Property SettlementOfficerId As String
        Get
            Return Me.SettlementOfficerIdField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.SettlementOfficerIdField, value) Then
                Me.SettlementOfficerIdField = value
                Me.RaisePropertyChanged("SettlementOfficerId")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last in the sequence at Order 22, so Note is written after SettlementOfficerId.
    ''' </summary>
    <DataMember(EmitDefaultValue:=False, Order:=22)>
    Public Property Note As String
        Get
            Return Me.NoteField
        End Get
        Set
            If Not Object.ReferenceEquals(Me.NoteField, value) Then
                Me.NoteField = value
                Me.RaisePropertyChanged("Note")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every setter funnels through here with its property's own name. RaiseEvent does nothing when
    ''' no handler is attached, so setters work on an unbound instance. Protected so subclasses can
    ''' raise notifications for their own properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
