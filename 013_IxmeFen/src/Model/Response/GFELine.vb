' Holds one description and amount pair, both plain strings mapped to XML elements of the same
' names and stored exactly as set.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GFELine


        Private lineDescriptionField As String
        Public Property LineDescription() As String
            Get
                Return Me.lineDescriptionField
            End Get
            Set(value As String)
                Me.lineDescriptionField = value
            End Set
        End Property


        ''' <summary>
        ''' Text rather than Decimal, so formatting such as a currency sign or thousands separator
        ''' is kept, and any arithmetic needs parsing first. A null value leaves the element out.
        ''' </summary>
        Private amountField As String
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property
    End Class
End Namespace
