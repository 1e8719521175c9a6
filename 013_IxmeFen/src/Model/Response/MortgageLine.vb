' Holds a described line with two text amounts, a base amount and an intangible tax amount. Each
' maps to an XML element of the same name, with no parsing and no cross-checking between them.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class MortgageLine


        Private lineDescriptionField As String
        Public Property LineDescription() As String
            Get
                Return Me.lineDescriptionField
            End Get
            Set(value As String)
                Me.lineDescriptionField = value
            End Set
        End Property


        Private amountField As String
        ''' <summary>
        ''' Base rate calculation
        ''' </summary>
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set(value As String)
                Me.amountField = value
            End Set
        End Property


        ''' <summary>
        ''' Independent of Amount; any total of the two must be computed by callers after parsing
        ''' both strings.
        ''' </summary>
        Private intangibleTaxField As String
        ''' <summary>
        ''' Intangible tax calculation
        ''' </summary>
        Public Property IntangibleTax() As String
            Get
                Return Me.intangibleTaxField
            End Get
            Set(value As String)
                Me.intangibleTaxField = value
            End Set
        End Property
    End Class
End Namespace
