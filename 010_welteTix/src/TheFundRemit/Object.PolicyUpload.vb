' Defines the object graph that XmlSerializer turns into the policy-upload XML document, in which
' every element is tied to one fixed namespace. UploadPolicy is the root and nests credentials,
' common transaction fields, a prior policy, a policies block and a properties block. Each Policy
' can carry its own Endorsements. Amounts, dates and counts are all typed as String, so the caller
' must format them exactly as the receiving service expects, because the serializer writes the
' text as given. The last three classes carry no XML attributes and hold endorsement lookup rows
' and a payment response instead.
Imports System.Xml.Serialization

Namespace TheFundRemit

    ''' <summary>
    ''' XmlRoot names the element only when Endorsements is serialized on its own. Inside Policy,
    ''' the XmlElement on the Policy.Endorsements property sets the name instead.
    ''' </summary>
    <XmlRoot(ElementName:="endorsements", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class Endorsements
        ''' <summary>
        ''' This count is a separate string, and nothing here keeps it equal to the number of items
        ''' in Endorsement, so the caller has to set both.
        ''' </summary>
        <XmlElement(ElementName:="totalEndorsements", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property TotalEndorsements As String
        ''' <summary>
        ''' XmlElement on a List writes each item as a repeated endorsement element directly under
        ''' endorsements, with no extra wrapper. A Nothing or empty list emits no endorsement
        ''' elements.
        ''' </summary>
        <XmlElement(ElementName:="endorsement", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Endorsement As List(Of Endorsement)
    End Class

    ''' <summary>
    ''' Holds one policy row, and every scalar is text. For example, an exposure amount is
    ''' serialized exactly as the string the caller supplied.
    ''' </summary>
    <XmlRoot(ElementName:="policy", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class Policy
        <XmlElement(ElementName:="includePolicy", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property IncludePolicy As String
        <XmlElement(ElementName:="policyType", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyType As String
        <XmlElement(ElementName:="policySerialNumber", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicySerialNumber As String
        <XmlElement(ElementName:="loanPriority", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property LoanPriority As String
        <XmlElement(ElementName:="effectiveDate", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property EffectiveDate As String
        <XmlElement(ElementName:="nameOfInsured", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property NameOfInsured As String
        <XmlElement(ElementName:="policyExposureAmount", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyExposureAmount As String
        <XmlElement(ElementName:="policyCalculatedAmount", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyCalculatedAmount As String
        <XmlElement(ElementName:="policyChargedAmount", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyChargedAmount As String
        <XmlElement(ElementName:="policyUnderwriterFee", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyUnderwriterFee As String
        ''' <summary>
        ''' PolicyRecording is a nested complex element. If left Nothing, the serializer omits
        ''' policyRecording entirely rather than writing an empty tag.
        ''' </summary>
        <XmlElement(ElementName:="policyRecording", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyRecording As PolicyRecording
        <XmlElement(ElementName:="reserveExposure", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property ReserveExposure As String
        <XmlElement(ElementName:="branchFileNumber", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property BranchFileNumber As String
        <XmlElement(ElementName:="policyDocType", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyDocType As String
        <XmlElement(ElementName:="policyDocName", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyDocName As String
        <XmlElement(ElementName:="policyImagePages", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyImagePages As String
        ''' <summary>
        ''' Nests the per-policy endorsements block. Leaving it Nothing drops the element for this
        ''' policy.
        ''' </summary>
        <XmlElement(ElementName:="endorsements", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Endorsements As Endorsements
        <XmlElement(ElementName:="policyPrefix", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PolicyPrefix As String
        <XmlElement(ElementName:="agentChargedAmount", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property AgentChargedAmount As String
    End Class

    ''' <summary>
    ''' Follows the same count-plus-list shape as Endorsements. totalPolicies is not derived from
    ''' the list.
    ''' </summary>
    <XmlRoot(ElementName:="policies", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class Policies
        <XmlElement(ElementName:="totalPolicies", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property TotalPolicies As String
        ''' <summary>
        ''' Each Policy in the list becomes a sibling policy element inside policies, in list order.
        ''' </summary>
        <XmlElement(ElementName:="policy", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Policy As List(Of Policy)
    End Class

    ''' <summary>
    ''' The class name is bracketed because Property is a Visual Basic keyword. The XML element name
    ''' comes from the attribute, not from the class name.
    ''' </summary>
    <XmlRoot(ElementName:="property", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class [Property]
        <XmlElement(ElementName:="longLegalDescription", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property LongLegalDescription As String
        <XmlElement(ElementName:="shortLegalDescription", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property ShortLegalDescription As String
        <XmlElement(ElementName:="addr1", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Addr1 As String
        <XmlElement(ElementName:="addr2", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Addr2 As String
        <XmlElement(ElementName:="municipalityName", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property MunicipalityName As String
        <XmlElement(ElementName:="stateCode", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property StateCode As String
        <XmlElement(ElementName:="countyName", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property CountyName As String
        <XmlElement(ElementName:="zipcode", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Zipcode As String
    End Class

    <XmlRoot(ElementName:="properties", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class Properties
        ''' <summary>
        ''' Repeated property elements sit directly inside properties, with no count field, unlike
        ''' policies and endorsements.
        ''' </summary>
        <XmlElement(ElementName:="property", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property [Property] As List(Of [Property])
    End Class

    ''' <summary>
    ''' This is the document root passed to XmlSerializer. Its child elements are written in the
    ''' order these properties are declared.
    ''' </summary>
    <XmlRoot(ElementName:="UploadPolicy", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
    Public Class UploadPolicy
        ''' <summary>
        ''' The Cred, TransactionCommonFields and PriorPolicy types follow the same pattern and
        ''' serialize under the names set here.
        ''' </summary>
        <XmlElement(ElementName:="cred", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Cred As Cred
        <XmlElement(ElementName:="transactionCommonFields", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property TransactionCommonFields As TransactionCommonFields
        <XmlElement(ElementName:="priorPolicy", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property PriorPolicy As PriorPolicy
        <XmlElement(ElementName:="policies", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property Policies As Policies
        <XmlElement(ElementName:="properties", [Namespace]:="http://www.thefund.com/fundpolicymanager")>
        Public Property [Properties] As Properties
        ''' <summary>
        ''' Maps this string to an attribute named xmlns on the root element rather than to a child
        ''' element.
        ''' </summary>
        <XmlAttribute(AttributeName:="xmlns")>
        Public Property Xmlns As String
    End Class

    ''' <summary>
    ''' Has no serialization attributes, so any serializer that maps members by name uses these
    ''' underscored property names verbatim.
    ''' </summary>
    Public Class ValidEndorsement
        Public Property Endorse_Code As String
        Public Property Form_type As String
        Public Property Form_Desc As String
        Public Property Opm_Ind As String
        Public Property Mort_Ind As String
    End Class

    ''' <summary>
    ''' Wraps the payment response under a public field called paymentResponse. A serializer that
    ''' maps by member name therefore expects that exact key above the response fields.
    ''' </summary>
    Public Class Root
        Public paymentResponse As PolicyPaymentResponse
    End Class

    ''' <summary>
    ''' Every member is a string, including amounts, dates and identifiers, so no numeric or date
    ''' parsing happens while reading a response.
    ''' </summary>
    Public Class PolicyPaymentResponse
        <System.Runtime.Serialization.DataMember()> Public Property ResultStatusCode As String
        <System.Runtime.Serialization.DataMember()> Public Property ResultStatusMsg As String
        <System.Runtime.Serialization.DataMember()> Public Property PaymentId As String
        <System.Runtime.Serialization.DataMember()> Public Property ConfirmationNumber As String
        ''' <summary>
        ''' The serialized name follows the member name as written, so invoiceNumber keeps its
        ''' lowercase first letter unlike the neighbouring members.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property invoiceNumber As String
        <System.Runtime.Serialization.DataMember()> Public Property InvoiceAmount As String
        <System.Runtime.Serialization.DataMember()> Public Property PaymentDate As String
        <System.Runtime.Serialization.DataMember()> Public Property AccountNum As String
        <System.Runtime.Serialization.DataMember()> Public Property RoutingNum As String
        <System.Runtime.Serialization.DataMember()> Public Property BankName As String
    End Class

End Namespace
