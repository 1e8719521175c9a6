' Defines the data contracts exchanged with a service: funding status, a party with a nested
' postal address, and simple name, text and value pairs for comments and fields. Each class is a
' passive bag of properties, and the data contract serializer reads and writes them through the
' public properties in the order the DataMember attributes set. Every setter stores a new value
' only when it differs from the current one, then raises PropertyChanged with the property's name,
' so bound views refresh without redundant notifications. Elements read from the wire that match
' no declared member are kept in ExtensionData and written back out, so reading and rewriting an
' instance does not drop them.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace Sytato

#Region "Funding Data"
    ''' <summary>
    ''' Funding and signing status of one transaction. Members without an Order are written before
    ''' the ordered ones, and RecordingNumber is the only such member here. The element sequence is
    ''' therefore RecordingNumber, Amount, SigningScheduled, Signed, SigningReleased,
    ''' SigningRecorded, Approved, FundsNeededToClose, and both ends of the exchange must agree on
    ''' it.
    ''' </summary>
    <Serializable>
    <DebuggerStepThrough>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="FundingData", [Namespace]:="http://tempuri.org/")>
    Public Class FundingData
        Implements IExtensibleDataObject, INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps this object out of binary serialization; the data contract
        ''' serializer handles it through ExtensionData, not as a data member.
        ''' </summary>
        <NonSerialized>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' The serializer fills this on read with elements that match no declared member and writes
        ''' its content back on write. Replacing or clearing it discards those elements on the next
        ''' write.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue False omits the element entirely when the value is Nothing, so an
        ''' absent element reads back as Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False)>
        Public Property RecordingNumber() As String
            Get
                Return RecordingNumberField
            End Get

            Set(value As String)

                ' Strings are compared by reference, not content. Assigning a different instance
                ' with the same text, such as a freshly read copy, still stores it and raises
                ' PropertyChanged, while assigning Nothing over Nothing raises nothing.
                If Not Object.ReferenceEquals(RecordingNumberField, value) Then
                    RecordingNumberField = value
                    RaisePropertyChanged("RecordingNumber")
                End If

            End Set
        End Property
        ''' <summary>
        ''' OptionalField lets binary deserialization of a stream that lacks this field succeed and
        ''' leave it Nothing.
        ''' </summary>
        <OptionalField>
        Private RecordingNumberField As String

        ''' <summary>
        ''' IsRequired makes reading fail when the element is absent. A Nothing value still
        ''' satisfies it, because it is written as a nil element rather than omitted.
        ''' </summary>
        <DataMember(IsRequired:=True, Order:=1)>
        Public Property Amount() As System.Nullable(Of Decimal)
            Get
                Return AmountField
            End Get

            Set(value As System.Nullable(Of Decimal))

                ' Nullable Equals treats two empty values as equal and otherwise compares the
                ' decimals by value. Changing 1.0 to 1.00 therefore raises no event and keeps the
                ' stored 1.0 with its original scale, while changing Nothing to 0 does raise.
                If Not AmountField.Equals(value) Then
                    AmountField = value
                    RaisePropertyChanged("Amount")
                End If

            End Set
        End Property
        ''' <summary>
        ''' Starts as Nothing, so a new instance sends nil for every required amount and flag until
        ''' each is set.
        ''' </summary>
        Private AmountField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' A Nullable Boolean gives each flag three states: Nothing means not known and is sent as
        ''' nil, which is distinct from False.
        ''' </summary>
        <DataMember(IsRequired:=True, Order:=2)>
        Public Property SigningScheduled() As System.Nullable(Of Boolean)
            Get
                Return SigningScheduledField
            End Get

            Set(value As System.Nullable(Of Boolean))

                If Not SigningScheduledField.Equals(value) Then
                    SigningScheduledField = value
                    RaisePropertyChanged("SigningScheduled")
                End If

            End Set
        End Property
        Private SigningScheduledField As System.Nullable(Of Boolean)

        <DataMember(IsRequired:=True, Order:=3)>
        Public Property Signed() As System.Nullable(Of Boolean)
            Get
                Return SignedField
            End Get

            Set(value As System.Nullable(Of Boolean))

                ' Moving from Nothing to False counts as a change here and raises PropertyChanged,
                ' because an empty Nullable never equals a value.
                If Not SignedField.Equals(value) Then
                    SignedField = value
                    RaisePropertyChanged("Signed")
                End If

            End Set
        End Property
        Private SignedField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' The flags are independent, and the setters enforce no sequence such as signed before
        ''' released or recorded, so any combination can be stored.
        ''' </summary>
        <DataMember(IsRequired:=True, Order:=4)>
        Public Property SigningReleased() As System.Nullable(Of Boolean)
            Get
                Return SigningReleasedField
            End Get

            Set(value As System.Nullable(Of Boolean))

                If Not SigningReleasedField.Equals(value) Then
                    SigningReleasedField = value
                    RaisePropertyChanged("SigningReleased")
                End If

            End Set
        End Property
        Private SigningReleasedField As System.Nullable(Of Boolean)

        <DataMember(IsRequired:=True, Order:=5)>
        Public Property SigningRecorded() As System.Nullable(Of Boolean)
            Get
                Return SigningRecordedField
            End Get

            Set(value As System.Nullable(Of Boolean))

                If Not SigningRecordedField.Equals(value) Then
                    SigningRecordedField = value
                    RaisePropertyChanged("SigningRecorded")
                End If

            End Set
        End Property
        Private SigningRecordedField As System.Nullable(Of Boolean)

        <DataMember(IsRequired:=True, Order:=6)>
        Public Property Approved() As System.Nullable(Of Boolean)
            Get
                Return ApprovedField
            End Get

            Set(value As System.Nullable(Of Boolean))

                If Not ApprovedField.Equals(value) Then
                    ApprovedField = value
                    RaisePropertyChanged("Approved")
                End If

            End Set
        End Property
        Private ApprovedField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Kept as Decimal, unlike the party's LoanAmount, which is text. No range or sign check is
        ''' applied, so a negative amount is stored as given.
        ''' </summary>
        <DataMember(IsRequired:=True, Order:=7)>
        Public Property FundsNeededToClose() As System.Nullable(Of Decimal)
            Get
                Return FundsNeededToCloseField
            End Get

            Set(value As System.Nullable(Of Decimal))

                If Not FundsNeededToCloseField.Equals(value) Then
                    FundsNeededToCloseField = value
                    RaisePropertyChanged("FundsNeededToClose")
                End If

            End Set
        End Property
        Private FundsNeededToCloseField As System.Nullable(Of Decimal)

        ''' <summary>
        ''' Raised synchronously on the setter's thread after the field is updated, so handlers read
        ''' the new value.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Takes the property name as a literal string, so renaming a property without updating its
        ''' string leaves listeners watching a stale name. Raising with no subscribers does nothing
        ''' in Visual Basic. The method is Protected, so derived classes can notify for their own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' One party to a transaction, either a person or a business, with contact, address and loan
    ''' details. Id and Type carry no Order and are written first, Id before Type by name. FirstName
    ''' through Mobile follow in Order 2 to 16.
    ''' </summary>
    <Serializable>
    <DebuggerStepThrough>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="PartyData", [Namespace]:="http://tempuri.org/")>
    Public Class PartyData
        Implements IExtensibleDataObject, INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As ExtensionDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Id and IsBusiness are the only required members of this class. A missing Id element
        ''' makes reading fail, while a nil Id reads back as Nothing.
        ''' </summary>
        <DataMember(IsRequired:=True)>
        Public Property Id() As System.Nullable(Of System.Guid)
            Get
                Return IdField
            End Get

            Set(value As System.Nullable(Of System.Guid))

                ' Guid equality compares the whole value, so reassigning an equal Guid obtained
                ' from elsewhere raises nothing.
                If Not IdField.Equals(value) Then
                    IdField = value
                    RaisePropertyChanged("Id")
                End If

            End Set
        End Property
        Private IdField As System.Nullable(Of System.Guid)

        ''' <summary>
        ''' The name is bracketed because Type is a Visual Basic keyword; both the serialized
        ''' element and the notified property name are plain Type.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False)>
        Public Property [Type]() As String
            Get
                Return TypeField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(TypeField, value) Then
                    TypeField = value
                    RaisePropertyChanged("Type")
                End If

            End Set
        End Property
        <OptionalField>
        Private TypeField As String

        ''' <summary>
        ''' Name parts are stored separately and never combined here. An unset part is left out of
        ''' the output, but an empty string is not the default value, so it is still sent.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public Property FirstName() As String
            Get
                Return FirstNameField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(FirstNameField, value) Then
                    FirstNameField = value
                    RaisePropertyChanged("FirstName")
                End If

            End Set
        End Property
        <OptionalField>
        Private FirstNameField As String

        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public Property MiddleName() As String
            Get
                Return MiddleNameField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(MiddleNameField, value) Then
                    MiddleNameField = value
                    RaisePropertyChanged("MiddleName")
                End If

            End Set
        End Property
        <OptionalField>
        Private MiddleNameField As String

        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public Property LastName() As String
            Get
                Return LastNameField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(LastNameField, value) Then
                    LastNameField = value
                    RaisePropertyChanged("LastName")
                End If

            End Set
        End Property
        <OptionalField>
        Private LastNameField As String

        ''' <summary>
        ''' A plain Boolean rather than a Nullable, so it always has a value. An instance never
        ''' assigned is written as False, and reading still requires the element to be present.
        ''' </summary>
        <DataMember(IsRequired:=True, Order:=5)>
        Public Property IsBusiness() As Boolean
            Get
                Return IsBusinessField
            End Get

            Set(value As Boolean)

                If Not IsBusinessField.Equals(value) Then
                    IsBusinessField = value
                    RaisePropertyChanged("IsBusiness")
                End If

            End Set
        End Property
        Private IsBusinessField As Boolean

        <DataMember(EmitDefaultValue:=False, Order:=6)>
        Public Property NamePrefix() As String
            Get
                Return NamePrefixField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(NamePrefixField, value) Then
                    NamePrefixField = value
                    RaisePropertyChanged("NamePrefix")
                End If

            End Set
        End Property
        <OptionalField>
        Private NamePrefixField As String

        <DataMember(EmitDefaultValue:=False, Order:=7)>
        Public Property NameSuffix() As String
            Get
                Return NameSuffixField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(NameSuffixField, value) Then
                    NameSuffixField = value
                    RaisePropertyChanged("NameSuffix")
                End If

            End Set
        End Property
        <OptionalField>
        Private NameSuffixField As String

        <DataMember(EmitDefaultValue:=False, Order:=8)>
        Public Property Phone() As String
            Get
                Return PhoneField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(PhoneField, value) Then
                    PhoneField = value
                    RaisePropertyChanged("Phone")
                End If

            End Set
        End Property
        <OptionalField>
        Private PhoneField As String

        <DataMember(EmitDefaultValue:=False, Order:=9)>
        Public Property Email() As String
            Get
                Return EmailField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(EmailField, value) Then
                    EmailField = value
                    RaisePropertyChanged("Email")
                End If

            End Set
        End Property
        <OptionalField>
        Private EmailField As String

        ''' <summary>
        ''' Holds a reference to an Address object. Replacing it with a different instance raises
        ''' Address here, but edits made inside the Address raise only that object's own
        ''' PropertyChanged, not this class's event.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=10)>
        Public Property Address() As Address
            Get
                Return AddressField
            End Get

            Set(value As Address)

                If Not Object.ReferenceEquals(AddressField, value) Then
                    AddressField = value
                    RaisePropertyChanged("Address")
                End If

            End Set
        End Property
        <OptionalField>
        Private AddressField As Address

        <DataMember(EmitDefaultValue:=False, Order:=11)>
        Public Property Notes() As String
            Get
                Return NotesField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(NotesField, value) Then
                    NotesField = value
                    RaisePropertyChanged("Notes")
                End If

            End Set
        End Property
        <OptionalField>
        Private NotesField As String

        <DataMember(EmitDefaultValue:=False, Order:=12)>
        Public Property MortgageeClause() As String
            Get
                Return MortgageeClauseField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(MortgageeClauseField, value) Then
                    MortgageeClauseField = value
                    RaisePropertyChanged("MortgageeClause")
                End If

            End Set
        End Property
        <OptionalField>
        Private MortgageeClauseField As String

        <DataMember(EmitDefaultValue:=False, Order:=13)>
        Public Property LoanNumber() As String
            Get
                Return LoanNumberField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(LoanNumberField, value) Then
                    LoanNumberField = value
                    RaisePropertyChanged("LoanNumber")
                End If

            End Set
        End Property
        <OptionalField>
        Private LoanNumberField As String

        ''' <summary>
        ''' The loan amount is carried as free text, not a number. No parsing or format check
        ''' happens, so callers must convert it themselves.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=14)>
        Public Property LoanAmount() As String
            Get
                Return LoanAmountField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(LoanAmountField, value) Then
                    LoanAmountField = value
                    RaisePropertyChanged("LoanAmount")
                End If

            End Set
        End Property
        <OptionalField>
        Private LoanAmountField As String

        <DataMember(EmitDefaultValue:=False, Order:=15)>
        Public Property Fax() As String
            Get
                Return FaxField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(FaxField, value) Then
                    FaxField = value
                    RaisePropertyChanged("Fax")
                End If

            End Set
        End Property
        <OptionalField>
        Private FaxField As String

        <DataMember(EmitDefaultValue:=False, Order:=16)>
        Public Property Mobile() As String
            Get
                Return MobileField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(MobileField, value) Then
                    MobileField = value
                    RaisePropertyChanged("Mobile")
                End If

            End Set
        End Property
        <OptionalField>
        Private MobileField As String

        ''' <summary>
        ''' This event is independent of the nested Address's event, so a listener that wants both
        ''' must subscribe to each object.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A postal address nested inside PartyData. Line1 and Line2 have no Order and are written
    ''' first in name order, followed by City, State, Zip and County. No member is required, and
    ''' each one is omitted when it is Nothing.
    ''' </summary>
    <Serializable>
    <DebuggerStepThrough>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="Address", [Namespace]:="http://tempuri.org/")>
    Public Class Address
        Implements IExtensibleDataObject, INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' Each nested Address keeps its own extension data, separate from the party that holds it,
        ''' so unknown address elements survive only while the same Address instance is kept.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                extensionDataField = value
            End Set
        End Property

        <DataMember(EmitDefaultValue:=False)>
        Public Property Line1() As String
            Get
                Return Line1Field
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(Line1Field, value) Then
                    Line1Field = value
                    RaisePropertyChanged("Line1")
                End If

            End Set
        End Property
        <OptionalField>
        Private Line1Field As String

        <DataMember(EmitDefaultValue:=False)>
        Public Property Line2() As String
            Get
                Return Line2Field
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(Line2Field, value) Then
                    Line2Field = value
                    RaisePropertyChanged("Line2")
                End If

            End Set
        End Property
        <OptionalField>
        Private Line2Field As String

        ''' <summary>
        ''' Order 2 is the lowest Order in this class, so City follows both unordered lines.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public Property City() As String
            Get
                Return CityField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(CityField, value) Then
                    CityField = value
                    RaisePropertyChanged("City")
                End If

            End Set
        End Property
        <OptionalField>
        Private CityField As String

        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public Property State() As String
            Get
                Return StateField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(StateField, value) Then
                    StateField = value
                    RaisePropertyChanged("State")
                End If

            End Set
        End Property
        <OptionalField>
        Private StateField As String

        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public Property Zip() As String
            Get
                Return ZipField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(ZipField, value) Then
                    ZipField = value
                    RaisePropertyChanged("Zip")
                End If

            End Set
        End Property
        <OptionalField>
        Private ZipField As String

        <DataMember(EmitDefaultValue:=False, Order:=5)>
        Public Property County() As String
            Get
                Return CountyField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(CountyField, value) Then
                    CountyField = value
                    RaisePropertyChanged("County")
                End If

            End Set
        End Property
        <OptionalField>
        Private CountyField As String

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A text and value pair. Both members are unordered, so they are written alphabetically as
    ''' Text then Value, and either is omitted when it is Nothing.
    ''' </summary>
    <Serializable>
    <DebuggerStepThrough>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="CommentData", [Namespace]:="http://tempuri.org/")>
    Public Class CommentData
        Implements IExtensibleDataObject, INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As ExtensionDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                extensionDataField = value
            End Set
        End Property

        <DataMember(EmitDefaultValue:=False)>
        Public Property Text() As String
            Get
                Return TextField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(TextField, value) Then
                    TextField = value
                    RaisePropertyChanged("Text")
                End If

            End Set
        End Property
        <OptionalField>
        Private TextField As String

        <DataMember(EmitDefaultValue:=False)>
        Public Property Value() As String
            Get
                Return ValueField
            End Get

            Set(value As String)

                ' Inside this setter the name value resolves to the parameter, not the property,
                ' because Visual Basic ignores case and the local name wins; reaching the property
                ' here would need Me.Value.
                If Not Object.ReferenceEquals(ValueField, value) Then
                    ValueField = value
                    RaisePropertyChanged("Value")
                End If

            End Set
        End Property
        <OptionalField>
        Private ValueField As String

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A named text and value pair. The unordered members are written alphabetically as Name, Text,
    ''' Value. None is required, so an empty element reads back with all three set to Nothing.
    ''' </summary>
    <Serializable>
    <DebuggerStepThrough>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <DataContract(Name:="FieldData", [Namespace]:="http://tempuri.org/")>
    Public Class FieldData
        Implements IExtensibleDataObject, INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As ExtensionDataObject

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                extensionDataField = value
            End Set
        End Property

        <DataMember(EmitDefaultValue:=False)>
        Public Property Name() As String
            Get
                Return NameField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(NameField, value) Then
                    NameField = value
                    RaisePropertyChanged("Name")
                End If

            End Set
        End Property
        <OptionalField>
        Private NameField As String

        <DataMember(EmitDefaultValue:=False)>
        Public Property Text() As String
            Get
                Return TextField
            End Get

            Set(value As String)

                ' The same reference comparison applies, so setting Text to an equal string from
                ' another source still notifies; listeners that care only about content changes
                ' must compare the text themselves.
                If Not Object.ReferenceEquals(TextField, value) Then
                    TextField = value
                    RaisePropertyChanged("Text")
                End If

            End Set
        End Property
        <OptionalField>
        Private TextField As String

        <DataMember(EmitDefaultValue:=False)>
        Public Property Value() As String
            Get
                Return ValueField
            End Get

            Set(value As String)

                If Not Object.ReferenceEquals(ValueField, value) Then
                    ValueField = value
                    ' The literal Value matches the property name exactly, so listeners filtering
                    ' on Name or Text see only their own changes.
                    RaisePropertyChanged("Value")
                End If

            End Set
        End Property
        <OptionalField>
        Private ValueField As String

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each contract class repeats this helper and its event instead of sharing a base class,
        ''' so a change to how notifications are raised must be made in every class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
#End Region

End Namespace
