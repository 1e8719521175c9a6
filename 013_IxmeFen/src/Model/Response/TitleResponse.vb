' Represents a title response that XmlSerializer reads or writes as a root element with no
' namespace. Fees come in two itemized arrays, settlement fees and endorsements, each with its own
' call-for-quote flag. Lender's and owner's policies sit in separate TitlePolicy slots. Each
' Boolean flag has an XmlIgnore'd Specified partner that decides whether the flag is emitted,
' while reference-typed members are simply left out when Nothing. Properties store and return
' their fields directly, so an array passed to a setter is kept by reference and later edits show
' through.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Response
<Serializable()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
<DebuggerStepThroughAttribute()>
<DesignerCategoryAttribute("code")>
<XmlTypeAttribute(AnonymousType:=True)>
<XmlRootAttribute(Namespace:="", IsNullable:=False)>
Partial Public Class TitleResponse

    Private callForQuoteSettlementField As Boolean

    ''' <summary>
    ''' This follows the XmlSerializer Specified pattern for CallForQuoteSettlement. The flag is
    ''' written only while this is True, and reading sets it to True when the element exists. A new
    ''' object starts with this False, so the flag is omitted even after it is assigned unless this
    ''' is set too.
    ''' </summary>
    Private callForQuoteSettlementFieldSpecified As Boolean

    ''' <summary>
    ''' Written as an ItemizedSettlementFees wrapper whose children are named SettlementFee rather
    ''' than Fee. Nothing items are skipped. A missing wrapper leaves the array Nothing, so check it
    ''' before iterating.
    ''' </summary>
    Private itemizedSettlementFeesField() As Fee

    Private lendersPolicyField As TitlePolicy

    Private ownersPolicyField As TitlePolicy

    Private callForQuoteEndorsementField As Boolean

    ''' <summary>
    ''' This works like the settlement partner but on its own. Setting one Specified flag has no
    ''' effect on whether the other call-for-quote flag is written.
    ''' </summary>
    Private callForQuoteEndorsementFieldSpecified As Boolean

    ''' <summary>
    ''' Serialized as an Endorsements wrapper of Endorsement elements, each mapped to a Fee. It
    ''' stays Nothing when the wrapper is absent.
    ''' </summary>
    Private endorsementsField() As Fee

    Private providerField As Provider

    Private notesField() As String

    ''' <summary>
    ''' Typed as TitleResponseCallForQuote, not the CallForQuote type used by the appraisal, credit
    ''' and lender responses. Code shared across those responses cannot treat this member the same
    ''' way.
    ''' </summary>
    Private callForQuoteField As TitleResponseCallForQuote

    Private auditField As Audit

    Private errorField As [Error]

    '''<remarks/>
    Public Property CallForQuoteSettlement() As Boolean
        Get
            Return Me.callForQuoteSettlementField
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteSettlementField = value
        End Set
    End Property

    '''<remarks/>
    <XmlIgnoreAttribute()>
    Public Property CallForQuoteSettlementSpecified() As Boolean
        Get
            Return Me.callForQuoteSettlementFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteSettlementFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItemAttribute("SettlementFee", IsNullable:=False)>
    Public Property ItemizedSettlementFees() As Fee()
        Get
            Return Me.itemizedSettlementFeesField
        End Get
        Set(ByVal value As Fee())
            Me.itemizedSettlementFeesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property LendersPolicy() As TitlePolicy
        Get
            Return Me.lendersPolicyField
        End Get
        Set(ByVal value As TitlePolicy)
            Me.lendersPolicyField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OwnersPolicy() As TitlePolicy
        Get
            Return Me.ownersPolicyField
        End Get
        Set(ByVal value As TitlePolicy)
            Me.ownersPolicyField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CallForQuoteEndorsement() As Boolean
        Get
            Return Me.callForQuoteEndorsementField
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteEndorsementField = value
        End Set
    End Property

    '''<remarks/>
    <XmlIgnoreAttribute()>
    Public Property CallForQuoteEndorsementSpecified() As Boolean
        Get
            Return Me.callForQuoteEndorsementFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.callForQuoteEndorsementFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <XmlArrayItemAttribute("Endorsement", IsNullable:=False)>
    Public Property Endorsements() As Fee()
        Get
            Return Me.endorsementsField
        End Get
        Set(ByVal value As Fee())
            Me.endorsementsField = value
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
    Public Property CallForQuote() As TitleResponseCallForQuote
        Get
            Return Me.callForQuoteField
        End Get
        Set(ByVal value As TitleResponseCallForQuote)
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
