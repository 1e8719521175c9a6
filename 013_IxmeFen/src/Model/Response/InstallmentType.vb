' Describes one installment of a tax payment with its name, amount and due day. Only TaxAmount is
' a value type, so it alone has a Specified flag, which tells XmlSerializer whether to write it
' and records whether it was read.
Imports System.Xml.Serialization

Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class InstallmentType

        Private nameField As String
        ''' <summary>
        ''' Name of the installment
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property


        ''' <summary>
        ''' Without the flag, a TaxAmount of 0 looks the same as a missing one. Setting TaxAmount to
        ''' 312.40 alone writes nothing until TaxAmountSpecified is also True.
        ''' </summary>
        Private taxAmountField As Decimal
        Private taxAmountFieldSpecified As Boolean
        ''' <summary>
        ''' Installment amount
        ''' </summary>
        Public Property TaxAmount() As Decimal
            Get
                Return Me.taxAmountField
            End Get
            Set(value As Decimal)
                Me.taxAmountField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property TaxAmountSpecified() As Boolean
            Get
                Return Me.taxAmountFieldSpecified
            End Get
            Set(value As Boolean)
                Me.taxAmountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A month and day string with no year, such as 04/15, so turning it into a full date means
        ''' choosing a year elsewhere. No format check happens here.
        ''' </summary>
        Private dueDateField As String
        ''' <summary>
        ''' Date the installment is due.  Format is MM/DD (no year)
        ''' </summary>
        Public Property DueDate() As String
            Get
                Return Me.dueDateField
            End Get
            Set(value As String)
                Me.dueDateField = value
            End Set
        End Property
    End Class
End Namespace
