' Maps a lender response onto a class that XmlSerializer handles as a root element with no
' namespace. Every property just reads or writes its field, so arrays given to a setter are kept
' by reference. LenderFees and Notes serialize inside wrapper elements. The call-for-quote Boolean
' is controlled by a Specified flag that is itself never written.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Response
<Serializable()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
<DebuggerStepThroughAttribute()>
<DesignerCategoryAttribute("code")>
<XmlTypeAttribute(AnonymousType:=True)>
<XmlRootAttribute(Namespace:="", IsNullable:=False)>
Partial Public Class LenderResponse

    Private callForQuoteLenderField As Boolean

    ''' <summary>
    ''' XmlSerializer writes CallForQuoteLender only while this is True, and sets it to True on read
    ''' when the element is found. Because it defaults to False, code that builds a response must
    ''' set it alongside the flag, or the flag will not appear in the XML.
    ''' </summary>
    Private callForQuoteLenderFieldSpecified As Boolean

    ''' <summary>
    ''' Appears as a LenderFees wrapper holding Fee elements, and Nothing items are omitted. A
    ''' response without the wrapper deserializes with this still Nothing.
    ''' </summary>
    Private lenderFeesField() As Fee

    Private providerField As Provider

    Private notesField() As String

    Private callForQuoteField As CallForQuote

    Private auditField As Audit

    Private errorField As [Error]

    '''<remarks/>
    Public Property CallForQuoteLender() As Boolean
        Get
            Return Me.callForQuoteLenderField
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteLenderField = value
        End Set
    End Property

    '''<remarks/>
    <XmlIgnoreAttribute()>
    Public Property CallForQuoteLenderSpecified() As Boolean
        Get
            Return Me.callForQuoteLenderFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteLenderFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItemAttribute(IsNullable:=False)>
    Public Property LenderFees() As Fee()
        Get
            Return Me.lenderFeesField
        End Get
        Set(ByVal value As Fee())
            Me.lenderFeesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Provider() As Provider
        Get
            Return Me.providerField
        End Get
        Set(ByVal value As Provider)
            Me.providerField = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItemAttribute("Note", IsNullable:=False)>
    Public Property Notes() As String()
        Get
            Return Me.notesField
        End Get
        Set(ByVal value As String())
            Me.notesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CallForQuote() As CallForQuote
        Get
            Return Me.callForQuoteField
        End Get
        Set(ByVal value As CallForQuote)
            Me.callForQuoteField = value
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
End Class
End Namespace
