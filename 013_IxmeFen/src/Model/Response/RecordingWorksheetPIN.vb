' Maps a nested XML element onto four strings, an error object and the element's loose text for
' XmlSerializer. Unlike the response classes beside it, it carries no XmlRoot attribute. Each
' property passes its backing field straight through.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace Model.Response
<Serializable()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
<DebuggerStepThroughAttribute()>
<DesignerCategoryAttribute("code")>
<XmlTypeAttribute(AnonymousType:=True)>
Partial Public Class RecordingWorksheetPIN

    ''' <summary>
    ''' Stored as a string, not a Boolean, so whatever text arrives is kept as it is. Any yes/no
    ''' meaning is left to the caller.
    ''' </summary>
    Private pINRequiredField As String

    Private pINNoteField As String

    Private pINNameField As String

    Private pINFormField As String

    Private errorField As [Error]

    ''' <summary>
    ''' Because of XmlText, text lying directly inside the element, outside its child elements, is
    ''' gathered here as separate strings.
    ''' </summary>
    Private textField() As String

    '''<remarks/>
    Public Property PINRequired() As String
        Get
            Return Me.pINRequiredField
        End Get
        Set(ByVal value As String)
            Me.pINRequiredField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PINNote() As String
        Get
            Return Me.pINNoteField
        End Get
        Set(ByVal value As String)
            Me.pINNoteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PINName() As String
        Get
            Return Me.pINNameField
        End Get
        Set(ByVal value As String)
            Me.pINNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property PINForm() As String
        Get
            Return Me.pINFormField
        End Get
        Set(ByVal value As String)
            Me.pINFormField = value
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
    <XmlTextAttribute()>
    Public Property Text() As String()
        Get
            Return Me.textField
        End Get
        Set(ByVal value As String())
            Me.textField = value
        End Set
    End Property
End Class
End Namespace
