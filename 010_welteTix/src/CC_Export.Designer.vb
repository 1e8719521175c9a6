Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
Public Class CC_Export

    Private CC_FileField As CC_ExportCC_File

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property CC_File() As CC_ExportCC_File
        Get
            Return Me.CC_FileField
        End Get
        Set(value As CC_ExportCC_File)
            Me.CC_FileField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class CC_ExportCC_File

    Private CCMASTERField As ccLink.CCMASTER

    Private BSINFOField() As ccLink.BSINFO

    Private BSCORPField() As ccLink.BSCORP

    Private FILENOTESField() As ccLink.FILENOTE

    Private JUDGMENTSField() As ccLink.JUDGMENT

    Private PROPERTYField() As PropertyItems

    Private TICOMMITSField As ccLink.TICOMMIT

    Private TIOWNERSField As ccLink.TIOWNER

    Private TILENDERSField As ccLink.TILENDER

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property CCMASTER() As ccLink.CCMASTER
        Get
            Return Me.CCMASTERField
        End Get
        Set(value As ccLink.CCMASTER)
            Me.CCMASTERField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("BSINFO", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property BSINFO() As ccLink.BSINFO()
        Get
            Return Me.BSINFOField
        End Get
        Set(value As ccLink.BSINFO())
            Me.BSINFOField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("BSCORP", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property BSCORP() As ccLink.BSCORP()
        Get
            Return Me.BSCORPField
        End Get
        Set(value As ccLink.BSCORP())
            Me.BSCORPField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("PROPERTY", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property [PROPERTY]() As PropertyItems()
        Get
            Return Me.PROPERTYField
        End Get
        Set(value As PropertyItems())
            Me.PROPERTYField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property TICOMMITS() As ccLink.TICOMMIT
        Get
            Return Me.TICOMMITSField
        End Get
        Set(value As ccLink.TICOMMIT)
            Me.TICOMMITSField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property TIOWNERS() As ccLink.TIOWNER
        Get
            Return Me.TIOWNERSField
        End Get
        Set(value As ccLink.TIOWNER)
            Me.TIOWNERSField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property TILENDERS() As ccLink.TILENDER
        Get
            Return Me.TILENDERSField
        End Get
        Set(value As ccLink.TILENDER)
            Me.TILENDERSField = value
        End Set
    End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PropertyItems
    Inherits ccLink.PROPERTY

    Private _PARCEL() As ccLink.PARCEL

    <XmlElement("PARCEL", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property PARCEL() As ccLink.PARCEL()
        Get
            Return _PARCEL
        End Get
        Set(value As ccLink.PARCEL())
            _PARCEL = value
        End Set
    End Property

    Private _DEEDS() As ccLink.DEED

    <XmlElement("DEEDS", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property DEEDS() As ccLink.DEED()
        Get
            Return Me._DEEDS
        End Get
        Set(value As ccLink.DEED())
            Me._DEEDS = value
        End Set
    End Property

    Private _EXISTMTG() As ccLink.EXISTMTG

    <XmlElement("EXISTMTG", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property EXISTMTG() As ccLink.EXISTMTG()
        Get
            Return _EXISTMTG
        End Get
        Set(value As ccLink.EXISTMTG())
            _EXISTMTG = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class BUYERS
    Private _BSINFO() As BSINFOES

    <XmlElement("BSINFO", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property BSINFO() As BSINFOES()
        Get
            Return _BSINFO
        End Get
        Set(value As BSINFOES())
            _BSINFO = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class SELLERS
    Private _BSINFO() As BSINFOES

    <XmlElement("BSINFO", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property BSINFO() As BSINFOES()
        Get
            Return _BSINFO
        End Get
        Set(value As BSINFOES())
            _BSINFO = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class BSINFOES
    Inherits ccLink.BSINFO

    Private _BSCORP As ccLink.BSCORP

    <XmlElement("BSCORP", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property BSCORP() As ccLink.BSCORP
        Get
            Return Me._BSCORP
        End Get
        Set(value As ccLink.BSCORP)
            Me._BSCORP = value
        End Set
    End Property
End Class
