' Represents a recording fee entry with description, amount and label text, an optional Error
' child and free text content. XmlSerializer fills the named properties from child elements and
' fills Text from the text nodes mixed among them.
Imports System.Xml.Serialization


Namespace Model.Response

    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RecordingFee


        Private descriptionField As String
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property


        Private amountField As String
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property


        Private labelField As String
        Public Property Label() As String
            Get
                Return Me.labelField
            End Get
            Set(value As String)
                Me.labelField = value
            End Set
        End Property


        ''' <summary>
        ''' Bracketed because Error is a Visual Basic keyword; the brackets let both the property
        ''' and its type use that name.
        ''' </summary>
        Private errorField As [Error]
        Public Property [Error]() As [Error]
            Get
                Return Me.errorField
            End Get
            Set(value As [Error])
                Me.errorField = value
            End Set
        End Property


        ''' <summary>
        ''' XmlText on a String array collects every text node of the element, so text split around
        ''' child elements arrives as separate entries. A null array writes no text.
        ''' </summary>
        Private textField() As String
        <XmlText> _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(value As String())
                Me.textField = value
            End Set
        End Property
    End Class
End Namespace
