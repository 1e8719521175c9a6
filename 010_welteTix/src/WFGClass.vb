Imports System.Runtime.Serialization

''' <summary>
''' DataContractSerializer builds objects without running constructors or initializers. After
''' deserialization, a member missing from the input is Nothing or 0, not String.Empty.
''' </summary>
<DataContract()>
Public Class TransactionProductClass
    <DataMember()> Public Property ProductTypeID As Integer = 0
    <DataMember()> Public Property ProductTypeName As String = String.Empty
    ''' <summary>
    ''' This is a String here but an Integer in Data.TransactionTypeID, so matching the two
    ''' needs a conversion.
    ''' </summary>
    <DataMember()> Public Property TransactionTypeId As String = String.Empty
    <DataMember()> Public Property TransactionTypeName As String = String.Empty
    <DataMember()> Public Property PropertyType As String = String.Empty
    <DataMember()> Public Property AllValuesCombines As String = String.Empty
    ''' <summary>
    ''' The brackets let the member use the name Exception; it is serialized as "Exception".
    ''' </summary>
    <DataMember()> Public Property [Exception] As String = String.Empty

End Class
''' <summary>
''' Member names go on the wire exactly as the property names are spelled, case included,
''' because no Name is set. Renaming productType or emailId changes the message.
''' </summary>
<DataContract()>
Public Class WFGTitleRequest

    <DataMember()> Public Property AuthenticationToken As String = String.Empty
    <DataMember()> Public Property AgencyID As String = String.Empty
    <DataMember()> Public Property productType As String = String.Empty
    <DataMember()> Public Property ClientID As Int32 = 0
    <DataMember()> Public Property CCMasterID As Int64 = 0
    <DataMember()> Public Property ClientNo As String = String.Empty
    <DataMember()> Public Property FileNo As String = String.Empty
    <DataMember()> Public Property emailId As String = String.Empty
    'Property list
    <DataMember()> Public Property SpecificInst As String = String.Empty
    <DataMember()> Public Property NeedByDate As String = String.Empty

    ''' <summary>
    ''' This has no initializer, so it stays Nothing unless the caller assigns a list.
    ''' </summary>
    <DataMember()> Public Property documentIDList As List(Of Int64)

    ''' <summary>
    ''' Date is a value type, so an unset deadline still serializes as Date.MinValue
    ''' (0001-01-01) rather than being left out.
    ''' </summary>
    <DataMember()> Public Property specialEffDate As Date
    <DataMember()> Public Property escrowApplicable As Boolean
    <DataMember()> Public Property escrowDeadlineDate As Date
    <DataMember()> Public Property secondescrowApplicable As Boolean
    <DataMember()> Public Property secondescrowDeadlineDate As Date
    <DataMember()> Public Property loanCommitmentDeadline As Date
    <DataMember()> Public Property InspectionDeadline As Date

End Class

'    {
'  "WFGFileNumber": "string",
'  "StatusMessage": "string",
'  "StatusCode": "string"
'}
<DataContract()>
Public Class WFGOrderStatusReturn

    <DataMember()> Public Property WFGFileNumber As String
    <DataMember()> Public Property StatusMessage As String
    <DataMember()> Public Property StatusCode As String
End Class

