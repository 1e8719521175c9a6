' Defines three data contracts that carry title-search and tax-certificate records between this
' program and a remote service. They are serialized either by the data contract serializer or by
' the [Serializable] formatters. Every property setter first compares the new value with the
' stored one, and only when they differ stores it and calls its class's RaisePropertyChanged, so
' listeners hear about each change the comparison detects. A tax certificate holds an array of
' request-content records, and each content record refers back to a certificate both by
' TaxCertificateID and by object reference. Members received from the service that these classes
' do not recognise are kept in ExtensionData, so they survive a read-modify-write round trip.
Option Explicit On

Imports System.Net.Mime.MediaTypeNames
Imports System.ServiceModel
Imports System.Web
Imports welteTix.CCconn
Imports Spire.Pdf.Fields
Imports TXTextControl
Imports TXTextControl.ReportingEngine

Namespace ccLink

    ''' <summary>
    ''' Wire shape of one title search. Incoming XML is matched against the contract name and
    ''' namespace given in this attribute, not against the VB class name, so those two values must
    ''' stay equal to the service's. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
    System.Diagnostics.DebuggerStepThroughAttribute(), System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.Model.TelteNex", Name:="TitleSearchContent")>
    <Serializable()>
    Public Class TitleSearchContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Left out of [Serializable] formatter output, so after such a deserialization this field
        ''' is Nothing and any unrecognised members it held are lost. The data contract serializer
        ''' fills it through ExtensionData instead.
        ''' </summary>
        <NonSerialized>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets the [Serializable] formatters read a stream that lacks this field
        ''' without throwing, leaving the type's default. The same attribute on every field below
        ''' lets older and newer streams be read.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private AcceptedByPartnerField As String

        ''' <summary>
        ''' Nullable, so a record with no creation time can be told apart from one created at
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CreatedDateTimeField As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private IDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PartnerNotesField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TitleSearchRequestcontentField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private requestTypeField As String

        ''' <summary>
        ''' The data contract serializer puts members it does not recognise here and writes them
        ''' back out on serialization. It raises no change notice because it is not a data member.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DataMember is given no Name, so the wire name is the property name exactly as spelled
        ''' here. Members are written sorted by name in ordinal order, uppercase before lowercase,
        ''' which is why requestType comes after TitleSearchRequestcontent. Renaming a property
        ''' changes both its wire name and its position.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property AcceptedByPartner As String
            Get
                Return Me.AcceptedByPartnerField
            End Get
            Set(value As String)
                ' Strings are compared by reference, not by content. Assigning a different
                ' instance that holds the same text still stores it and raises the event.
                ' Assigning the very same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.AcceptedByPartnerField, value) <> True) Then
                    Me.AcceptedByPartnerField = value
                    Me.RaisePropertyChanged("AcceptedByPartner")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CreatedDateTime As System.Nullable(Of Date)
            Get
                Return Me.CreatedDateTimeField
            End Get
            Set(value As System.Nullable(Of Date))
                ' Nullable.Equals treats two empty values as equal and otherwise compares the
                ' dates. So setting Nothing over Nothing is silent, while going from Nothing to
                ' any date notifies.
                If (Me.CreatedDateTimeField.Equals(value) <> True) Then
                    Me.CreatedDateTimeField = value
                    Me.RaisePropertyChanged("CreatedDateTime")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID As Integer
            Get
                Return Me.IDField
            End Get
            Set(value As Integer)
                ' Compared by value: setting ID from 0 to 0 raises nothing, while going from 0 to
                ' 5 stores 5 and raises "ID" once.
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PartnerNotes As String
            Get
                Return Me.PartnerNotesField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PartnerNotesField, value) <> True) Then
                    Me.PartnerNotesField = value
                    Me.RaisePropertyChanged("PartnerNotes")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TitleSearchRequestcontent As String
            Get
                Return Me.TitleSearchRequestcontentField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TitleSearchRequestcontentField, value) <> True) Then
                    Me.TitleSearchRequestcontentField = value
                    Me.RaisePropertyChanged("TitleSearchRequestcontent")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The lowercase spelling is the member name used on the wire and in PropertyName. The
        ''' literal passed to RaisePropertyChanged must stay identical to the property name, or
        ''' listeners filtering by name will miss the update.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property requestType As String
            Get
                Return Me.requestTypeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.requestTypeField, value) <> True) Then
                    Me.requestTypeField = value
                    Me.RaisePropertyChanged("requestType")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Subscribers receive this instance as sender and the changed property's name. Within this
        ''' class it is raised only through RaisePropertyChanged, called from the setters.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Shared by every setter in the class. It is Protected, so a derived class can announce
        ''' its own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            ' PropertyChangedEvent is the hidden backing field VB creates for the event. Copying
            ' it to a local first means the check and the call use one snapshot, so a handler
            ' removed on another thread in between cannot leave Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the method does nothing.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Wire shape of one tax-certificate order, in a different contract namespace from
    ''' TitleSearchContent. It carries order, partner, invoice, billing and document fields plus the
    ''' request contents attached to the order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
    System.Diagnostics.DebuggerStepThroughAttribute(), System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex", Name:="tblTaxCertificate")>
    <Serializable()>
    Public Class tblTaxCertificate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Long and Integer fields default to 0 when the member is absent from the stream, so a 0
        ''' here cannot be told apart from a missing value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CCMasterIDField As Long

        ''' <summary>
        ''' Unlike the other identifiers this one is nullable, so a certificate can have no client
        ''' at all.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private ClientIdField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CloudStorageIdField As Long

        ''' <summary>
        ''' Not nullable, so an absent creation time reads as Date.MinValue rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private CreateDatetimeField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DocumentIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DocumentTypeField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private DocumentnameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private InvoiceDocumentIDField As String

        ''' <summary>
        ''' NeedByDate and Price are carried as text. Nothing in this class parses or checks their
        ''' format, so any conversion happens in the callers.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private NeedByDateField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private OrderIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private OrderStatusField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PartnerField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PartnerInvoiceNumberField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PartnerOrderIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private PriceField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private UserNoteField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private UseridField As String

        ''' <summary>
        ''' A nullable Boolean gives three states: unknown, billed and not billed.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private hasBeenBilledField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private idField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private propertyAddressField As String

        ''' <summary>
        ''' Child records for this certificate. The field is Nothing when the stream carried no such
        ''' member.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private tblTaxCertificateRequestContentsField() As tblTaxCertificateRequestContent

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CCMasterID As Long
            Get
                Return Me.CCMasterIDField
            End Get
            Set(value As Long)
                ' Longs compare by value through Equals, so assigning the same number again is
                ' silent.
                If (Me.CCMasterIDField.Equals(value) <> True) Then
                    Me.CCMasterIDField = value
                    Me.RaisePropertyChanged("CCMasterID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ClientId As System.Nullable(Of Integer)
            Get
                Return Me.ClientIdField
            End Get
            Set(value As System.Nullable(Of Integer))
                ' Worked case: the current value is Nothing and 7 is assigned, so Equals returns
                ' False, 7 is stored and "ClientId" is raised. Assigning 7 again raises nothing.
                If (Me.ClientIdField.Equals(value) <> True) Then
                    Me.ClientIdField = value
                    Me.RaisePropertyChanged("ClientId")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CloudStorageId As Long
            Get
                Return Me.CloudStorageIdField
            End Get
            Set(value As Long)
                If (Me.CloudStorageIdField.Equals(value) <> True) Then
                    Me.CloudStorageIdField = value
                    Me.RaisePropertyChanged("CloudStorageId")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property CreateDatetime As Date
            Get
                Return Me.CreateDatetimeField
            End Get
            Set(value As Date)
                ' Date.Equals compares ticks only. Two dates with equal ticks but different Kind
                ' count as equal here, so no event fires for that change.
                If (Me.CreateDatetimeField.Equals(value) <> True) Then
                    Me.CreateDatetimeField = value
                    Me.RaisePropertyChanged("CreateDatetime")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DocumentID As String
            Get
                Return Me.DocumentIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentIDField, value) <> True) Then
                    Me.DocumentIDField = value
                    Me.RaisePropertyChanged("DocumentID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DocumentType As String
            Get
                Return Me.DocumentTypeField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentTypeField, value) <> True) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The lowercase n in Documentname is the contract's member name. Changing its spelling to
        ''' match DocumentType would change the wire name.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Documentname As String
            Get
                Return Me.DocumentnameField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.DocumentnameField, value) <> True) Then
                    Me.DocumentnameField = value
                    Me.RaisePropertyChanged("Documentname")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property InvoiceDocumentID As String
            Get
                Return Me.InvoiceDocumentIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.InvoiceDocumentIDField, value) <> True) Then
                    Me.InvoiceDocumentIDField = value
                    Me.RaisePropertyChanged("InvoiceDocumentID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NeedByDate As String
            Get
                Return Me.NeedByDateField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.NeedByDateField, value) <> True) Then
                    Me.NeedByDateField = value
                    Me.RaisePropertyChanged("NeedByDate")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property OrderID As String
            Get
                Return Me.OrderIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.OrderIDField, value) <> True) Then
                    Me.OrderIDField = value
                    Me.RaisePropertyChanged("OrderID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property OrderStatus As String
            Get
                Return Me.OrderStatusField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.OrderStatusField, value) <> True) Then
                    Me.OrderStatusField = value
                    Me.RaisePropertyChanged("OrderStatus")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Partner As String
            Get
                Return Me.PartnerField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PartnerField, value) <> True) Then
                    Me.PartnerField = value
                    Me.RaisePropertyChanged("Partner")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PartnerInvoiceNumber As String
            Get
                Return Me.PartnerInvoiceNumberField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PartnerInvoiceNumberField, value) <> True) Then
                    Me.PartnerInvoiceNumberField = value
                    Me.RaisePropertyChanged("PartnerInvoiceNumber")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PartnerOrderID As String
            Get
                Return Me.PartnerOrderIDField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PartnerOrderIDField, value) <> True) Then
                    Me.PartnerOrderIDField = value
                    Me.RaisePropertyChanged("PartnerOrderID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Price As String
            Get
                Return Me.PriceField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.PriceField, value) <> True) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UserNote As String
            Get
                Return Me.UserNoteField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UserNoteField, value) <> True) Then
                    Me.UserNoteField = value
                    Me.RaisePropertyChanged("UserNote")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Userid As String
            Get
                Return Me.UseridField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.UseridField, value) <> True) Then
                    Me.UseridField = value
                    Me.RaisePropertyChanged("Userid")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property hasBeenBilled As System.Nullable(Of Boolean)
            Get
                Return Me.hasBeenBilledField
            End Get
            Set(value As System.Nullable(Of Boolean))
                ' Nothing and False are not equal for a Nullable, so going from unset to False
                ' notifies, and so does False to True.
                If (Me.hasBeenBilledField.Equals(value) <> True) Then
                    Me.hasBeenBilledField = value
                    Me.RaisePropertyChanged("hasBeenBilled")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property id As Integer
            Get
                Return Me.idField
            End Get
            Set(value As Integer)
                ' id is separate from CCMasterID and CloudStorageId. It is spelled lowercase in
                ' the contract, and its notice uses that same lowercase name.
                If (Me.idField.Equals(value) <> True) Then
                    Me.idField = value
                    Me.RaisePropertyChanged("id")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property propertyAddress As String
            Get
                Return Me.propertyAddressField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.propertyAddressField, value) <> True) Then
                    Me.propertyAddressField = value
                    Me.RaisePropertyChanged("propertyAddress")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property tblTaxCertificateRequestContents As tblTaxCertificateRequestContent()
            Get
                Return Me.tblTaxCertificateRequestContentsField
            End Get
            Set(value As tblTaxCertificateRequestContent())
                ' The array is compared by reference. Replacing an element inside the current
                ' array, or changing an element's properties, raises no event; only assigning a
                ' different array object or Nothing does.
                If (Object.ReferenceEquals(Me.tblTaxCertificateRequestContentsField, value) <> True) Then
                    Me.tblTaxCertificateRequestContentsField = value
                    Me.RaisePropertyChanged("tblTaxCertificateRequestContents")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each of the three classes keeps its own subscriber list, so a listener must attach to
        ''' every instance it wants to watch.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Same snapshot-then-invoke pattern as in TitleSearchContent. Without subscribers the
            ' call is skipped.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Wire shape of one request-content row tied to a tax certificate. It shares the certificate's
    ''' contract namespace, so the two types are matched together on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
    System.Diagnostics.DebuggerStepThroughAttribute(), System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/CC.RS.DAL.TelteNex", Name:="tblTaxCertificateRequestContent")>
    <Serializable()>
    Public Class tblTaxCertificateRequestContent
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <NonSerialized>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private IDField As Integer

        ''' <summary>
        ''' Holds the parent certificate's key. Nothing here keeps it equal to the id of the object
        ''' in tblTaxCertificate, so a caller that changes one must also set the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TaxCertificateIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private TaxCertificateRequestContentField As String

        ''' <summary>
        ''' Back-reference to the owning certificate. Setting it does not add this record to that
        ''' certificate's tblTaxCertificateRequestContents array, and setting the array does not
        ''' fill this field, so callers maintain both sides of the link.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>
        Private tblTaxCertificateField As tblTaxCertificate

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID As Integer
            Get
                Return Me.IDField
            End Get
            Set(value As Integer)
                If (Me.IDField.Equals(value) <> True) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TaxCertificateID As Integer
            Get
                Return Me.TaxCertificateIDField
            End Get
            Set(value As Integer)
                ' Integers compare by value, so assigning the same parent key again leaves
                ' listeners silent.
                If (Me.TaxCertificateIDField.Equals(value) <> True) Then
                    Me.TaxCertificateIDField = value
                    Me.RaisePropertyChanged("TaxCertificateID")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TaxCertificateRequestContent As String
            Get
                Return Me.TaxCertificateRequestContentField
            End Get
            Set(value As String)
                If (Object.ReferenceEquals(Me.TaxCertificateRequestContentField, value) <> True) Then
                    Me.TaxCertificateRequestContentField = value
                    Me.RaisePropertyChanged("TaxCertificateRequestContent")
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property tblTaxCertificate As tblTaxCertificate
            Get
                Return Me.tblTaxCertificateField
            End Get
            Set(value As tblTaxCertificate)
                ' Compared by reference: assigning a different tblTaxCertificate instance with
                ' identical contents still stores it and notifies.
                If (Object.ReferenceEquals(Me.tblTaxCertificateField, value) <> True) Then
                    Me.tblTaxCertificateField = value
                    Me.RaisePropertyChanged("tblTaxCertificate")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Third copy of the notification helper. Each class raises only to its own subscribers, so
        ''' a change inside a child record or its parent certificate is not reported by the other
        ''' object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
