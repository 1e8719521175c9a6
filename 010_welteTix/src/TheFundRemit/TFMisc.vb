' Plain data classes that XmlSerializer writes to, and reads back from, the XML elements of a fund
' policy manager request. TransactionCommonFields is the hub: it nests one Client and one
' PolicyRatingData. The other classes stand as separate elements. Every root and element uses the
' same XML namespace, so when reading, elements under any other namespace do not bind. No class
' holds logic or validation. Every value, including dates, amounts and indicators, travels as a
' string exactly as the caller set it.
Imports Newtonsoft.Json
Imports System.Xml.Serialization

Namespace TheFundRemit
''' <summary>
''' XmlRoot names the element only when an instance is serialized on its own. Nested inside
''' TransactionCommonFields, the property's XmlElement name is used instead, and here that name is
''' also policyRatingData.
''' </summary>
<XmlRoot(ElementName:="policyRatingData", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class PolicyRatingData
    ''' <summary>
    ''' Dates are strings, so XmlSerializer neither formats nor checks them. Whatever date text the
    ''' caller sets, with or without a time part, is written unchanged.
    ''' </summary>
    <XmlElement(ElementName:="ratingDate", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property RatingDate As String
    ''' <summary>
    ''' Indicators are strings rather than Boolean, so the caller decides the exact spelling. A
    ''' property left Nothing drops its element from the output instead of writing an empty one.
    ''' </summary>
    <XmlElement(ElementName:="underwriterSplitBasedCalculatedIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property UnderwriterSplitBasedCalculatedIndicator As String
    <XmlElement(ElementName:="respaIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property RespaIndicator As String
    <XmlElement(ElementName:="coreTitleIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property CoreTitleIndicator As String
    <XmlElement(ElementName:="residentialIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ResidentialIndicator As String
    <XmlElement(ElementName:="timeShareIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property TimeShareIndicator As String
    <XmlElement(ElementName:="includePolicyRatingWorksheet", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property IncludePolicyRatingWorksheet As String
    ''' <summary>
    ''' No rounding or culture conversion happens here. If the caller sets 1250.5 as "1250.5", it is
    ''' sent with one decimal; set as "1250.50", it is sent with two. Text built with a comma as the
    ''' decimal separator also goes out unchanged.
    ''' </summary>
    <XmlElement(ElementName:="totalRemittanceAmount", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property TotalRemittanceAmount As String
    <XmlElement(ElementName:="policyWorksheetName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PolicyWorksheetName As String
    <XmlElement(ElementName:="ratingTransactionType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property RatingTransactionType As String
    <XmlElement(ElementName:="substitutionIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property SubstitutionIndicator As String
    <XmlElement(ElementName:="approvalReceivedIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ApprovalReceivedIndicator As String
    <XmlElement(ElementName:="newHomePurchaseDiscountIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property NewHomePurchaseDiscountIndicator As String
End Class


''' <summary>
''' Collects request-level identity, file and rating fields. Its Client and PolicyRatingData
''' properties serialize as child elements with their own children, and either one is omitted when
''' left Nothing.
''' </summary>
<XmlRoot(ElementName:="transactionCommonFields", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class TransactionCommonFields
    <XmlElement(ElementName:="requestType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property RequestType As String
    <XmlElement(ElementName:="client", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property Client As Client
    <XmlElement(ElementName:="userId", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property UserId As String
    ''' <summary>
    ''' This password is separate from the one in Cred. Both are written as plain element text, and
    ''' nothing in these classes links the two values.
    ''' </summary>
    <XmlElement(ElementName:="password", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property Password As String
    <XmlElement(ElementName:="fileReferenceNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property FileReferenceNumber As String
    <XmlElement(ElementName:="closingType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ClosingType As String
    <XmlElement(ElementName:="closingDate", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ClosingDate As String
    <XmlElement(ElementName:="transactionID", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property TransactionID As String
    <XmlElement(ElementName:="memberNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property MemberNumber As String
    <XmlElement(ElementName:="branchNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property BranchNumber As String
    ''' <summary>
    ''' When left Nothing, the whole policyRatingData element is skipped. A request without rating
    ''' data therefore needs no empty object here.
    ''' </summary>
    <XmlElement(ElementName:="policyRatingData", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PolicyRatingData As PolicyRatingData
    <XmlElement(ElementName:="underWriterName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property UnderWriterName As String
End Class


''' <summary>
''' Nothing among these classes nests PriorPolicy. Serialized on its own, it takes its element name
''' from this XmlRoot.
''' </summary>
<XmlRoot(ElementName:="priorPolicy", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class PriorPolicy
    <XmlElement(ElementName:="priorPolicyIndicator", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyIndicator As String
    ''' <summary>
    ''' The used and exposure amounts are independent strings, so no relation between them is
    ''' enforced when they are written.
    ''' </summary>
    <XmlElement(ElementName:="priorPolicyUsedAmount", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyUsedAmount As String
    <XmlElement(ElementName:="priorPolicyUnderwriterName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyUnderwriterName As String
    <XmlElement(ElementName:="priorPolicyDate", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyDate As String
    <XmlElement(ElementName:="priorPolicyPrefix", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyPrefix As String
    <XmlElement(ElementName:="priorPolicySerialNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicySerialNumber As String
    <XmlElement(ElementName:="priorPolicyExposureAmount", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyExposureAmount As String
    <XmlElement(ElementName:="priorPolicyDocType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyDocType As String
    <XmlElement(ElementName:="priorPolicyDocName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PriorPolicyDocName As String
End Class


''' <summary>
''' Recording location fields are all strings, so a book or page number keeps any leading zeros the
''' caller includes. For example, "0042" stays "0042" rather than becoming 42.
''' </summary>
<XmlRoot(ElementName:="policyRecording", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class PolicyRecording
    <XmlElement(ElementName:="recordingDate", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property RecordingDate As String
    <XmlElement(ElementName:="state", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property State As String
    <XmlElement(ElementName:="countyName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property CountyName As String
    <XmlElement(ElementName:="clerkFileNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ClerkFileNumber As String
    <XmlElement(ElementName:="bookType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property BookType As String
    <XmlElement(ElementName:="bookNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property BookNumber As String
    <XmlElement(ElementName:="pageNumber", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property PageNumber As String
End Class


''' <summary>
''' The calculated and charged amounts are distinct elements. A charged figure that differs from the
''' calculated one is sent as given, with no comparison made here.
''' </summary>
<XmlRoot(ElementName:="endorsement", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class Endorsement
    <XmlElement(ElementName:="includeEndorsement", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property IncludeEndorsement As String
    <XmlElement(ElementName:="process", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property Process As String
    <XmlElement(ElementName:="includeImage", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property IncludeImage As String
    <XmlElement(ElementName:="endorsementType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementType As String
    <XmlElement(ElementName:="endorsementCalculatedAmount", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementCalculatedAmount As String
    <XmlElement(ElementName:="endorsementChargedAmount", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementChargedAmount As String
    <XmlElement(ElementName:="endorsementUnderwriterFee", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementUnderwriterFee As String
    <XmlElement(ElementName:="issuedWithOriginalInd", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property IssuedWithOriginalInd As String
    <XmlElement(ElementName:="reserveExposure", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ReserveExposure As String
    <XmlElement(ElementName:="endorsementDocType", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementDocType As String
    <XmlElement(ElementName:="endorsementDocName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementDocName As String
    ''' <summary>
    ''' No code here ties this to IncludeImage. Image pages are written whenever the property is
    ''' set, and leaving it Nothing is the way to omit the element.
    ''' </summary>
    <XmlElement(ElementName:="endorsementImagePages", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property EndorsementImagePages As String
End Class


' The sign-in that heads an upload, and the sending program's name and version (TheFundRemittance
' fills both).
<XmlRoot(ElementName:="cred", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class Cred
    ''' <summary>
    ''' Username and password serialize as plain child elements of cred, in the shared namespace.
    ''' Leaving either one Nothing omits that element rather than writing it empty.
    ''' </summary>
    <XmlElement(ElementName:="username", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property Username As String
    <XmlElement(ElementName:="password", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property Password As String
End Class

''' <summary>
''' Serialized as the client child of TransactionCommonFields. When XML is read back, a missing
''' clientName or clientVersion leaves that property Nothing.
''' </summary>
<XmlRoot(ElementName:="client", Namespace:="http://www.thefund.com/fundpolicymanager")>
Public Class Client
    <XmlElement(ElementName:="clientName", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ClientName As String
    <XmlElement(ElementName:="clientVersion", Namespace:="http://www.thefund.com/fundpolicymanager")>
    Public Property ClientVersion As String
End Class

End Namespace
