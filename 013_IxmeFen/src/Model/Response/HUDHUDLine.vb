' Holds one HUD line of a response for XmlSerializer. It stores the line number, a description and
' amounts for title premium, owner's title premium, deed, mortgage and release, each a plain
' field-backed string matched by name to a child element.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class HUDHUDLine

    ''' <summary>
    ''' The line number is text, not an integer, so values compare as strings: "1101" sorts before
    ''' "1201", but "900" sorts after "1101".
    ''' </summary>
    Private lineNumberField As String

    Private lineDescriptionField As String

    ''' <summary>
    ''' Amounts are unparsed; an element absent from the XML leaves its property Nothing, which
    ''' callers must tell apart from a zero amount.
    ''' </summary>
    Private titlePremiumField As String

    Private ownersTitlePremiumField As String

    ''' <summary>
    ''' Deed, mortgage and release amounts sit on the same line object; nothing here totals them.
    ''' </summary>
    Private deedAmountField As String

    Private mortgageAmountField As String

    Private releaseAmountField As String

    Public Property LineNumber() As String
        Get
            Return Me.lineNumberField
        End Get
        Set(value As String)
            Me.lineNumberField = value
        End Set
    End Property

    Public Property LineDescription() As String
        Get
            Return Me.lineDescriptionField
        End Get
        Set(value As String)
            Me.lineDescriptionField = value
        End Set
    End Property

    Public Property TitlePremium() As String
        Get
            Return Me.titlePremiumField
        End Get
        Set(value As String)
            Me.titlePremiumField = value
        End Set
    End Property

    Public Property OwnersTitlePremium() As String
        Get
            Return Me.ownersTitlePremiumField
        End Get
        Set(value As String)
            Me.ownersTitlePremiumField = value
        End Set
    End Property

    Public Property DeedAmount() As String
        Get
            Return Me.deedAmountField
        End Get
        Set(value As String)
            Me.deedAmountField = value
        End Set
    End Property

    Public Property MortgageAmount() As String
        Get
            Return Me.mortgageAmountField
        End Get
        Set(value As String)
            Me.mortgageAmountField = value
        End Set
    End Property

    Public Property ReleaseAmount() As String
        Get
            Return Me.releaseAmountField
        End Get
        Set(value As String)
            Me.releaseAmountField = value
        End Set
    End Property

End Class

End Namespace
