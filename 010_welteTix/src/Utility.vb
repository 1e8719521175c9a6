' Defines the data shapes exchanged by the service: the order records for tax certificate, HOA and
' title curative documents, a record of data queued for a later update, a shipping result, and
' office and attorney responses. These types have no behaviour of their own and only carry values.
' DataContract makes serialization opt-in, so only members marked DataMember cross the wire. The
' request-content classes and their back-references are therefore left out of every message.
Imports System.Runtime.Serialization
Imports welteTix.Partners
Imports IxmeFen
Imports IxmeFen.Partners
Imports AgentNetInterfaceHelper

<DataContract>
Public Class tblTaxCertificate
    <DataMember>
    Public Property id As Integer
    <DataMember>
    Public Property OrderID As String
    <DataMember>
    Public Property Documentname As String
    <DataMember>
    Public Property CCMasterID As Long
    <DataMember>
    Public Property OrderStatus As String
    <DataMember>
    Public Property Userid As String
    <DataMember>
    Public Property Partner As String
    <DataMember>
    Public Property CreateDatetime As Date
    <DataMember>
    Public Property DocumentType As String
    <DataMember>
    Public Property DocumentID As String
    <DataMember>
    Public Property CloudStorageId As Long
    <DataMember>
    Public Property Price As String
    <DataMember>
    Public Property PartnerInvoiceNumber As String
    <DataMember>
    Public Property NeedByDate As String
    <DataMember>
    Public Property UserNote As String
    <DataMember>
    Public Property ClientId As Integer?
    <DataMember>
    Public Property PartnerOrderID As String
    <DataMember>
    Public Property InvoiceDocumentID As String
    <DataMember>
    Public Property hasBeenBilled As Boolean?
    <DataMember>
    Public Property propertyAddress As String

    ''' <summary>
    ''' This public field has no DataMember attribute, so it is never serialized. A round trip
    ''' returns it as Nothing, and the parent and child references never form a cycle in the output.
    ''' </summary>
    Public tblTaxCertificateRequestContents As List(Of tblTaxCertificateRequestContent)

End Class


''' <summary>
''' None of its members carry DataMember, so this class serializes as an empty element even though
''' it is marked DataContract.
''' </summary>
<DataContract>
Public Class tblTaxCertificateRequestContent


    Public Property ID As Integer
    Public Property TaxCertificateID As Integer

    Public Property TaxCertificateRequestContent As String

    ''' <summary>
    ''' This back-reference pairs with TaxCertificateID. Neither of them is serialized.
    ''' </summary>
    Public Property tblTaxCertificate As tblTaxCertificate

End Class

''' <summary>
''' It has the same members as tblTaxCertificate, so a change to one shape usually has to be
''' mirrored in the other for callers that handle both.
''' </summary>
<DataContract>
Public Class tblHOAID
    <DataMember>
    Public Property id As Integer
    <DataMember>
    Public Property OrderID As String
    <DataMember>
    Public Property Documentname As String
    <DataMember>
    Public Property CCMasterID As Long
    <DataMember>
    Public Property OrderStatus As String
    <DataMember>
    Public Property Userid As String
    <DataMember>
    Public Property Partner As String
    <DataMember>
    Public Property CreateDatetime As Date
    <DataMember>
    Public Property DocumentType As String
    <DataMember>
    Public Property DocumentID As String
    <DataMember>
    Public Property CloudStorageId As Long
    <DataMember>
    Public Property Price As String
    <DataMember>
    Public Property PartnerInvoiceNumber As String
    <DataMember>
    Public Property NeedByDate As String
    <DataMember>
    Public Property UserNote As String
    <DataMember>
    Public Property ClientId As Integer?
    <DataMember>
    Public Property PartnerOrderID As String
    <DataMember>
    Public Property InvoiceDocumentID As String
    <DataMember>
    Public Property hasBeenBilled As Boolean?
    <DataMember>
    Public Property propertyAddress As String
    ''' <summary>
    ''' Like its tax certificate counterpart, this field is excluded from serialization because it
    ''' has no DataMember.
    ''' </summary>
    Public tblHOAIDRequestContents As List(Of tblHOAIDRequestContent)
End Class


<DataContract>
Public Class tblHOAIDRequestContent
    Public Property ID As Integer
    Public Property HOAIDID As Integer
    Public Property HOAID As String
    Public Property tblHOAID As tblHOAID
End Class


''' <summary>
''' There is no DataContract here, so a data contract serializer infers the contract from all public
''' read/write properties. The label bytes would then travel as base64 text.
''' </summary>
Public Class FedexReturnClass
    Public Property FedexException As String

    Public Property FedexResponse As String

    Public Property FedexShippingLabelBytes As Byte()

    Public Property FedexTrackingNumber As String
End Class


<DataContract>
Public Class tblDataReadyForUpdateInTelteNex

    <DataMember>
    Public Property id As Long
    <DataMember>
    Public Property CCMasterID As Long

    <DataMember>
    Public Property ClientID As Integer
    <DataMember>
    Public Property InvoicePrice As String
    ''' <summary>
    ''' This is a non-nullable Date, so a record whose value was never set defaults to the value of
    ''' Date.MinValue.
    ''' </summary>
    <DataMember>
    Public Property CreateDateTime As Date
    ''' <summary>
    ''' Unlike CreateDateTime, this can be Nothing. A missing value stays distinguishable from any
    ''' real date.
    ''' </summary>
    <DataMember>
    Public Property UpdateDateTime As Nullable(Of Date)
    <DataMember>
    Public Property Active As Boolean
    <DataMember>
    Public Property Partner As String
    <DataMember>
    Public Property OrderType As String

End Class

<DataContract>
Public Class tblTitleCurative
    <DataMember>
    Public Property id As Long
    <DataMember>
    Public Property OrderID As String
    <DataMember>
    Public Property Documentname As String
    <DataMember>
    Public Property CCMasterID As Long
    <DataMember>
    Public Property CreateDateTime As Date
    <DataMember>
    Public Property OrderStatus As String
    <DataMember>
    Public Property Userid As String
    <DataMember>
    Public Property Partner As String
    <DataMember>
    Public Property DocumentType As String
    <DataMember>
    Public Property DocumentID As String
End Class


''' <summary>
''' It carries offices inside a nested CPLOffices object, which is itself a Response, rather than as
''' a flat list.
''' </summary>
<DataContract>
Public Class CPLInfoResponse
    Inherits Response

    <DataMember>
    Public Property offices As CPLOffices
    <DataMember>
    Public Property attorneys As List(Of AAttorney)
    <DataMember>
    Public Property ShowAttorney As Boolean
End Class

<DataContract>
Public Class CPLOffices
    Inherits Response
    <DataMember>
    Public Property offices As List(Of Officecpl)
End Class

<DataContract>
Public Class Officecpl
    <DataMember>
    Public Property OfficeId As Long
    <DataMember>
    Public Property OfficeName As String
End Class


<DataContract>
Public Class AAttorney
    <DataMember>
    Public Property Id As Long
    <DataMember>
    Public Property Name As String
End Class


''' <summary>
''' It returns its offices as a flat list of Officecpl, the same item type that CPLOffices wraps,
''' along with a Fault.
''' </summary>
<DataContract>
Public Class PjResponse
    Inherits Response

    <DataMember>
    Public Property Fault As Fault

    <DataMember>
    Public Property Offices As List(Of Officecpl)

End Class
