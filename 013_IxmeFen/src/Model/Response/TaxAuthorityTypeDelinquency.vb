' Holds the delinquency status and amount owed for a TaxAuthorityType entry, written as a nested
' element with no schema type name of its own. Both members are value types, so each has a
' Specified flag. XmlSerializer writes IsDelinquent and TaxAmount only when their flags are True,
' and sets the flags when it reads them.
Imports System.Xml.Serialization


Namespace Model.Response
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlType(AnonymousType:=True)>
    Public Class TaxAuthorityTypeDelinquency

        ''' <summary>
        ''' IsDelinquent False with IsDelinquentSpecified True writes an explicit false. With the
        ''' flag False the element is left out, so a reader cannot tell not delinquent from unknown.
        ''' </summary>
        Private isDelinquentField As Boolean
        Private isDelinquentFieldSpecified As Boolean
        ''' <summary>
        ''' In this tax year the taxes are delinquent
        ''' </summary>
        Public Property IsDelinquent() As Boolean
            Get
                Return Me.isDelinquentField
            End Get
            Set(value As Boolean)
                Me.isDelinquentField = value
            End Set
        End Property
        <XmlIgnoreAttribute()>
        Public Property IsDelinquentSpecified() As Boolean
            Get
                Return Me.isDelinquentFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isDelinquentFieldSpecified = value
            End Set
        End Property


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
    End Class
End Namespace
