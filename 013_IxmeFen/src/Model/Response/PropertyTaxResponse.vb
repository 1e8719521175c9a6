' Carries a property tax response for XmlSerializer as a root element with no namespace. It holds
' a total, tax authorities, audit and error objects, and a name and message, each behind a plain
' get/set property. No member has a Specified partner because all are reference types, and those
' are left out of the XML when Nothing.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Response
<Serializable()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
<DebuggerStepThroughAttribute()>
<DesignerCategoryAttribute("code")>
<XmlTypeAttribute(AnonymousType:=True)>
<XmlRootAttribute(Namespace:="", IsNullable:=False)>
Partial Public Class PropertyTaxResponse

    ''' <summary>
    ''' Kept as the raw text from the XML. Nothing here parses it as a number, so callers must
    ''' convert it and cope with blanks or bad formats.
    ''' </summary>
    Private totalTaxAmountField As String

    ''' <summary>
    ''' Read and written as a TaxAuthorities wrapper whose children are named TaxAuthority, with
    ''' Nothing items omitted. It is Nothing when the wrapper is missing.
    ''' </summary>
    Private taxAuthoritiesField() As TaxAuthorityType

    Private auditField As Audit

    Private errorField As [Error]

    Private nameField As String

    Private messageField As String


    '''<remarks/>
    Public Property TotalTaxAmount() As String
        Get
            Return Me.totalTaxAmountField
        End Get
        Set(ByVal value As String)
            Me.totalTaxAmountField = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItemAttribute("TaxAuthority", IsNullable:=False)>
    Public Property TaxAuthorities() As TaxAuthorityType()
        Get
            Return Me.taxAuthoritiesField
        End Get
        Set(ByVal value As TaxAuthorityType())
            Me.taxAuthoritiesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Audit() As Audit
        Get
            Return Me.auditField
        End Get
        Set(ByVal value As Audit)
            Me.auditField = value
        End Set
    End Property

    '''<remarks/>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(ByVal value As [Error])
            Me.errorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property


    '''<remarks/>
    Public Property Message() As String
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String)
            Me.messageField = value
        End Set
    End Property
End Class
End Namespace
