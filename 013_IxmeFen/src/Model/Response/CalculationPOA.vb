' Models the POA calculation section of a response for XmlSerializer: IndexFee, Fee, CertnaFee and
' Tax as text, plus an optional Error element, each a plain field-backed property matched by name
' to a child element.
Imports System.Xml.Serialization

Namespace Model.Response
''' <remarks/>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CalculationPOA

    ''' <summary>
    ''' A smaller set than the deed and mortgage calculations, with no per-level taxes, splits or
    ''' rounded amount, so any such elements in the XML are not kept.
    ''' </summary>
    Private indexFeeField As String
    Private feeField As String
    Private certnaFeeField As String
    Private taxField As String

    ''' <summary>
    ''' Nothing unless the XML holds an Error child.
    ''' </summary>
    Private errorField As [Error]


    ''' <remarks/>
    Public Property IndexFee() As String
        Get
            Return Me.indexFeeField
        End Get
        Set(value As String)
            Me.indexFeeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property Fee() As String
        Get
            Return Me.feeField
        End Get
        Set(value As String)
            Me.feeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property CertnaFee() As String
        Get
            Return Me.certnaFeeField
        End Get
        Set(value As String)
            Me.certnaFeeField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property Tax() As String
        Get
            Return Me.taxField
        End Get
        Set(value As String)
            Me.taxField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property [Error]() As [Error]
        Get
            Return Me.errorField
        End Get
        Set(value As [Error])
            Me.errorField = value
        End Set
    End Property

End Class

End Namespace
