' Defines DataContractSerializer contracts in the tempuri.org namespace: a property address with a
' nested legal description, a product record, and list types that serialize collections of
' product, party, comment, field and document records under fixed element names. Each record class
' keeps its values in private backing fields and exposes them through properties whose setters
' store the value and raise PropertyChanged only when the comparison finds a change. Incoming
' members that match no declared data member are kept in ExtensionData, so they are written out
' again on the next serialization. Element order on the wire comes from the Order values; members
' without an Order come first and ties are broken alphabetically.
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ComponentModel

Namespace Sytato

    ''' <summary>
    ''' Address record sent under the PropertyAddress name in the tempuri.org namespace. The
    ''' contract Name and Namespace, not the class name, decide the XML element names, so changing
    ''' either changes what the serializer reads and writes. DebuggerStepThrough makes the debugger
    ''' step over these simple accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PropertyAddress", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class PropertyAddress
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Receives any elements in the incoming XML that match no data member of this class and
        ''' gives them back when the object is serialized again. NonSerialized keeps this field out
        ''' of the Serializable field-based formatters, which only matter for that separate path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets Serializable-based deserialization accept a stream that lacks this
        ''' field and leave it as Nothing instead of failing. Every field in this file that carries
        ''' the attribute behaves the same way.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetNameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetDirectionPrefixField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StreetDirectionSuffixField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StateCodeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipCodeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountyField As String

        ''' <summary>
        ''' Nested legal description, serialized as a child element of the address. It stays Nothing
        ''' when the incoming address carries no LegalDesc element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LegalDescField As PropertyLegalDescription

        ''' <summary>
        ''' DataContractSerializer uses this through IExtensibleDataObject. It fills the property
        ''' while reading unknown members and emits its contents while writing.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The value is stored exactly as given, including Nothing, and no PropertyChanged
                ' is raised for it.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' No Order is given, so StreetNumber is written before every ordered member.
        ''' EmitDefaultValue false means a Nothing value produces no element at all, rather than an
        ''' empty or nil one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false)>  _
        Public Property StreetNumber() As String
            Get
                Return Me.StreetNumberField
            End Get
            Set
                ' ReferenceEquals compares string instances, not their text. Setting Nothing over
                ' Nothing does nothing. Assigning a different string object with the same
                ' characters still stores it and raises PropertyChanged. Every String and
                ' object-typed setter in this file uses the same test.
                If (Object.ReferenceEquals(Me.StreetNumberField, value) <> true) Then
                    Me.StreetNumberField = value
                    ' Raised after the field is assigned, so a handler that reads StreetNumber
                    ' already sees the new value.
                    Me.RaisePropertyChanged("StreetNumber")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 1 puts StreetName directly after StreetNumber. In this class the Order values run
        ''' from 1 to 11 in declaration order, so the XML follows the field list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=1)>  _
        Public Property StreetName() As String
            Get
                Return Me.StreetNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetNameField, value) <> true) Then
                    Me.StreetNameField = value
                    Me.RaisePropertyChanged("StreetName")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=2)>  _
        Public Property StreetType() As String
            Get
                Return Me.StreetTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetTypeField, value) <> true) Then
                    Me.StreetTypeField = value
                    Me.RaisePropertyChanged("StreetType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=3)>  _
        Public Property StreetDirectionPrefix() As String
            Get
                Return Me.StreetDirectionPrefixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetDirectionPrefixField, value) <> true) Then
                    Me.StreetDirectionPrefixField = value
                    Me.RaisePropertyChanged("StreetDirectionPrefix")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=4)>  _
        Public Property StreetDirectionSuffix() As String
            Get
                Return Me.StreetDirectionSuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StreetDirectionSuffixField, value) <> true) Then
                    Me.StreetDirectionSuffixField = value
                    Me.RaisePropertyChanged("StreetDirectionSuffix")
                End If
            End Set
        End Property

        ''' <summary>
        ''' UnitType (Order 5) and UnitNumber (Order 6) are independent strings. Nothing here
        ''' requires one when the other is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=5)>  _
        Public Property UnitType() As String
            Get
                Return Me.UnitTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitTypeField, value) <> true) Then
                    Me.UnitTypeField = value
                    Me.RaisePropertyChanged("UnitType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=6)>  _
        Public Property UnitNumber() As String
            Get
                Return Me.UnitNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitNumberField, value) <> true) Then
                    Me.UnitNumberField = value
                    Me.RaisePropertyChanged("UnitNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=7)>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property

        ''' <summary>
        ''' State code, zip code and county are free text. No length, case or format check is
        ''' applied on set or on serialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=8)>  _
        Public Property StateCode() As String
            Get
                Return Me.StateCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateCodeField, value) <> true) Then
                    Me.StateCodeField = value
                    Me.RaisePropertyChanged("StateCode")
                End If
            End Set
        End Property

        ''' <summary>
        ''' A string rather than a number, so a value such as 01234 keeps its leading zero through
        ''' serialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=9)>  _
        Public Property ZipCode() As String
            Get
                Return Me.ZipCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZipCodeField, value) <> true) Then
                    Me.ZipCodeField = value
                    Me.RaisePropertyChanged("ZipCode")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=10)>  _
        Public Property County() As String
            Get
                Return Me.CountyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CountyField, value) <> true) Then
                    Me.CountyField = value
                    Me.RaisePropertyChanged("County")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last member of the address, at Order 11. It is compared by reference, so changing fields
        ''' inside the existing PropertyLegalDescription raises nothing here. Only assigning a
        ''' different instance or Nothing does. Edits inside the object are reported on that
        ''' object's own PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=11)>  _
        Public Property LegalDesc() As PropertyLegalDescription
            Get
                Return Me.LegalDescField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LegalDescField, value) <> true) Then
                    Me.LegalDescField = value
                    Me.RaisePropertyChanged("LegalDesc")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every setter in the class raises this event through RaisePropertyChanged. The event
        ''' argument carries the same name string that the setter passed in.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work without
        ''' subscribers. Handlers run synchronously on the setting thread before the setter returns.
        ''' The method is Protected, so derived classes can raise notifications for their own
        ''' properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on every call. The name is passed through
            ' unchecked, so it must match the property name exactly for bindings to react.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' CollectionDataContract writes the list as an ArrayOfProductData element with one Product
    ''' child per entry, in list order. An empty list produces the element with no children.
    ''' Inheriting List(Of ProductData) gives callers all of List's members for building the
    ''' collection.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfProductData", [Namespace]:="http://tempuri.org/", ItemName:="Product"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfProductData
        Inherits System.Collections.Generic.List(Of ProductData)
    End Class

    ''' <summary>
    ''' Same shape as ArrayOfProductData. Each entry is written as a Party element inside
    ''' ArrayOfPartyData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfPartyData", [Namespace]:="http://tempuri.org/", ItemName:="Party"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfPartyData
        Inherits System.Collections.Generic.List(Of PartyData)
    End Class

    ''' <summary>
    ''' Same list pattern, with each entry written as a Comment element inside ArrayOfCommentData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfCommentData", [Namespace]:="http://tempuri.org/", ItemName:="Comment"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfCommentData
        Inherits System.Collections.Generic.List(Of CommentData)
    End Class

    ''' <summary>
    ''' Same list pattern, with each entry written as a Field element inside ArrayOfFieldData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfFieldData", [Namespace]:="http://tempuri.org/", ItemName:="Field"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfFieldData
        Inherits System.Collections.Generic.List(Of FieldData)
    End Class

    ''' <summary>
    ''' Same list pattern, with each entry written as a Document element inside ArrayOfDocumentData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfDocumentData", [Namespace]:="http://tempuri.org/", ItemName:="Document"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfDocumentData
        Inherits System.Collections.Generic.List(Of DocumentData)
    End Class

    ''' <summary>
    ''' Legal description carried by PropertyAddress.LegalDesc. All twenty-five values are strings,
    ''' so numeric- or date-like items such as Acreage or RecordingDate pass through as text with no
    ''' parsing or validation. The class uses the same change-notification and extension-data
    ''' pattern as the address.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PropertyLegalDescription", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class PropertyLegalDescription
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Keeps unrecognized incoming elements of the legal description so they survive a
        ''' read-then-write round trip. It is excluded from Serializable formatting by
        ''' NonSerialized.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubdivisionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SectionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LotField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitFromField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnitToField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BookField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PageField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BlockField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BuildingField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PhaseField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AcreageField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private QuarterField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolioField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LiberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SquareField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TaxParcelNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TownTaxAuthorityField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TownshipNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RangeNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PropertyPinField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AbstractNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InstrumentNumberField As String

        ''' <summary>
        ''' Stored and sent as a plain string, so its format is whatever the sender supplied.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecordingDateField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MetesAndBoundsField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' PropertyType and Subdivision both lack an Order, so the serializer writes them first and
        ''' orders them alphabetically: PropertyType, then Subdivision. Section follows at Order 2,
        ''' since no member in this class uses Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false)>  _
        Public Property PropertyType() As String
            Get
                Return Me.PropertyTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyTypeField, value) <> true) Then
                    Me.PropertyTypeField = value
                    Me.RaisePropertyChanged("PropertyType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false)>  _
        Public Property Subdivision() As String
            Get
                Return Me.SubdivisionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubdivisionField, value) <> true) Then
                    Me.SubdivisionField = value
                    Me.RaisePropertyChanged("Subdivision")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 2 makes Section the first ordered member. Lot, UnitFrom and the rest follow in
        ''' declaration order, up to 24.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=2)>  _
        Public Property Section() As String
            Get
                Return Me.SectionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SectionField, value) <> true) Then
                    Me.SectionField = value
                    Me.RaisePropertyChanged("Section")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=3)>  _
        Public Property Lot() As String
            Get
                Return Me.LotField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LotField, value) <> true) Then
                    Me.LotField = value
                    Me.RaisePropertyChanged("Lot")
                End If
            End Set
        End Property

        ''' <summary>
        ''' UnitFrom (Order 4) and UnitTo (Order 5) are two separate strings. No check ties one to
        ''' the other or compares them as a range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=4)>  _
        Public Property UnitFrom() As String
            Get
                Return Me.UnitFromField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitFromField, value) <> true) Then
                    Me.UnitFromField = value
                    Me.RaisePropertyChanged("UnitFrom")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=5)>  _
        Public Property UnitTo() As String
            Get
                Return Me.UnitToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnitToField, value) <> true) Then
                    Me.UnitToField = value
                    Me.RaisePropertyChanged("UnitTo")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Book (Order 6) and Page (Order 7) are written next to each other. They are still set and
        ''' notified independently.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=6)>  _
        Public Property Book() As String
            Get
                Return Me.BookField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BookField, value) <> true) Then
                    Me.BookField = value
                    Me.RaisePropertyChanged("Book")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=7)>  _
        Public Property Page() As String
            Get
                Return Me.PageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PageField, value) <> true) Then
                    Me.PageField = value
                    Me.RaisePropertyChanged("Page")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=8)>  _
        Public Property Block() As String
            Get
                Return Me.BlockField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BlockField, value) <> true) Then
                    Me.BlockField = value
                    Me.RaisePropertyChanged("Block")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=9)>  _
        Public Property Building() As String
            Get
                Return Me.BuildingField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BuildingField, value) <> true) Then
                    Me.BuildingField = value
                    Me.RaisePropertyChanged("Building")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=10)>  _
        Public Property Phase() As String
            Get
                Return Me.PhaseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PhaseField, value) <> true) Then
                    Me.PhaseField = value
                    Me.RaisePropertyChanged("Phase")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=11)>  _
        Public Property Acreage() As String
            Get
                Return Me.AcreageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AcreageField, value) <> true) Then
                    Me.AcreageField = value
                    Me.RaisePropertyChanged("Acreage")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=12)>  _
        Public Property Quarter() As String
            Get
                Return Me.QuarterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.QuarterField, value) <> true) Then
                    Me.QuarterField = value
                    Me.RaisePropertyChanged("Quarter")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=13)>  _
        Public Property Folio() As String
            Get
                Return Me.FolioField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FolioField, value) <> true) Then
                    Me.FolioField = value
                    Me.RaisePropertyChanged("Folio")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=14)>  _
        Public Property Liber() As String
            Get
                Return Me.LiberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LiberField, value) <> true) Then
                    Me.LiberField = value
                    Me.RaisePropertyChanged("Liber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=15)>  _
        Public Property Square() As String
            Get
                Return Me.SquareField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SquareField, value) <> true) Then
                    Me.SquareField = value
                    Me.RaisePropertyChanged("Square")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Parcel and authority identifiers at Orders 16 to 22 are plain strings. Their formatting,
        ''' including leading zeros or separators, is kept exactly as set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=16)>  _
        Public Property TaxParcelNumber() As String
            Get
                Return Me.TaxParcelNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TaxParcelNumberField, value) <> true) Then
                    Me.TaxParcelNumberField = value
                    Me.RaisePropertyChanged("TaxParcelNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=17)>  _
        Public Property TownTaxAuthority() As String
            Get
                Return Me.TownTaxAuthorityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TownTaxAuthorityField, value) <> true) Then
                    Me.TownTaxAuthorityField = value
                    Me.RaisePropertyChanged("TownTaxAuthority")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=18)>  _
        Public Property TownshipNumber() As String
            Get
                Return Me.TownshipNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TownshipNumberField, value) <> true) Then
                    Me.TownshipNumberField = value
                    Me.RaisePropertyChanged("TownshipNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=19)>  _
        Public Property RangeNumber() As String
            Get
                Return Me.RangeNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RangeNumberField, value) <> true) Then
                    Me.RangeNumberField = value
                    Me.RaisePropertyChanged("RangeNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=20)>  _
        Public Property PropertyPin() As String
            Get
                Return Me.PropertyPinField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PropertyPinField, value) <> true) Then
                    Me.PropertyPinField = value
                    Me.RaisePropertyChanged("PropertyPin")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=21)>  _
        Public Property AbstractNumber() As String
            Get
                Return Me.AbstractNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AbstractNumberField, value) <> true) Then
                    Me.AbstractNumberField = value
                    Me.RaisePropertyChanged("AbstractNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=22)>  _
        Public Property InstrumentNumber() As String
            Get
                Return Me.InstrumentNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InstrumentNumberField, value) <> true) Then
                    Me.InstrumentNumberField = value
                    Me.RaisePropertyChanged("InstrumentNumber")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=23)>  _
        Public Property RecordingDate() As String
            Get
                Return Me.RecordingDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecordingDateField, value) <> true) Then
                    Me.RecordingDateField = value
                    Me.RaisePropertyChanged("RecordingDate")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Highest Order (24), so MetesAndBounds is always the last element written for a legal
        ''' description.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=24)>  _
        Public Property MetesAndBounds() As String
            Get
                Return Me.MetesAndBoundsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MetesAndBoundsField, value) <> true) Then
                    Me.MetesAndBoundsField = value
                    Me.RaisePropertyChanged("MetesAndBounds")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Separate from the PropertyAddress event. A listener on the address hears only LegalDesc
        ''' being replaced, not changes made inside it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same notification helper as in the other classes. It raises synchronously and does
        ''' nothing without subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Product record, written as a Product element when it sits in an ArrayOfProductData. It
    ''' combines a required Guid Id and a required nullable Price with optional strings and a nested
    ''' FundingData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProductData", [Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class ProductData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Id and Price are the only backing fields here without OptionalField. A new instance
        ''' starts with Guid.Empty.
        ''' </summary>
        Private IdField As System.Guid

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CodeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As String

        ''' <summary>
        ''' A Nothing value here means no price was given, which is different from a price of zero.
        ''' </summary>
        Private PriceField As System.Nullable(Of Decimal)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusDescriptionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotesField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FundingField As FundingData

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' IsRequired makes DataContractSerializer throw while reading if the Id element is
        ''' missing. EmitDefaultValue keeps its default of true, so Guid.Empty is still written out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Id() As System.Guid
            Get
                Return Me.IdField
            End Get
            Set
                ' Guid is a value type, so Equals compares the whole value. Assigning the same
                ' Guid again raises no event, even from a separately parsed copy.
                If (Me.IdField.Equals(value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Id and Name have no Order, so they come first, alphabetically Id then Name. Code follows
        ''' at Order 2; no member in this class uses Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=2)>  _
        Public Property Code() As String
            Get
                Return Me.CodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CodeField, value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=3)>  _
        Public Property Type() As String
            Get
                Return Me.TypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TypeField, value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Required, and EmitDefaultValue is left true, so a Nothing price is still written as a
        ''' nil element. An incoming message must contain the Price element even when it is nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Price() As System.Nullable(Of Decimal)
            Get
                Return Me.PriceField
            End Get
            Set
                ' Nullable equality treats two Nothing values as equal and otherwise compares the
                ' decimals. For example, with 5.0 stored, setting 5.00 raises no event, because
                ' decimal equality ignores trailing zeros. The stored 5.0 keeps its scale.
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=5)>  _
        Public Property StatusDescription() As String
            Get
                Return Me.StatusDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusDescriptionField, value) <> true) Then
                    Me.StatusDescriptionField = value
                    Me.RaisePropertyChanged("StatusDescription")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=6)>  _
        Public Property Notes() As String
            Get
                Return Me.NotesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NotesField, value) <> true) Then
                    Me.NotesField = value
                    Me.RaisePropertyChanged("Notes")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Replacing the FundingData instance, or setting it to Nothing, raises Funding. Changes
        ''' made inside the existing instance are not reported on this object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([EmitDefaultValue]:=false, Order:=7)>  _
        Public Property Funding() As FundingData
            Get
                Return Me.FundingField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FundingField, value) <> true) Then
                    Me.FundingField = value
                    Me.RaisePropertyChanged("Funding")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Listeners on a product are notified for its own eight properties only. Nested Funding
        ''' changes are not forwarded here.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The helper is the same as in the address and legal description classes. Each class keeps
        ''' its own event, so subscribing to one object never receives another object's changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
