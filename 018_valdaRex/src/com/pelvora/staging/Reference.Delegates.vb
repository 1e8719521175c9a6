Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.pelvora.staging
    
    ''' <summary>
    ''' The completed-event delegates of the proxy in Reference.vb, which stand nowhere else.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub testServicesCompletedEventHandler(ByVal sender As Object, ByVal e As testServicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestCPLFormsCompletedEventHandler(ByVal sender As Object, ByVal e As RequestCPLFormsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestJacketFormsCompletedEventHandler(ByVal sender As Object, ByVal e As RequestJacketFormsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestJacketCompletedEventHandler(ByVal sender As Object, ByVal e As RequestJacketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub AddEndorsementtoJacketCompletedEventHandler(ByVal sender As Object, ByVal e As AddEndorsementtoJacketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0")>  _
    Public Delegate Sub RequestCPLCompletedEventHandler(ByVal sender As Object, ByVal e As RequestCPLCompletedEventArgs)
End Namespace
