' Represents an attached document as three values: its format, the scheme its body is encoded
' with, and the encoded body itself. They only make sense together, since Content is read by
' applying the scheme in Encoding and then interpreting the result as Format.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Document

        Private formatField As DocumentFormat
        ''' <summary>
        ''' Attachment document format
        ''' </summary>
        Public Property Format() As DocumentFormat
            Get
                Return Me.formatField
            End Get
            Set(value As DocumentFormat)
                Me.formatField = value
            End Set
        End Property


        Private encodingField As DocumentEncoding
        ''' <summary>
        ''' Content is encoded with this scheme
        ''' </summary>
        Public Property Encoding() As DocumentEncoding
            Get
                Return Me.encodingField
            End Get
            Set(value As DocumentEncoding)
                Me.encodingField = value
            End Set
        End Property


        ''' <summary>
        ''' Held as encoded text rather than bytes. Decoding is left to callers, for example
        ''' Convert.FromBase64String when the scheme is base64, and a null value leaves the element
        ''' out of the XML.
        ''' </summary>
        Private contentField As String
        ''' <summary>
        ''' Content of document (base64-encoded data)
        ''' </summary>
        Public Property Content() As String
            Get
                Return Me.contentField
            End Get
            Set(value As String)
                Me.contentField = value
            End Set
        End Property
    End Class
End Namespace
