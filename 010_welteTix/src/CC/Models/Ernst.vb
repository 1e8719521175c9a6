' Defines the classes that XmlSerializer turns into and reads back from an XML request document.
' Request is the root element: it gathers the options, authentication, transaction identifiers and
' a set of optional sub-requests, and TitlePolicy, ErnstIndex and RequestInfoTransaction describe
' further elements. Each property only wraps a private backing field with no logic, so the XML
' shape comes entirely from the attributes and the property names. Optional value-type elements
' are paired with an XxxSpecified Boolean marked XmlIgnore: the element is written only when that
' flag is True, and reading sets the flag to True when the element is present. Reference
' properties left Nothing are left out of the output.
Imports System.Xml.Serialization
Namespace CC.Models
''' <summary>
''' Has no members and is not used by the serializable classes below.
''' </summary>
Public Class Ernst

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)> _
Partial Public Class Request

    ''' <summary>
    ''' Starts at 3, so a new Request serializes a Version element of 3 unless the caller sets
    ''' another value.
    ''' </summary>
    Private versionField As Decimal = 3

    ''' <summary>
    ''' Each array entry is written as an Option child inside an Options element, as the attribute
    ''' on the property sets.
    ''' </summary>
    Private optionsField() As OptionsOption

    Private authenticationField As RequestAuthentication

    ''' <summary>
    ''' Kept as free text, so nothing here checks or converts its date format; the caller must
    ''' supply whatever format the receiver expects.
    ''' </summary>
    Private transactionDateField As String

    Private clientTransactionIDField As String

    Private integratorTransactionIDField As String

    ''' <summary>
    ''' Has no meaning on its own in the output: it is written only when guaranteeFieldSpecified is
    ''' True.
    ''' </summary>
    Private guaranteeField As Boolean

    ''' <summary>
    ''' If this stays False, Guarantee is left out of the XML even when it is True, because the
    ''' serializer checks the Specified flag first.
    ''' </summary>
    Private guaranteeFieldSpecified As Boolean

    ''' <summary>
    ''' RequestPurpose is a value type, so it cannot be Nothing; purposeFieldSpecified alone decides
    ''' whether a Purpose element appears.
    ''' </summary>
    Private purposeField As RequestPurpose

    Private purposeFieldSpecified As Boolean

    ''' <summary>
    ''' This field and the sub-request fields below are references; any left Nothing produces no
    ''' element, so a request carries only the sections that were set.
    ''' </summary>
    Private requestInfoField As RequestInfo

    Private ernstRequestField As ErnstRequest

    Private titleRequestField As TitleRequest

    Private block6RequestField As Block6Request

    Private documentRequestField As DocumentRequest

    Private propertyTaxRequestField As PropertyTaxRequest

    Private appraisalRequestField As AppraisalRequest

    Private creditRequestField As CreditRequest

    Private lenderRequestField As LenderRequest

    Public Property Version() As Decimal
        Get
            Return Me.versionField
        End Get
        Set(value As Decimal)
            Me.versionField = value
        End Set
    End Property

    ''' <summary>
    ''' IsNullable False means Nothing entries in the array are not written as empty Option
    ''' elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Option", IsNullable:=False)> _
    Public Property Options() As OptionsOption()
        Get
            Return Me.optionsField
        End Get
        Set(value As OptionsOption())
            Me.optionsField = value
        End Set
    End Property

    Public Property Authentication() As RequestAuthentication
        Get
            Return Me.authenticationField
        End Get
        Set(value As RequestAuthentication)
            Me.authenticationField = value
        End Set
    End Property

    Public Property TransactionDate() As String
        Get
            Return Me.transactionDateField
        End Get
        Set(value As String)
            Me.transactionDateField = value
        End Set
    End Property

    Public Property ClientTransactionID() As String
        Get
            Return Me.clientTransactionIDField
        End Get
        Set(value As String)
            Me.clientTransactionIDField = value
        End Set
    End Property

    Public Property IntegratorTransactionID() As String
        Get
            Return Me.integratorTransactionIDField
        End Get
        Set(value As String)
            Me.integratorTransactionIDField = value
        End Set
    End Property

    Public Property Guarantee() As Boolean
        Get
            Return Me.guaranteeField
        End Get
        Set(value As Boolean)
            Me.guaranteeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag itself out of the XML; the serializer reads it only by the
    ''' GuaranteeSpecified naming convention, so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property GuaranteeSpecified() As Boolean
        Get
            Return Me.guaranteeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.guaranteeFieldSpecified = value
        End Set
    End Property

    Public Property Purpose() As RequestPurpose
        Get
            Return Me.purposeField
        End Get
        Set(value As RequestPurpose)
            Me.purposeField = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set to True by the caller whenever Purpose is meant to be sent; deserialization sets
    ''' it to True when a Purpose element is found.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PurposeSpecified() As Boolean
        Get
            Return Me.purposeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.purposeFieldSpecified = value
        End Set
    End Property

    Public Property RequestInfo() As RequestInfo
        Get
            Return Me.requestInfoField
        End Get
        Set(value As RequestInfo)
            Me.requestInfoField = value
        End Set
    End Property

    Public Property ErnstRequest() As ErnstRequest
        Get
            Return Me.ernstRequestField
        End Get
        Set(value As ErnstRequest)
            Me.ernstRequestField = value
        End Set
    End Property

    Public Property TitleRequest() As TitleRequest
        Get
            Return Me.titleRequestField
        End Get
        Set(value As TitleRequest)
            Me.titleRequestField = value
        End Set
    End Property

    Public Property Block6Request() As Block6Request
        Get
            Return Me.block6RequestField
        End Get
        Set(value As Block6Request)
            Me.block6RequestField = value
        End Set
    End Property

    Public Property DocumentRequest() As DocumentRequest
        Get
            Return Me.documentRequestField
        End Get
        Set(value As DocumentRequest)
            Me.documentRequestField = value
        End Set
    End Property

    Public Property PropertyTaxRequest() As PropertyTaxRequest
        Get
            Return Me.propertyTaxRequestField
        End Get
        Set(value As PropertyTaxRequest)
            Me.propertyTaxRequestField = value
        End Set
    End Property

    Public Property AppraisalRequest() As AppraisalRequest
        Get
            Return Me.appraisalRequestField
        End Get
        Set(value As AppraisalRequest)
            Me.appraisalRequestField = value
        End Set
    End Property

    Public Property CreditRequest() As CreditRequest
        Get
            Return Me.creditRequestField
        End Get
        Set(value As CreditRequest)
            Me.creditRequestField = value
        End Set
    End Property

    Public Property LenderRequest() As LenderRequest
        Get
            Return Me.lenderRequestField
        End Get
        Set(value As LenderRequest)
            Me.lenderRequestField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class TitlePolicy

    ''' <summary>
    ''' Has no Specified partner, so Requested is always written, as false when never set.
    ''' </summary>
    Private requestedField As Boolean

    Private policyCodeField As String

    ''' <summary>
    ''' Also always written; an unset amount appears as 0 rather than being omitted.
    ''' </summary>
    Private policyAmountField As Decimal

    ''' <summary>
    ''' xs:integer has no size limit, so the value is held as text and passed through unchanged.
    ''' </summary>
    Private yearsSinceLastPolicyField As String

    Private priorPolicyCodeField As String

    ''' <summary>
    ''' Unlike PolicyAmount, this amount is optional and is written only when
    ''' priorPolicyAmountFieldSpecified is True.
    ''' </summary>
    Private priorPolicyAmountField As Decimal

    Private priorPolicyAmountFieldSpecified As Boolean

    Public Property Requested() As Boolean
        Get
            Return Me.requestedField
        End Get
        Set(value As Boolean)
            Me.requestedField = value
        End Set
    End Property

    Public Property PolicyCode() As String
        Get
            Return Me.policyCodeField
        End Get
        Set(value As String)
            Me.policyCodeField = value
        End Set
    End Property

    Public Property PolicyAmount() As Decimal
        Get
            Return Me.policyAmountField
        End Get
        Set(value As Decimal)
            Me.policyAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' The DataType maps the element to xs:integer while the property stays a String; a value that
    ''' is Nothing is left out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property YearsSinceLastPolicy() As String
        Get
            Return Me.yearsSinceLastPolicyField
        End Get
        Set(value As String)
            Me.yearsSinceLastPolicyField = value
        End Set
    End Property

    Public Property PriorPolicyCode() As String
        Get
            Return Me.priorPolicyCodeField
        End Get
        Set(value As String)
            Me.priorPolicyCodeField = value
        End Set
    End Property

    Public Property PriorPolicyAmount() As Decimal
        Get
            Return Me.priorPolicyAmountField
        End Get
        Set(value As Decimal)
            Me.priorPolicyAmountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property PriorPolicyAmountSpecified() As Boolean
        Get
            Return Me.priorPolicyAmountFieldSpecified
        End Get
        Set(value As Boolean)
            Me.priorPolicyAmountFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class ErnstIndex

    ''' <summary>
    ''' All four counts are Strings with no DataType, so any text, including non-numeric text, is
    ''' written as given; Nothing omits the element.
    ''' </summary>
    Private numberOfGrantorsField As String

    Private numberOfGranteesField As String

    Private numberOfSurnamesField As String

    Private numberOfSignaturesField As String

    Public Property NumberOfGrantors() As String
        Get
            Return Me.numberOfGrantorsField
        End Get
        Set(value As String)
            Me.numberOfGrantorsField = value
        End Set
    End Property

    Public Property NumberOfGrantees() As String
        Get
            Return Me.numberOfGranteesField
        End Get
        Set(value As String)
            Me.numberOfGranteesField = value
        End Set
    End Property

    Public Property NumberOfSurnames() As String
        Get
            Return Me.numberOfSurnamesField
        End Get
        Set(value As String)
            Me.numberOfSurnamesField = value
        End Set
    End Property

    Public Property NumberOfSignatures() As String
        Get
            Return Me.numberOfSignaturesField
        End Get
        Set(value As String)
            Me.numberOfSignaturesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestInfoTransaction

    Private businessChannelField As String

    Private businessLineField As String

    Private businessAreaField As String

    ''' <summary>
    ''' Written only when requestAllFieldSpecified is True; otherwise a False and an absent
    ''' RequestAll look the same to the receiver.
    ''' </summary>
    Private requestAllField As Boolean

    Private requestAllFieldSpecified As Boolean

    Private originationSystemField As String

    Public Property BusinessChannel() As String
        Get
            Return Me.businessChannelField
        End Get
        Set(value As String)
            Me.businessChannelField = value
        End Set
    End Property

    Public Property BusinessLine() As String
        Get
            Return Me.businessLineField
        End Get
        Set(value As String)
            Me.businessLineField = value
        End Set
    End Property

    Public Property BusinessArea() As String
        Get
            Return Me.businessAreaField
        End Get
        Set(value As String)
            Me.businessAreaField = value
        End Set
    End Property

    Public Property RequestAll() As Boolean
        Get
            Return Me.requestAllField
        End Get
        Set(value As Boolean)
            Me.requestAllField = value
        End Set
    End Property

    ''' <summary>
    ''' Set this to True to send RequestAll at all, including when its value is False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RequestAllSpecified() As Boolean
        Get
            Return Me.requestAllFieldSpecified
        End Get
        Set(value As Boolean)
            Me.requestAllFieldSpecified = value
        End Set
    End Property

    Public Property OriginationSystem() As String
        Get
            Return Me.originationSystemField
        End Get
        Set(value As String)
            Me.originationSystemField = value
        End Set
    End Property
End Class

End Namespace
