' Declares a serializable lender record whose six string properties each read and write one
' private field, plus three delegate types for the completion events of the testServices,
' RequestCPLForms and RequestCPL asynchronous calls. The XmlType attribute binds the class to the
' service's XML namespace, so XmlSerializer matches its elements only in that namespace. The
' properties do no checking, so whatever a caller sets is sent as it stands.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.pelvora.www
    
    ''' <summary>
    ''' The lender of RequestCPL, which stands nowhere else in this web reference: the same
    ''' element as the staging host's LenderInfo, in this host's namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class LenderInfo
        
        ''' <summary>
        ''' With no XmlElement attribute, each public property name is also its XML element name, so
        ''' renaming name, city or any sibling changes what the serializer writes and what it
        ''' expects to read.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' A field left Nothing is not written at all, because XmlSerializer omits a null string
        ''' element unless it is marked nullable, so an unset assignments value simply does not
        ''' appear in the request.
        ''' </summary>
        Private assignmentsField As String
        
        Private addressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property assignments() As String
            Get
                Return Me.assignmentsField
            End Get
            Set
                Me.assignmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zip() As String
            Get
                ' Kept as a string, so a value such as "01234" keeps its leading zero, which a
                ' numeric type would drop to 1234.
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub testServicesCompletedEventHandler(ByVal sender As Object, ByVal e As testServicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestCPLFormsCompletedEventHandler(ByVal sender As Object, ByVal e As RequestCPLFormsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestCPLCompletedEventHandler(ByVal sender As Object, ByVal e As RequestCPLCompletedEventArgs)
End Namespace
