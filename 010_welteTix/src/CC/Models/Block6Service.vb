' Holds a service's name and its vendor as a plain serializable pair. Each property reads and
' writes its own private field with no checks, so a null or empty name and a missing vendor are
' both stored as given, and callers must handle them.
Imports System.Xml.Serialization


Namespace CC.Models
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Block6Service


        Private nameField As String
        ''' <summary>
        ''' Service name
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property


        Private vendorField As Block6ServiceVendor
        ''' <summary>
        ''' The Service Vendor with address information
        ''' </summary>
        Public Property Vendor() As Block6ServiceVendor
            Get
                Return Me.vendorField
            End Get
            Set(value As Block6ServiceVendor)
                Me.vendorField = value
            End Set
        End Property
    End Class
End Namespace
