' Describes one taxing authority's bill: who levies it, the tax year, the amount and due day,
' optional installments and a delinquency block. Scalar values map to child elements, Installments
' to a wrapper of Installment elements, and Delinquency to a nested element. TaxAmount is the only
' value-type member, so it alone has a Specified flag, and XmlSerializer writes it only when that
' flag is True.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class TaxAuthorityType

        Private nameField As String
        ''' <summary>
        ''' Name of the taxing authority
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        Private typeField As String
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set(value As String)
                Me.typeField = value
            End Set
        End Property


        ''' <summary>
        ''' Held as a String but serialized as xsd:integer, so the year's digits pass through
        ''' without becoming a .NET number.
        ''' </summary>
        Private taxYearField As String
        ''' <summary>
        ''' Tax year
        ''' </summary>
        <XmlElement(DataType:="integer")>
        Public Property TaxYear() As String
            Get
                Return Me.taxYearField
            End Get
            Set(value As String)
                Me.taxYearField = value
            End Set
        End Property


        ''' <summary>
        ''' Defaults to 0. A reader that finds no TaxAmount element leaves TaxAmountSpecified False,
        ''' which is how a missing amount is told apart from a real zero.
        ''' </summary>
        Private taxAmountField As Decimal
        Private taxAmountFieldSpecified As Boolean
        ''' <summary>
        ''' Total amount due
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
        ''' Month and day only, such as 11/30, and no format check is applied.
        ''' </summary>
        Private dueDateField As String
        ''' <summary>
        ''' Date taxes are due.  Format is MM/DD (no year)
        ''' </summary>
        Public Property DueDate() As String
            Get
                Return Me.dueDateField
            End Get
            Set(value As String)
                Me.dueDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an Installments wrapper with one Installment element per entry. Null leaves
        ''' the wrapper out, and null entries are skipped rather than written as nil.
        ''' </summary>
        Private installmentsField() As InstallmentType
        ''' <summary>
        ''' If multiple payments are accepted, list their details
        ''' </summary>
        <XmlArrayItem("Installment", IsNullable:=False)>
        Public Property Installments() As InstallmentType()
            Get
                Return Me.installmentsField
            End Get
            Set(value As InstallmentType())
                Me.installmentsField = value
            End Set
        End Property

        ''' <summary>
        ''' A nested object written as a Delinquency element when it is not Nothing. Its amount is
        ''' kept separately from TaxAmount, and nothing here links the two.
        ''' </summary>
        Private delinquencyField As TaxAuthorityTypeDelinquency
        Public Property Delinquency() As TaxAuthorityTypeDelinquency
            Get
                Return Me.delinquencyField
            End Get
            Set(value As TaxAuthorityTypeDelinquency)
                Me.delinquencyField = value
            End Set
        End Property
    End Class
End Namespace
