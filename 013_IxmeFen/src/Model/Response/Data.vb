' Holds a response root element named Data with three optional children, Refacts, Retax and Error,
' each a plain get and set over a private field that stays Nothing when its element is absent.
Imports System.Xml.Serialization

Namespace Model.Response
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 XmlTypeAttribute(AnonymousType:=True),
 XmlRootAttribute([Namespace]:="", IsNullable:=False)>
Partial Public Class Data

    Private refactsField As DataRefacts

    Private retaxField As DataRetax

    Private errorField As [Error]

    Public Property Refacts() As DataRefacts
        Get
            Return Me.refactsField
        End Get
        Set(value As DataRefacts)
            Me.refactsField = value
        End Set
    End Property

    Public Property Retax() As DataRetax
        Get
            Return Me.retaxField
        End Get
        Set(value As DataRetax)
            Me.retaxField = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets escape Error, a Visual Basic keyword; XmlSerializer still uses the bare name Error
    ''' for the element.
    ''' </summary>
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
