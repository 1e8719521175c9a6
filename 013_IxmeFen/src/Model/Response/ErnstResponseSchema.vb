' Maps the response XML document onto objects for XmlSerializer. Response is the root and carries
' two transaction IDs, a set of optional sub-responses and an Error element. ErnstResponse nests a
' Request echo, Data, a mixed SupplementalAddress list, Display, Audit and its own Error. Request
' holds amounts, page counts and place names as plain strings, plus child sections. Error members
' sit at the Response, ErnstResponse, Request and Index levels, so a failure can be reported at
' any of these depths and readers must check each one. Every member here is a reference type with
' no Specified flag, so an absent element reads back as Nothing and a Nothing member is omitted on
' write.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Response

    ''' <summary>
    ''' Root named Response in no namespace. Unlike the ErnstResponse and Request roots, IsNullable
    ''' is True here, so serializing Nothing writes a Response element marked xsi:nil="true".
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="",  IsNullable:=true)>  _
    Public Class Response

        ''' <summary>
        ''' The two identifiers are stored separately and nothing here compares them; matching a
        ''' response to its request is left to the calling code.
        ''' </summary>
        Private transactionIDField As String

        Private integratorTransactionIDField As String

        ''' <summary>
        ''' Each sub-response is an independent optional element, so a document may carry any
        ''' combination of them. Each absent one stays Nothing and must be null-checked before use.
        ''' </summary>
        Private ernstResponseField As ErnstResponse

        Private titleResponseField As TitleResponse

        Private block6ResponseField As Block6Response

        Private documentResponseField As DocumentResponse

        Private propertyTaxResponseField As PropertyTaxResponse

        Private appraisalResponseField As AppraisalResponse

        Private creditResponseField As CreditResponse

        Private lenderResponseField As LenderResponse

        ''' <summary>
        ''' Top-level Error; a reader should inspect it as well as the Error members nested inside
        ''' the sub-responses.
        ''' </summary>
        Private errorField As [Error]

        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property

        Public Property IntegratorTransactionID() As String
            Get
                Return Me.integratorTransactionIDField
            End Get
            Set
                Me.integratorTransactionIDField = value
            End Set
        End Property

        Public Property ErnstResponse() As ErnstResponse
            Get
                Return Me.ernstResponseField
            End Get
            Set
                Me.ernstResponseField = value
            End Set
        End Property

        Public Property TitleResponse() As TitleResponse
            Get
                Return Me.titleResponseField
            End Get
            Set
                Me.titleResponseField = value
            End Set
        End Property

        Public Property Block6Response() As Block6Response
            Get
                Return Me.block6ResponseField
            End Get
            Set
                Me.block6ResponseField = value
            End Set
        End Property

        Public Property DocumentResponse() As DocumentResponse
            Get
                Return Me.documentResponseField
            End Get
            Set
                Me.documentResponseField = value
            End Set
        End Property

        Public Property PropertyTaxResponse() As PropertyTaxResponse
            Get
                Return Me.propertyTaxResponseField
            End Get
            Set
                Me.propertyTaxResponseField = value
            End Set
        End Property

        Public Property AppraisalResponse() As AppraisalResponse
            Get
                Return Me.appraisalResponseField
            End Get
            Set
                Me.appraisalResponseField = value
            End Set
        End Property

        Public Property CreditResponse() As CreditResponse
            Get
                Return Me.creditResponseField
            End Get
            Set
                Me.creditResponseField = value
            End Set
        End Property

        Public Property LenderResponse() As LenderResponse
            Get
                Return Me.lenderResponseField
            End Get
            Set
                Me.lenderResponseField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Error is a Visual Basic keyword; the XML element is still named Error.
        ''' </summary>
        Public Property [Error]() As [Error]
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class also carries XmlRoot, so an ErnstResponse can be serialized as a document of its
    ''' own as well as nested inside Response.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class ErnstResponse

        ''' <summary>
        ''' Holds the echoed request inputs described by the Request class below. It is Nothing when
        ''' the element is absent.
        ''' </summary>
        Private requestField As Request

        Private dataField As Data

        Private supplementalAddressField() As Object

        Private displayField As ErnstResponseDisplay

        Private auditField As Audit

        Private errorField As [Error]

        Public Property Request() As Request
            Get
                Return Me.requestField
            End Get
            Set
                Me.requestField = value
            End Set
        End Property

        Public Property Data() As Data
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' Items are typed as Object so the list can mix two element kinds. Address children become
        ''' SupplementalAddressAddress objects, Error children become Error objects, and on write
        ''' each item's runtime type picks its element name. An item of any other type makes
        ''' serialization throw an InvalidOperationException, so callers must type-check each item
        ''' when reading.
        ''' </summary>
        <XmlArrayItemAttribute("Address", GetType(SupplementalAddressAddress), IsNullable:=false),  _
         XmlArrayItemAttribute(GetType([Error]), IsNullable:=false)>  _
        Public Property SupplementalAddress() As Object()
            Get
                Return Me.supplementalAddressField
            End Get
            Set
                Me.supplementalAddressField = value
            End Set
        End Property

        Public Property Display() As ErnstResponseDisplay
            Get
                Return Me.displayField
            End Get
            Set
                Me.displayField = value
            End Set
        End Property

        Public Property Audit() As Audit
            Get
                Return Me.auditField
            End Get
            Set
                Me.auditField = value
            End Set
        End Property

        ''' <summary>
        ''' Error at the ErnstResponse level, separate from the Error on the enclosing Response and
        ''' on the nested Request.
        ''' </summary>
        Public Property [Error]() As [Error]
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Every scalar member is a String, including amounts, page counts and the mortgage date, so
    ''' values arrive exactly as text and are never parsed here. For example, MortgageAmount
    ''' "250000.00" stays text until the caller converts it, and a missing element leaves Nothing
    ''' rather than zero.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=true),  _
     XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class Request

        ''' <summary>
        ''' ClientTransactionID and TransactionID are kept as two distinct strings, and nothing in
        ''' this class links them to the IDs on Response.
        ''' </summary>
        Private clientTransactionIDField As String

        Private transactionIDField As String

        Private pageField As String

        Private cityField As String

        Private countyField As String

        Private stateField As String

        ''' <summary>
        ''' TransactionCode is free text here; no set of allowed codes is enforced by this class.
        ''' </summary>
        Private transactionCodeField As String

        Private deedNumberOfPagesField As String

        Private mortgageNumberOfPagesField As String

        Private mortgageAmountField As String

        Private originalDebtAmountField As String

        Private unpaidPrincipalBalanceField As String

        Private estimatedValueField As String

        Private titleField As String

        Private titleAmountField As String

        Private ownersTitleAmountField As String

        Private originalTitleAmountField As String

        ''' <summary>
        ''' Stored as text, so no date format is checked. A caller that needs a date must parse it
        ''' and handle failure.
        ''' </summary>
        Private originalMortgageDateField As String

        Private assignmentPagesField As String

        Private assignmentNumberField As String

        Private releasePagesField As String

        Private releaseNumberField As String

        Private subordinationPagesField As String

        Private subordinationNumberField As String

        ''' <summary>
        ''' Page and number members come in pairs for assignment, release, subordination and POA
        ''' documents, each as an independent optional string.
        ''' </summary>
        Private pOAPagesField As String

        Private pOANumberField As String

        ''' <summary>
        ''' The child sections for mortgage, deed, assignment, release, subordination and state
        ''' questions are optional elements; each one stays Nothing when its element is absent.
        ''' </summary>
        Private mortgageField As RequestMortgage

        Private deedField As RequestDeed

        Private assignmentField As RequestAssignment

        Private releaseField As RequestRelease

        Private subordinationField As RequestSubordination

        Private stateQuestionsField As RequestStateQuestions

        ''' <summary>
        ''' Error at the Request level, so a problem with the echoed inputs can be reported apart
        ''' from the outer response errors.
        ''' </summary>
        Private errorField As [Error]

        Public Property ClientTransactionID() As String
            Get
                Return Me.clientTransactionIDField
            End Get
            Set
                Me.clientTransactionIDField = value
            End Set
        End Property

        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property

        Public Property Page() As String
            Get
                Return Me.pageField
            End Get
            Set
                Me.pageField = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        Public Property County() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property

        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        Public Property TransactionCode() As String
            Get
                Return Me.transactionCodeField
            End Get
            Set
                Me.transactionCodeField = value
            End Set
        End Property

        Public Property DeedNumberOfPages() As String
            Get
                Return Me.deedNumberOfPagesField
            End Get
            Set
                Me.deedNumberOfPagesField = value
            End Set
        End Property

        Public Property MortgageNumberOfPages() As String
            Get
                Return Me.mortgageNumberOfPagesField
            End Get
            Set
                Me.mortgageNumberOfPagesField = value
            End Set
        End Property

        Public Property MortgageAmount() As String
            Get
                Return Me.mortgageAmountField
            End Get
            Set
                Me.mortgageAmountField = value
            End Set
        End Property

        Public Property OriginalDebtAmount() As String
            Get
                Return Me.originalDebtAmountField
            End Get
            Set
                Me.originalDebtAmountField = value
            End Set
        End Property

        Public Property UnpaidPrincipalBalance() As String
            Get
                Return Me.unpaidPrincipalBalanceField
            End Get
            Set
                Me.unpaidPrincipalBalanceField = value
            End Set
        End Property

        Public Property EstimatedValue() As String
            Get
                Return Me.estimatedValueField
            End Get
            Set
                Me.estimatedValueField = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property

        Public Property TitleAmount() As String
            Get
                Return Me.titleAmountField
            End Get
            Set
                Me.titleAmountField = value
            End Set
        End Property

        Public Property OwnersTitleAmount() As String
            Get
                Return Me.ownersTitleAmountField
            End Get
            Set
                Me.ownersTitleAmountField = value
            End Set
        End Property

        Public Property OriginalTitleAmount() As String
            Get
                Return Me.originalTitleAmountField
            End Get
            Set
                Me.originalTitleAmountField = value
            End Set
        End Property

        Public Property OriginalMortgageDate() As String
            Get
                Return Me.originalMortgageDateField
            End Get
            Set
                Me.originalMortgageDateField = value
            End Set
        End Property

        Public Property AssignmentPages() As String
            Get
                Return Me.assignmentPagesField
            End Get
            Set
                Me.assignmentPagesField = value
            End Set
        End Property

        Public Property AssignmentNumber() As String
            Get
                Return Me.assignmentNumberField
            End Get
            Set
                Me.assignmentNumberField = value
            End Set
        End Property

        Public Property ReleasePages() As String
            Get
                Return Me.releasePagesField
            End Get
            Set
                Me.releasePagesField = value
            End Set
        End Property

        Public Property ReleaseNumber() As String
            Get
                Return Me.releaseNumberField
            End Get
            Set
                Me.releaseNumberField = value
            End Set
        End Property

        Public Property SubordinationPages() As String
            Get
                Return Me.subordinationPagesField
            End Get
            Set
                Me.subordinationPagesField = value
            End Set
        End Property

        Public Property SubordinationNumber() As String
            Get
                Return Me.subordinationNumberField
            End Get
            Set
                Me.subordinationNumberField = value
            End Set
        End Property

        Public Property POAPages() As String
            Get
                Return Me.pOAPagesField
            End Get
            Set
                Me.pOAPagesField = value
            End Set
        End Property

        Public Property POANumber() As String
            Get
                Return Me.pOANumberField
            End Get
            Set
                Me.pOANumberField = value
            End Set
        End Property

        Public Property Mortgage() As RequestMortgage
            Get
                Return Me.mortgageField
            End Get
            Set
                Me.mortgageField = value
            End Set
        End Property

        Public Property Deed() As RequestDeed
            Get
                Return Me.deedField
            End Get
            Set
                Me.deedField = value
            End Set
        End Property

        Public Property Assignment() As RequestAssignment
            Get
                Return Me.assignmentField
            End Get
            Set
                Me.assignmentField = value
            End Set
        End Property

        Public Property Release() As RequestRelease
            Get
                Return Me.releaseField
            End Get
            Set
                Me.releaseField = value
            End Set
        End Property

        Public Property Subordination() As RequestSubordination
            Get
                Return Me.subordinationField
            End Get
            Set
                Me.subordinationField = value
            End Set
        End Property

        Public Property StateQuestions() As RequestStateQuestions
            Get
                Return Me.stateQuestionsField
            End Get
            Set
                Me.stateQuestionsField = value
            End Set
        End Property

        Public Property [Error]() As [Error]
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unlike the other classes here, Index has no XmlType or XmlRoot attribute, so it maps to a
    ''' named schema type called Index. Serialized directly, it produces a root element named Index
    ''' in no namespace.
    ''' </summary>
    <GeneratedCodeAttribute("xsd", "4.6.1055.0"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code")>  _
    Public Class Index

        ''' <summary>
        ''' The counts are Strings, so a value such as "2" grantors is held as text. A missing
        ''' element leaves Nothing, and converting it to a number is up to the caller.
        ''' </summary>
        Private numberOfGrantorsField As String

        Private numberOfGranteesField As String

        Private numberOfSurnamesField As String

        Private numberOfSignaturesField As String

        Private errorField As [Error]

        Public Property NumberOfGrantors() As String
            Get
                Return Me.numberOfGrantorsField
            End Get
            Set
                Me.numberOfGrantorsField = value
            End Set
        End Property

        Public Property NumberOfGrantees() As String
            Get
                Return Me.numberOfGranteesField
            End Get
            Set
                Me.numberOfGranteesField = value
            End Set
        End Property

        Public Property NumberOfSurnames() As String
            Get
                Return Me.numberOfSurnamesField
            End Get
            Set
                Me.numberOfSurnamesField = value
            End Set
        End Property

        Public Property NumberOfSignatures() As String
            Get
                Return Me.numberOfSignaturesField
            End Get
            Set
                Me.numberOfSignaturesField = value
            End Set
        End Property

        ''' <summary>
        ''' Error at the Index level, so a problem with these counts can be carried with them.
        ''' </summary>
        Public Property [Error]() As [Error]
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

End Namespace
