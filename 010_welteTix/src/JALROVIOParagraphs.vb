''' <summary>
''' Holds a text string and a Boolean numbered flag in plain read-write properties; the setters
''' store values unchanged, so Nothing or empty text is kept as given.
''' </summary>
Public Class JALROVIOParagraphs
    Private _rtfText As String
    Private _Numbered As Boolean

    Property rtfText As String
        Get
            Return Me._rtfText
        End Get
        Set(value As String)
            Me._rtfText = value
        End Set
    End Property

    Property Numbered As Boolean
        Get
            Return Me._Numbered
        End Get
        Set(value As Boolean)
            Me._Numbered = value
        End Set
    End Property
End Class