'{
'"ResponseType": 0,
'"ErrorMessage": "string",
'"ErrorCode": "string",
'"Data": {
'	"WFGFileNumber": "string",
'	"WFGTransactionID": "string",
'	"AgentReferenceNumber": "string",
'	"AgentTransactionID": "string",
'	"TransactionTypeID": 0,
'	"ProductTypeID": 0,
'	"AgencyID": 0,
'	"Notes": "string",
'	"CountyName": "string",
'	"CustomerName": "string",
'	"CustomerAddress": "string",
'	"CustomerCity": "string",
'	"CustomerState": "string",
'	"CustomerZIP": "string",
'	"CustomerContactFirstName": "string",
'	"CustomerContactLastName": "string",
'	"SystemName": "string",
'	"CustomerID": 0,
'	"OpenDate": "2023-08-23",
'	"CommitDate": "2023-08-23",
'	"LoanAmount": 0,
'	"SalesPrice": 0,
'	"Underwriter": "string",
'	"LoanNumber": "string",
'	"LegalDescription": "string",
'	"Vesting": "string",
'	"Interest": "string",
'	"Proptype": "string",
'	"Properties": [
'		{
'			"Address": "string",
'			"City": "string",
'			"State": "string",
'			"Zip": "string",
'			"Unit": "string",
'			"ParcelID": "string"
'		}
'	],
'	"Buyers": [
'		{
'			"FullName": "string",
'			"CapacityVesting": "string",
'			"Telephone": "string",
'			"CellPhone": "string",
'			"Email": "string",
'			"Street1": "string",
'			"street2": "string",
'			"City": "string",
'			"State": "string",
'			"ZipCode": "string",
'			"EscrowAccount": true,
'			"ClosingDisclosure": true,
'			"Authorization": true,
'			"Instructions": true
'		}
'	],
'	"Sellers": [
'		{
'			"FullName": "string",
'			"CapacityVesting": "string",
'			"Telephone": "string",
'			"CellPhone": "string",
'			"Email": "string",
'			"Street1": "string",
'			"street2": "string",
'			"City": "string",
'			"State": "string",
'			"ZipCode": "string",
'			"EscrowAccount": true,
'			"ClosingDisclosure": true,
'			"Authorization": true,
'			"Instructions": true
'		}
'	],
'	"AttachedDocuments": [
'		{
'			"WFGTransactionID": "string",
'			"DocumentDescription": "string",
'			"DocumentNotes": "string",
'			"DocumentBinary": "string",
'			"DocumentFileName": "string",
'			"DocumentMIMEType": "string"
'		}
'	],
'	"RequirementsAndExceptions": [
'		{
'			"WFGTransactionID": "string",
'			"ReqExcDescription": "string",
'			"ReqExcNote": "string",
'			"ReqExcDocumentBinary": "string",
'			"ReqExcDocumentFileName": "string",
'			"ReqExcDocumentMIMEType": "string"
'		}
'	]
'}
<DataContract()>
Public Class WFGOrderDataReturn

    <DataMember()> Public Property resultData As String
    <DataMember()> Public Property isError As Boolean

End Class


<DataContract()>
Public Class WFGData
    Public Property ResponseType As Integer
    Public Property ErrorMessage As String
    Public Property ErrorCode As String
    Public Property Data As WFGResponseData
End Class

''' <summary>
''' This holds the payload described by the sample layout above, one level under the response
''' envelope.
''' </summary>
<DataContract()>
Public Class WFGResponseData
    <DataMember()> Public Property WFGFileNumber As String
    <DataMember()> Public Property WFGTransactionID As String
    <DataMember()> Public Property AgentReferenceNumber As String
    <DataMember()> Public Property AgentTransactionID As String
    <DataMember()> Public Property TransactionTypeID As Integer
    <DataMember()> Public Property ProductTypeID As Integer
    <DataMember()> Public Property AgencyID As Integer
    <DataMember()> Public Property Notes As String
    <DataMember()> Public Property CountyName As String
    <DataMember()> Public Property CustomerName As String
    <DataMember()> Public Property CustomerAddress As String
    <DataMember()> Public Property CustomerCity As String
    <DataMember()> Public Property CustomerState As String
    <DataMember()> Public Property CustomerZIP As String
    <DataMember()> Public Property CustomerContactFirstName As String
    <DataMember()> Public Property CustomerContactLastName As String
    <DataMember()> Public Property SystemName As String
    <DataMember()> Public Property CustomerID As Integer
    ''' <summary>
    ''' These are not nullable, so a reply without these dates leaves them at Date.MinValue.
    ''' </summary>
    <DataMember()> Public Property OpenDate As Date
    <DataMember()> Public Property CommitDate As Date
    ''' <summary>
    ''' Decimal keeps the cents, so 1234567.89 comes back as 1234567.89.
    ''' Nothing means the value was absent, not zero.
    ''' </summary>
    <DataMember()> Public Property LoanAmount As Nullable(Of Decimal)
    <DataMember()> Public Property SalesPrice As Nullable(Of Decimal)
    <DataMember()> Public Property Underwriter As String
    <DataMember()> Public Property LoanNumber As String
    <DataMember()> Public Property LegalDescription As String
    <DataMember()> Public Property Vesting As String
    <DataMember()> Public Property Interest As String
    <DataMember()> Public Property Proptype As String
    ''' <summary>
    ''' These arrays stay Nothing when the reply omits them. Check for Nothing before looping,
    ''' since an empty array and a missing one are not the same.
    ''' </summary>
    <DataMember()> Public Property Properties As Property1()
    <DataMember()> Public Property Buyers As Buyer()
    <DataMember()> Public Property Sellers As Seller()
    <DataMember()> Public Property AttachedDocuments As Attacheddocument()
    <DataMember()> Public Property RequirementsAndExceptions As Requirementsandexception()
End Class

''' <summary>
''' This is the element type of Data.Properties. Each entry is one address or parcel from the
''' reply.
''' </summary>
<DataContract()>
Public Class Property1
    <DataMember()> Public Property Address As String
    <DataMember()> Public Property City As String
    <DataMember()> Public Property State As String
    <DataMember()> Public Property Zip As String
    <DataMember()> Public Property Unit As String
    <DataMember()> Public Property ParcelID As String
End Class
