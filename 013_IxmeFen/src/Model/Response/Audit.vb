' Maps an audit element whose content mixes repeated Item child elements with plain text. When
' read through XmlSerializer, the child elements fill Item and the text nodes fill Text.
Imports System.Xml.Serialization


Namespace Model.Response

    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Audit


        ''' <summary>
        ''' Entries appear directly under the audit element with no wrapper element, and a null
        ''' array writes none of them.
        ''' </summary>
        Private itemField() As AuditItem
        <XmlElement("Item")> _
        Public Property Item() As AuditItem()
            Get
                Return Me.itemField
            End Get
            Set(value As AuditItem())
                Me.itemField = value
            End Set
        End Property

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
