' Describes a policy with its name, premium, sales tax, premium splits, itemized Fee charges, a
' quote flag and two TitlePolicyDetail sub-policies, FullPolicy and SimoPolicy. Premium and
' SalesTax have Specified flags that XmlSerializer checks before writing and sets after reading.
' CallForQuote has no flag, so it is always written. The two detail objects repeat most of these
' members and are written as nested elements only when they are not Nothing.
Imports System.Xml.Serialization


Namespace Model.Response
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <Serializable>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")>
    <System.Diagnostics.DebuggerStepThroughAttribute>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class TitlePolicy

        Private nameField As String
        ''' <summary>
        ''' Name of the policy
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
        ''' A Premium of 0 is written only when PremiumSpecified is True. A policy read without a
        ''' Premium element keeps 0 with the flag False.
        ''' </summary>
        Private premiumField As Decimal
        Private premiumFieldSpecified As Boolean
        ''' <summary>
        ''' Total premium for the policy
        ''' </summary>
        Public Property Premium() As Decimal
            Get
                Return Me.premiumField
            End Get
            Set(value As Decimal)
                Me.premiumField = value
            End Set
        End Property
        <XmlIgnoreAttribute>
        Public Property PremiumSpecified() As Boolean
            Get
                Return Me.premiumFieldSpecified
            End Get
            Set(value As Boolean)
                Me.premiumFieldSpecified = value
            End Set
        End Property

        Private salesTaxField As Decimal
        Private salesTaxFieldSpecified As Boolean
        ''' <summary>
        ''' Total sales tax amount
        ''' </summary>
        Public Property SalesTax() As Decimal
            Get
                Return Me.salesTaxField
            End Get
            Set(value As Decimal)
                Me.salesTaxField = value
            End Set
        End Property
        <XmlIgnoreAttribute>
        Public Property SalesTaxSpecified() As Boolean
            Get
                Return Me.salesTaxFieldSpecified
            End Get
            Set(value As Boolean)
                Me.salesTaxFieldSpecified = value
            End Set
        End Property

        Private splitsField() As SplitsSplit
        ''' <summary>
        ''' Contains splitting details of premium between stakeholders
        ''' </summary>
        <XmlArrayItem("Split", IsNullable:=False)>
        Public Property Splits() As SplitsSplit()
            Get
                Return Me.splitsField
            End Get
            Set(value As SplitsSplit())
                Me.splitsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an ItemizedCharges wrapper with one Charge element per Fee, each using Fee's
        ''' own element mapping; null entries are skipped.
        ''' </summary>
        Private itemizedChargesField() As Fee
        ''' <summary>
        ''' Contains itemized charges
        ''' </summary>
        <XmlArrayItem("Charge", IsNullable:=False)>
        Public Property ItemizedCharges() As Fee()
            Get
                Return Me.itemizedChargesField
            End Get
            Set(value As Fee())
                Me.itemizedChargesField = value
            End Set
        End Property


        ''' <summary>
        ''' Has no Specified companion, unlike the same member in TitlePolicyDetail, so the element
        ''' is always written, as false when unset.
        ''' </summary>
        Private callForQuoteField As Boolean
        Public Property CallForQuote() As Boolean
            Get
                Return Me.callForQuoteField
            End Get
            Set(value As Boolean)
                Me.callForQuoteField = value
            End Set
        End Property

        ''' <summary>
        ''' The same detail type is used for both FullPolicy and SimoPolicy. Either may be Nothing,
        ''' in which case its element is left out.
        ''' </summary>
        Private fullPolicyField As TitlePolicyDetail
        Public Property FullPolicy() As TitlePolicyDetail
            Get
                Return Me.fullPolicyField
            End Get
            Set(value As TitlePolicyDetail)
                Me.fullPolicyField = value
            End Set
        End Property

        Private simoPolicyField As TitlePolicyDetail
        Public Property SimoPolicy() As TitlePolicyDetail
            Get
                Return Me.simoPolicyField
            End Get
            Set(value As TitlePolicyDetail)
                Me.simoPolicyField = value
            End Set
        End Property
    End Class
End Namespace
