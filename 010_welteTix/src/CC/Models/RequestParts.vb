' Defines the serializable parts that the request documents are built from: an authentication
' block holding a user ID and a password, the page and count values of the Ernst request's
' mortgage, deed, power-of-attorney, assignment, release and subordination parts, and a set of
' part classes that declare no members. Every class is marked as an anonymous XML type, so
' XmlSerializer names each element after the member of the enclosing request that holds it, not
' after the class. Every value is a plain string, so nothing here parses, checks or converts a
' number, and the exact text a caller assigns is the text written. XmlSerializer leaves out a
' string member entirely while it is Nothing and writes an empty element once it is an empty
' string, so a caller decides which child elements appear by which members it assigns.
Imports System.Xml.Serialization
Namespace CC.Models
''' <summary>
''' The parts of the request documents (Request, ErnstRequest, TitleRequest, Block6Request and the
''' other requests of XMLRequest.vb), in the form of the classes beside them. The
''' ones the rate forms fill carry the members they set (text as typed, written as it is); the others
''' are written as empty elements until a caller fills them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestAuthentication

    ''' <summary>
    ''' Holds the user ID as text. Until UserID is set it stays Nothing, and XmlSerializer then
    ''' writes no UserID child at all rather than an empty one.
    ''' </summary>
    Private userIDField As String

    ''' <summary>
    ''' There is no XmlElement attribute, so the property's own name becomes the element name and
    ''' renaming the property changes the XML that is written. XmlSerializer needs both the public
    ''' getter and the public setter to include the member.
    ''' </summary>
    Public Property UserID() As String
        Get
            Return Me.userIDField
        End Get
        Set(value As String)
            Me.userIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Written exactly as assigned, as the text of the Password element; nothing in this class
    ''' changes or checks the value.
    ''' </summary>
    Private passwordField As String

    ''' <summary>
    ''' Follows the same naming rule as UserID: the element is called Password and appears only once
    ''' the value is not Nothing.
    ''' </summary>
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set(value As String)
            Me.passwordField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestNumberOfPages

    ''' <summary>
    ''' Page count kept as a string, so any leading zeros or spaces a caller passes are written
    ''' unchanged. For example "03" is written as "03" and does not become 3.
    ''' </summary>
    Private mortgageField As String

    ''' <summary>
    ''' Serialized as a Mortgage child of whichever element holds this part; while the value is
    ''' Nothing that child is left out.
    ''' </summary>
    Public Property Mortgage() As String
        Get
            Return Me.mortgageField
        End Get
        Set(value As String)
            Me.mortgageField = value
        End Set
    End Property

    ''' <summary>
    ''' Deed page count, kept as text on the same terms as Mortgage. The two members are
    ''' independent, so either can be written without the other.
    ''' </summary>
    Private deedField As String

    Public Property Deed() As String
        Get
            Return Me.deedField
        End Get
        Set(value As String)
            Me.deedField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestPOA

    ''' <summary>
    ''' The only member of the POA part. While it is Nothing the part still serializes, as an
    ''' element with no children.
    ''' </summary>
    Private pagesField As String

    ''' <summary>
    ''' Serialized as a Pages child under the element name the enclosing request gives to this part.
    ''' </summary>
    Public Property Pages() As String
        Get
            Return Me.pagesField
        End Get
        Set(value As String)
            Me.pagesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestAssignment

    ''' <summary>
    ''' Count of assignments held as text. It is paired with Pages in the same part, and the two are
    ''' written independently, so one can be present without the other.
    ''' </summary>
    Private numberOfAssignmentsField As String

    Public Property NumberOfAssignments() As String
        Get
            Return Me.numberOfAssignmentsField
        End Get
        Set(value As String)
            Me.numberOfAssignmentsField = value
        End Set
    End Property

    ''' <summary>
    ''' Page count for the assignments, kept as text; the class has no rule that ties it to
    ''' NumberOfAssignments.
    ''' </summary>
    Private pagesField As String

    Public Property Pages() As String
        Get
            Return Me.pagesField
        End Get
        Set(value As String)
            Me.pagesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestRelease

    ''' <summary>
    ''' Count of releases, written as given. This part has the same two-member shape as the
    ''' assignment and subordination parts, so a caller can fill all three the same way.
    ''' </summary>
    Private numberOfReleasesField As String

    Public Property NumberOfReleases() As String
        Get
            Return Me.numberOfReleasesField
        End Get
        Set(value As String)
            Me.numberOfReleasesField = value
        End Set
    End Property

    ''' <summary>
    ''' Page count for the releases, serialized as a Pages child of the release element.
    ''' </summary>
    Private pagesField As String

    Public Property Pages() As String
        Get
            Return Me.pagesField
        End Get
        Set(value As String)
            Me.pagesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestSubordination

    ''' <summary>
    ''' Count of subordinations, held as text and written as the NumberOfSubordinations element.
    ''' </summary>
    Private numberOfSubordinationsField As String

    Public Property NumberOfSubordinations() As String
        Get
            Return Me.numberOfSubordinationsField
        End Get
        Set(value As String)
            Me.numberOfSubordinationsField = value
        End Set
    End Property

    ''' <summary>
    ''' Page count for the subordinations. Like every value in these classes it is never parsed, so
    ''' any text that is set is written.
    ''' </summary>
    Private pagesField As String

    Public Property Pages() As String
        Get
            Return Me.pagesField
        End Get
        Set(value As String)
            Me.pagesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class OptionsOption
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class RequestInfo
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DocumentRequest
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestMortgage
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class ErnstRequestDeed
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class PropertyGeocode
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class TitleRequestProperty
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class TitleRequestEndorsement
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class TitleRequestItemizedSettlementFees
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6RequestProperty
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6RequestMold
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6RequestAsbestos
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6RequestLead
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6RequestDrywall
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class Block6ServiceVendor
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class PropertyTaxRequestProperty
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class AppraisalRequestProperty
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class CreditRequestProperty
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class LenderRequestProperty
End Class
End Namespace
