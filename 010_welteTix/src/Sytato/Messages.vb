' Defines the SOAP request and reply messages for a set of web service operations, with two
' classes for each direction of each operation: a wrapper and a body. Each wrapper is a message
' contract with IsWrapped:=false and exactly one member, Body, so the wrapper adds no XML element
' of its own. Body becomes the SOAP body element, named after the operation in requests and after
' the operation plus "Response" in replies. Each body class is a data contract whose public fields
' become child elements under their exact field names, in ascending Order, so renaming or
' reordering a field changes the XML the service sees. String, array and object fields marked
' EmitDefaultValue:=false are left out when Nothing, while Integer, Boolean and Guid fields are
' always written. Every class has a parameterless constructor that leaves fields at their defaults
' and a constructor that takes every field in Order.
Option Strict On
Option Explicit On

Namespace Sytato
    
    ''' <summary>
    ''' The request and response messages of WebServicesSoap (one pair, with their bodies, for each
    ''' operation), in the form WebServicesSoapClient builds and reads them: each body member is a
    ''' parameter of the client's plain overload, and each reply body holds the one result it returns.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class LoginCustomerRequest
        
        ''' <summary>
        ''' This member alone becomes the SOAP body element, named LoginCustomer in the namespace
        ''' given here. Changing Name or Namespace changes the element the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginCustomer", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.LoginCustomerRequestBody
        
        ''' <summary>
        ''' Body stays Nothing until it is assigned, so code using this constructor has to fill Body
        ''' before the message carries any content.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body object itself, not a copy, and does not check it for Nothing.
        ''' Changes made to that object's fields before sending still show in the message.
        ''' </summary>
        Public Sub New(ByVal Body As welteTix.Sytato.LoginCustomerRequestBody)
            MyBase.New
            ' Me. selects the field because the parameter has the same name; an unqualified Body =
            ' Body would only assign the parameter to itself and leave the field Nothing.
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LoginCustomerRequestBody
        
        ''' <summary>
        ''' Written as the first child element because Order 0 is the lowest. With
        ''' EmitDefaultValue:=false a Nothing value drops the userName element entirely, while an
        ''' empty string is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        ''' <summary>
        ''' Order 1 places password directly after userName. The credential travels as an ordinary
        ''' body element, because none of these contracts declares a SOAP header member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' Both fields start as Nothing, so a body built this way and sent unchanged carries an
        ''' empty LoginCustomer element with no children.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the Order values, so New LoginCustomerRequestBody("u", "p") writes a
        ''' userName element holding u, followed by a password element holding p.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String)
            MyBase.New
            ' Me. is needed on both assignments because each parameter shadows the field of the
            ' same name.
            Me.userName = userName
            Me.password = password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class LoginCustomerResponse
        
        ''' <summary>
        ''' Names the reply's body element LoginCustomerResponse. The reply is read into Body from
        ''' that element, so this name has to match the one the service writes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginCustomerResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.LoginCustomerResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an existing reply body by reference, with no copy and no Nothing check.
        ''' </summary>
        Public Sub New(ByVal Body As welteTix.Sytato.LoginCustomerResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LoginCustomerResponseBody
        
        ''' <summary>
        ''' The entire LoginCustomer result is this one string. A reply that leaves out the element
        ''' leaves the field Nothing, so readers should test for Nothing before using the value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public LoginCustomerResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result string exactly as given. When sent, a Nothing value is dropped because
        ''' of EmitDefaultValue:=false, while an empty string is written as an empty element.
        ''' </summary>
        Public Sub New(ByVal LoginCustomerResult As String)
            MyBase.New
            Me.LoginCustomerResult = LoginCustomerResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetSessionIdRequest
        
        ''' <summary>
        ''' Request body element GetSessionId. The wrapper class name never appears in the XML; only
        ''' this element does.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSessionId", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetSessionIdRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetSessionIdRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetSessionIdRequestBody
        
        ''' <summary>
        ''' verificationCode is the first child, at Order 0, ahead of the credentials. Most other
        ''' bodies in this set put userName and password first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public verificationCode As String
        
        ''' <summary>
        ''' companyId is a String here, so a Nothing value is omitted. GetAimCompaniesRequestBody
        ''' declares its companyId as an Integer, which is always written, so elements with the same
        ''' name carry different types in the two bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public companyId As String
        
        ''' <summary>
        ''' userName and password sit at Orders 2 and 3 in this body, after the two identifying
        ''' fields, so a constructor call must pass them third and fourth.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are verificationCode, companyId, userName, password, matching the Order
        ''' values. All four are String, so swapping any two still compiles but sends each value
        ''' under the wrong element.
        ''' </summary>
        Public Sub New(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String)
            MyBase.New
            Me.verificationCode = verificationCode
            Me.companyId = companyId
            Me.userName = userName
            Me.password = password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetSessionIdResponse
        
        ''' <summary>
        ''' Reply body element GetSessionIdResponse; the body it holds carries a single string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSessionIdResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetSessionIdResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetSessionIdResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetSessionIdResponseBody
        
        ''' <summary>
        ''' The reply carries only this string. If the service leaves the element out, the field
        ''' stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetSessionIdResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the single result field through Me., since the parameter shares its name. No
        ''' trimming or checking is done on the value.
        ''' </summary>
        Public Sub New(ByVal GetSessionIdResult As String)
            MyBase.New
            Me.GetSessionIdResult = GetSessionIdResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderByFileNumberRequest
        
        ''' <summary>
        ''' GetOrderByFileNumber names the request body element. The body class's own name never
        ''' appears in the XML, because the Name given here replaces it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderByFileNumber", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderByFileNumberRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderByFileNumberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderByFileNumberRequestBody
        
        ''' <summary>
        ''' The credentials come first, at Orders 0 and 1, as in most bodies that take userName and
        ''' password.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' fileNumber is a String, so leading zeros or letters in a file number are sent exactly as
        ''' given. Nothing omits the element rather than sending it empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public fileNumber As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' userName, password, fileNumber is also the field list of FindOrdersRequestBody, with the
        ''' same names and Orders. The two requests therefore differ in the XML only by the
        ''' enclosing element name.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal fileNumber As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.fileNumber = fileNumber
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderByFileNumberResponse
        
        ''' <summary>
        ''' Reply body element GetOrderByFileNumberResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderByFileNumberResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderByFileNumberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderByFileNumberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderByFileNumberResponseBody
        
        ''' <summary>
        ''' The order comes back as one String result rather than a structured object.
        ''' GetOrderResponseBody, by contrast, holds an OrderData member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetOrderByFileNumberResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetOrderByFileNumberResult As String)
            MyBase.New
            Me.GetOrderByFileNumberResult = GetOrderByFileNumberResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderByIdRequest
        
        ''' <summary>
        ''' GetOrderById names the request element. Its body differs from the file-number lookup
        ''' only in taking an Integer orderId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderById", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderByIdRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderByIdRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderByIdRequestBody
        
        ''' <summary>
        ''' userName opens the body at Order 0 and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderId has no EmitDefaultValue setting, so the default of True applies and the element
        ''' is always written. An unset field sends 0, and the service cannot tell that from a
        ''' deliberate 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' With orderId 42, the body writes userName, then password, then an orderId element
        ''' holding 42, in that order.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            MyBase.New
            Me.userName = userName
            Me.password = password
            ' An Integer is copied by value, so later changes to the caller's variable do not
            ' reach this body.
            Me.orderId = orderId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderByIdResponse
        
        ''' <summary>
        ''' Reply body element GetOrderByIdResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderByIdResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderByIdResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderByIdResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderByIdResponseBody
        
        ''' <summary>
        ''' The result is a single String, dropped from the XML when Nothing. A reply without the
        ''' element leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetOrderByIdResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetOrderByIdResult As String)
            MyBase.New
            Me.GetOrderByIdResult = GetOrderByIdResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderRequest
        
        ''' <summary>
        ''' GetOrder names the request element. This lookup takes a GUID as text, while GetOrderById
        ''' takes an Integer.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrder", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderGuidID is a String, not a System.Guid, so its text is sent as given with no format
        ''' check. The binary and document bodies further down declare orderGuid as System.Guid
        ''' instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public orderGuidID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The three arguments fill userName, password and orderGuidID in Order. A mistyped GUID
        ''' string is accepted here unchanged.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderGuidID As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderGuidID = orderGuidID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderResponse
        
        ''' <summary>
        ''' Reply body element GetOrderResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderResponseBody
        
        ''' <summary>
        ''' Most replies here hold a field named after the operation plus Result. This one holds a
        ''' field named Order of type OrderData, so the child element is named Order, and a reply
        ''' that omits it leaves the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Order As welteTix.Sytato.OrderData
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps a reference to the given OrderData object rather than copying it.
        ''' </summary>
        Public Sub New(ByVal Order As welteTix.Sytato.OrderData)
            MyBase.New
            Me.Order = Order
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindOrdersRequest
        
        ''' <summary>
        ''' FindOrders names the request element. Its body has the same three fields as the
        ''' GetOrderByFileNumber body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindOrders", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindOrdersRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindOrdersRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindOrdersRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' fileNumber at Order 2 follows the credentials. A Nothing file number is left out of the
        ''' message rather than sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public fileNumber As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal fileNumber As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.fileNumber = fileNumber
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindOrdersResponse
        
        ''' <summary>
        ''' Reply body element FindOrdersResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindOrdersResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindOrdersResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindOrdersResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindOrdersResponseBody
        
        ''' <summary>
        ''' The reply field is named Feed and is of type ListFeedOfOrderItem, so the child element
        ''' is Feed rather than FindOrdersResult. Renaming the field would stop it from matching
        ''' that element in replies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Feed As welteTix.Sytato.ListFeedOfOrderItem
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Feed As welteTix.Sytato.ListFeedOfOrderItem)
            MyBase.New
            Me.Feed = Feed
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderDocumentRequest
        
        ''' <summary>
        ''' GetOrderDocument names the request element. The document is chosen by a GUID string
        ''' rather than by an order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderDocument", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderDocumentRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderDocumentRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderDocumentRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' Like orderGuidID in GetOrderRequestBody, documentGuidID is a String. Its element name is
        ''' the field name exactly, with letter case as written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public documentGuidID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal documentGuidID As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.documentGuidID = documentGuidID
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderDocumentResponse
        
        ''' <summary>
        ''' Reply body element GetOrderDocumentResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderDocumentResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderDocumentResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderDocumentResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderDocumentResponseBody
        
        ''' <summary>
        ''' The document comes back in a field named Document, of type DocumentData. If the reply
        ''' omits it, the field is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Document As welteTix.Sytato.DocumentData
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Document As welteTix.Sytato.DocumentData)
            MyBase.New
            Me.Document = Document
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetProductsRequest
        
        ''' <summary>
        ''' GetProducts names the request element. Its body has the same fields as the
        ''' GetCountyProducts body; only the reply types differ.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProducts", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetProductsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetProductsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetProductsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' stateCode is passed through as free text. Nothing in this class checks it against
        ''' StateRoutinesClass or any other list, and Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public stateCode As String
        
        ''' <summary>
        ''' countyFips is an Integer, so a county code written with leading zeros, such as "003",
        ''' must be passed as 3 and is sent as 3. Having no EmitDefaultValue setting, 0 is always
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public countyFips As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four arguments in Order: userName, password, stateCode, countyFips. Only the Integer
        ''' can't be swapped with another argument without a compile error.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.stateCode = stateCode
            Me.countyFips = countyFips
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetProductsResponse
        
        ''' <summary>
        ''' Reply body element GetProductsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProductsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetProductsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetProductsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetProductsResponseBody
        
        ''' <summary>
        ''' For the same inputs, GetCountyProducts returns an OptionGroupResult, while this
        ''' operation's result is a plain String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetProductsResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetProductsResult As String)
            MyBase.New
            Me.GetProductsResult = GetProductsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderProductsForUpdateRequest
        
        ''' <summary>
        ''' GetOrderProductsForUpdate names the request element. The order is chosen by Integer id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderProductsForUpdate", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderProductsForUpdateRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderProductsForUpdateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderProductsForUpdateRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderId is written even when it is 0, because only the reference-type fields in these
        ''' bodies opt out of default values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments fill userName, password and orderId in that Order.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderId = orderId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetOrderProductsForUpdateResponse
        
        ''' <summary>
        ''' Reply body element GetOrderProductsForUpdateResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetOrderProductsForUpdateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetOrderProductsForUpdateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetOrderProductsForUpdateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetOrderProductsForUpdateResponseBody
        
        ''' <summary>
        ''' The result is a single OptionItemResult object. It is Nothing if the reply omits the
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetOrderProductsForUpdateResult As welteTix.Sytato.OptionItemResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetOrderProductsForUpdateResult As welteTix.Sytato.OptionItemResult)
            MyBase.New
            Me.GetOrderProductsForUpdateResult = GetOrderProductsForUpdateResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCountyProductsRequest
        
        ''' <summary>
        ''' GetCountyProducts names the request element; the request body takes the same four values
        ''' as GetProducts.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCountyProducts", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCountyProductsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCountyProductsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCountyProductsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public stateCode As String
        
        ''' <summary>
        ''' countyFips is the last child, at Order 3. As a value type with the default
        ''' EmitDefaultValue, it appears in every request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public countyFips As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same argument list and element order as GetProductsRequestBody, so one set of values can
        ''' build either body.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.stateCode = stateCode
            Me.countyFips = countyFips
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCountyProductsResponse
        
        ''' <summary>
        ''' Reply body element GetCountyProductsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCountyProductsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCountyProductsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCountyProductsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCountyProductsResponseBody
        
        ''' <summary>
        ''' The result is an OptionGroupResult object, held by reference, and Nothing when the
        ''' element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetCountyProductsResult As welteTix.Sytato.OptionGroupResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetCountyProductsResult As welteTix.Sytato.OptionGroupResult)
            MyBase.New
            Me.GetCountyProductsResult = GetCountyProductsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetProductFieldsRequest
        
        ''' <summary>
        ''' GetProductFields names the request element. At six members, its body has the most fields
        ''' of the product requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProductFields", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetProductFieldsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetProductFieldsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetProductFieldsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' productIds is one String, not an array. Whatever separator or format the caller puts
        ''' inside it is passed through untouched.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public productIds As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public stateCode As String
        
        ''' <summary>
        ''' This body names its county field countyCode, not countyFips as in the other product
        ''' bodies, so the element is countyCode. The value is an Integer and is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public countyCode As Integer
        
        ''' <summary>
        ''' zipCode is a String, so a ZIP code with a leading zero, such as "07102", keeps it.
        ''' Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public zipCode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six arguments in Order. countyCode, an Integer, sits between the strings stateCode and
        ''' zipCode, so passing the ZIP code in its place fails to compile rather than shifting
        ''' values.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.productIds = productIds
            Me.stateCode = stateCode
            Me.countyCode = countyCode
            Me.zipCode = zipCode
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetProductFieldsResponse
        
        ''' <summary>
        ''' Reply body element GetProductFieldsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetProductFieldsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetProductFieldsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetProductFieldsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetProductFieldsResponseBody
        
        ''' <summary>
        ''' The result is a ProductFieldResult object, Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetProductFieldsResult As welteTix.Sytato.ProductFieldResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetProductFieldsResult As welteTix.Sytato.ProductFieldResult)
            MyBase.New
            Me.GetProductFieldsResult = GetProductFieldsResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class LoadOrderRequest
        
        ''' <summary>
        ''' LoadOrder names the request element. Its body carries XML text plus two Boolean flags.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoadOrder", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.LoadOrderRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.LoadOrderRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LoadOrderRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' rclsXML carries XML as text inside a String element. The serializer escapes its markup
        ''' (&lt; becomes &amp;lt;) rather than nesting it as child elements, and a Nothing value
        ''' leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public rclsXML As String
        
        ''' <summary>
        ''' submitIfNew is a Boolean with the default EmitDefaultValue, so False is written
        ''' explicitly rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public submitIfNew As Boolean
        
        ''' <summary>
        ''' replaceExisting, last at Order 4, is written the same way. Leaving both flags unset
        ''' sends False for each.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public replaceExisting As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order matches Orders 0 to 4. The two Booleans are adjacent, so swapping them
        ''' compiles and silently exchanges their meaning.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.rclsXML = rclsXML
            Me.submitIfNew = submitIfNew
            Me.replaceExisting = replaceExisting
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class LoadOrderResponse
        
        ''' <summary>
        ''' Reply body element LoadOrderResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoadOrderResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.LoadOrderResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.LoadOrderResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LoadOrderResponseBody
        
        ''' <summary>
        ''' The outcome of LoadOrder is returned as a single String, or Nothing if the reply omits
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public LoadOrderResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal LoadOrderResult As String)
            MyBase.New
            Me.LoadOrderResult = LoadOrderResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AddNewOrderRequest
        
        ''' <summary>
        ''' AddNewOrder names the request element. Its body is the three-field
        ''' credentials-plus-payload shape.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddNewOrder", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.AddNewOrderRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.AddNewOrderRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AddNewOrderRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderXml holds XML as String text and is escaped by the serializer, like rclsXML in
        ''' LoadOrderRequestBody. Unlike that body, no flags follow it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public orderXml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments fill userName, password and orderXml in Order. The XML string is stored as
        ''' given, with no parsing or validation here.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderXml As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderXml = orderXml
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class AddNewOrderResponse
        
        ''' <summary>
        ''' Reply body element AddNewOrderResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddNewOrderResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.AddNewOrderResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.AddNewOrderResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AddNewOrderResponseBody
        
        ''' <summary>
        ''' The result is a String, or Nothing when the reply has no such element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public AddNewOrderResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AddNewOrderResult As String)
            MyBase.New
            Me.AddNewOrderResult = AddNewOrderResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderRequest
        
        ''' <summary>
        ''' UpdateOrder names the request element. The order is identified by Integer id and its new
        ''' data is sent as XML text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrder", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderId at Order 2 comes before rclsXML. An unset orderId is sent as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderId As Integer
        
        ''' <summary>
        ''' rclsXML is at Order 3 here but at Order 2 in LoadOrderRequestBody. Each body orders its
        ''' own fields, so a field's position does not carry over between bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public rclsXML As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four arguments: userName, password, orderId, rclsXML. The Integer in third place keeps
        ''' the two strings from being confused with the payload only by position.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderId = orderId
            Me.rclsXML = rclsXML
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderResponse
        
        ''' <summary>
        ''' Reply body element UpdateOrderResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderResponseBody
        
        ''' <summary>
        ''' The result is one String, Nothing when missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateOrderResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateOrderResult As String)
            MyBase.New
            Me.UpdateOrderResult = UpdateOrderResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RequestOrderUpdateRequest
        
        ''' <summary>
        ''' RequestOrderUpdate names the request element. Its payload is an object rather than XML
        ''' text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RequestOrderUpdate", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.RequestOrderUpdateRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.RequestOrderUpdateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RequestOrderUpdateRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' request is an OrderUpdateRequest object, serialized as a nested element named request
        ''' inside this body. A Nothing value omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public request As welteTix.Sytato.OrderUpdateRequest
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the OrderUpdateRequest by reference, so changes made to that object before
        ''' sending are included.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal request As welteTix.Sytato.OrderUpdateRequest)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.request = request
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RequestOrderUpdateResponse
        
        ''' <summary>
        ''' Reply body element RequestOrderUpdateResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RequestOrderUpdateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.RequestOrderUpdateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.RequestOrderUpdateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RequestOrderUpdateResponseBody
        
        ''' <summary>
        ''' This reply holds an OrderUpdateResponse object rather than a string, and it is Nothing
        ''' if the reply omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestOrderUpdateResult As welteTix.Sytato.OrderUpdateResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestOrderUpdateResult As welteTix.Sytato.OrderUpdateResponse)
            MyBase.New
            Me.RequestOrderUpdateResult = RequestOrderUpdateResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDataBinaryRequest
        
        ''' <summary>
        ''' UpdateOrderDataBinary names the request element. Its body carries raw bytes for an order
        ''' chosen by Guid.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDataBinary", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDataBinaryRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDataBinaryRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDataBinaryRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderGuid is a System.Guid value with the default EmitDefaultValue, so an unset field
        ''' sends Guid.Empty rather than leaving the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderGuid As System.Guid
        
        ''' <summary>
        ''' fileData is written as base64 text inside its element. A Nothing array is left out,
        ''' while a zero-length array is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public fileData As Byte()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four arguments in Order: userName, password, orderGuid, fileData. The Guid parameter
        ''' type rejects a GUID string at compile time, unlike GetOrderRequestBody's String field.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData As Byte())
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderGuid = orderGuid
            ' Stores the caller's array reference, not a copy, so changes to the array made before
            ' the message is sent are included.
            Me.fileData = fileData
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDataBinaryResponse
        
        ''' <summary>
        ''' Reply body element UpdateOrderDataBinaryResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDataBinaryResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDataBinaryResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDataBinaryResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDataBinaryResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateOrderDataBinaryResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateOrderDataBinaryResult As String)
            MyBase.New
            Me.UpdateOrderDataBinaryResult = UpdateOrderDataBinaryResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CancelOrderDataBinaryRequest
        
        ''' <summary>
        ''' CancelOrderDataBinary names the request element. Its body has the same fields as
        ''' UpdateOrderDataBinary.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelOrderDataBinary", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.CancelOrderDataBinaryRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.CancelOrderDataBinaryRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CancelOrderDataBinaryRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderGuid is always written. Leaving it unset sends Guid.Empty, not an omitted element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderGuid As System.Guid
        
        ''' <summary>
        ''' fileData is base64 in the XML. Nothing drops the element, while an empty array does not.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public fileData As Byte()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Field names, types and Orders match UpdateOrderDataBinaryRequestBody exactly, so the two
        ''' requests differ in the XML only by the body element name.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData As Byte())
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderGuid = orderGuid
            Me.fileData = fileData
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class CancelOrderDataBinaryResponse
        
        ''' <summary>
        ''' Reply body element CancelOrderDataBinaryResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelOrderDataBinaryResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.CancelOrderDataBinaryResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.CancelOrderDataBinaryResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CancelOrderDataBinaryResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CancelOrderDataBinaryResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal CancelOrderDataBinaryResult As String)
            MyBase.New
            Me.CancelOrderDataBinaryResult = CancelOrderDataBinaryResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDocumentRequest
        
        ''' <summary>
        ''' UpdateOrderDocument names the request element. Its body sends one file's bytes with a
        ''' type, a name and an update flag.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDocument", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDocumentRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDocumentRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDocumentRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' orderGuid at Order 2 is a Guid value and is always present in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderGuid As System.Guid
        
        ''' <summary>
        ''' documentType is a String at Order 3 and is omitted when Nothing. Its allowed values are
        ''' not constrained by this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public documentType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public fileName As String
        
        ''' <summary>
        ''' fileData at Order 5 is sent as base64. With fileName at Order 4 and fileData at Order 5,
        ''' the name always precedes the bytes in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public fileData As Byte()
        
        ''' <summary>
        ''' isUpdate is the last child and is always written, so an unset flag sends False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public isUpdate As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven arguments in Order. documentType and fileName are adjacent Strings, so swapping
        ''' them compiles and sends each under the other's element.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData As Byte(), ByVal isUpdate As Boolean)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderGuid = orderGuid
            Me.documentType = documentType
            Me.fileName = fileName
            Me.fileData = fileData
            Me.isUpdate = isUpdate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDocumentResponse
        
        ''' <summary>
        ''' Reply body element UpdateOrderDocumentResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDocumentResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDocumentResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDocumentResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDocumentResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateOrderDocumentResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateOrderDocumentResult As String)
            MyBase.New
            Me.UpdateOrderDocumentResult = UpdateOrderDocumentResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDocumentUrlRequest
        
        ''' <summary>
        ''' UpdateOrderDocumentUrl names the request element. Its body mirrors UpdateOrderDocument
        ''' but sends a URL instead of bytes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDocumentUrl", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDocumentUrlRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDocumentUrlRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDocumentUrlRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public orderGuid As System.Guid
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public documentType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public fileName As String
        
        ''' <summary>
        ''' documentUrl at Order 5 takes the place that fileData has in
        ''' UpdateOrderDocumentRequestBody. It is plain text, so no base64 encoding applies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public documentUrl As String
        
        ''' <summary>
        ''' isUpdate at Order 6 is always written, False when unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public isUpdate As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same seven-argument shape as UpdateOrderDocumentRequestBody, except that the sixth
        ''' argument is a String URL rather than a Byte array.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.orderGuid = orderGuid
            Me.documentType = documentType
            Me.fileName = fileName
            Me.documentUrl = documentUrl
            Me.isUpdate = isUpdate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateOrderDocumentUrlResponse
        
        ''' <summary>
        ''' Reply body element UpdateOrderDocumentUrlResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateOrderDocumentUrlResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.UpdateOrderDocumentUrlResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.UpdateOrderDocumentUrlResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UpdateOrderDocumentUrlResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateOrderDocumentUrlResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateOrderDocumentUrlResult As String)
            MyBase.New
            Me.UpdateOrderDocumentUrlResult = UpdateOrderDocumentUrlResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetStatesRequest
        
        ''' <summary>
        ''' GetStates names the request element. This list operation takes a session id instead of a
        ''' user name and password.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStates", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetStatesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetStatesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetStatesRequestBody
        
        ''' <summary>
        ''' sessionId is the only field. If it is Nothing, the GetStates element is written with no
        ''' children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the one field through Me. because the parameter shadows it.
        ''' </summary>
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetStatesResponse
        
        ''' <summary>
        ''' Reply body element GetStatesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStatesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetStatesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetStatesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetStatesResponseBody
        
        ''' <summary>
        ''' The states come back as an OptionItem array. A reply without the element leaves it
        ''' Nothing rather than an empty array, so test for Nothing before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetStatesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetStatesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetStatesResult = GetStatesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCountiesRequest
        
        ''' <summary>
        ''' GetCounties names the request element. Its body adds a state code to the session id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCounties", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCountiesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCountiesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCountiesRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        ''' <summary>
        ''' stateCode follows sessionId at Order 1. Any string is passed through as given, and
        ''' Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public stateCode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are sessionId then stateCode. Both are Strings, so their order matters and the
        ''' compiler cannot catch a swap.
        ''' </summary>
        Public Sub New(ByVal sessionId As String, ByVal stateCode As String)
            MyBase.New
            Me.sessionId = sessionId
            Me.stateCode = stateCode
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCountiesResponse
        
        ''' <summary>
        ''' Reply body element GetCountiesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCountiesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCountiesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCountiesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCountiesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when the reply omits it. An empty list arrives as a
        ''' zero-length array only if the service writes the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetCountiesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetCountiesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetCountiesResult = GetCountiesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetStreetTypesRequest
        
        ''' <summary>
        ''' GetStreetTypes names the request element. Its body has the same single sessionId field
        ''' as GetStatesRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStreetTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetStreetTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetStreetTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetStreetTypesRequestBody
        
        ''' <summary>
        ''' sessionId only, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetStreetTypesResponse
        
        ''' <summary>
        ''' Reply body element GetStreetTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetStreetTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetStreetTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetStreetTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetStreetTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array. Readers must allow for Nothing as well as an empty array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetStreetTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetStreetTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetStreetTypesResult = GetStreetTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetUnitTypesRequest
        
        ''' <summary>
        ''' GetUnitTypes names the request element. Like the other type lists it needs only a
        ''' session id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUnitTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetUnitTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetUnitTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetUnitTypesRequestBody
        
        ''' <summary>
        ''' sessionId is the sole child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetUnitTypesResponse
        
        ''' <summary>
        ''' Reply body element GetUnitTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUnitTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetUnitTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetUnitTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetUnitTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetUnitTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetUnitTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetUnitTypesResult = GetUnitTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTransactionTypesRequest
        
        ''' <summary>
        ''' GetTransactionTypes names the request element. Its body is identical in shape to the
        ''' other session-id-only requests.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTransactionTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetTransactionTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetTransactionTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetTransactionTypesRequestBody
        
        ''' <summary>
        ''' sessionId is the sole child element, dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTransactionTypesResponse
        
        ''' <summary>
        ''' Reply body element GetTransactionTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTransactionTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetTransactionTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetTransactionTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetTransactionTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetTransactionTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetTransactionTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetTransactionTypesResult = GetTransactionTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetLoanTypesRequest
        
        ''' <summary>
        ''' GetLoanTypes names the request element, with a sessionId-only body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLoanTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetLoanTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetLoanTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetLoanTypesRequestBody
        
        ''' <summary>
        ''' sessionId is the sole child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetLoanTypesResponse
        
        ''' <summary>
        ''' Reply body element GetLoanTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLoanTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetLoanTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetLoanTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetLoanTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetLoanTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetLoanTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetLoanTypesResult = GetLoanTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetPropertyTypesRequest
        
        ''' <summary>
        ''' GetPropertyTypes names the request element, with a sessionId-only body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPropertyTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetPropertyTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetPropertyTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetPropertyTypesRequestBody
        
        ''' <summary>
        ''' sessionId is the sole child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal sessionId As String)
            MyBase.New
            Me.sessionId = sessionId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetPropertyTypesResponse
        
        ''' <summary>
        ''' Reply body element GetPropertyTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPropertyTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetPropertyTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetPropertyTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetPropertyTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetPropertyTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetPropertyTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetPropertyTypesResult = GetPropertyTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDocumentTypesRequest
        
        ''' <summary>
        ''' GetDocumentTypes names the request element. Unlike the neighbouring type lists, it
        ''' authenticates with a user name and password.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDocumentTypes", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetDocumentTypesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetDocumentTypesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDocumentTypesRequestBody
        
        ''' <summary>
        ''' userName and password replace the sessionId used by the other lists returning OptionItem
        ''' arrays, so this body cannot be filled from a session id.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments fill userName then password, both Strings, in Order.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetDocumentTypesResponse
        
        ''' <summary>
        ''' Reply body element GetDocumentTypesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDocumentTypesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetDocumentTypesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetDocumentTypesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetDocumentTypesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, the same element type the session-based lists return. It is Nothing
        ''' when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetDocumentTypesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetDocumentTypesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetDocumentTypesResult = GetDocumentTypesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetZipCodeAddressRequest
        
        ''' <summary>
        ''' GetZipCodeAddress names the request element. It takes a session id and one ZIP code.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZipCodeAddress", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetZipCodeAddressRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetZipCodeAddressRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetZipCodeAddressRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public sessionId As String
        
        ''' <summary>
        ''' zipCode is a String, so leading zeros survive. Nothing omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public zipCode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are sessionId then zipCode. Both are Strings, so a swap compiles and sends
        ''' each value under the other's element.
        ''' </summary>
        Public Sub New(ByVal sessionId As String, ByVal zipCode As String)
            MyBase.New
            Me.sessionId = sessionId
            Me.zipCode = zipCode
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetZipCodeAddressResponse
        
        ''' <summary>
        ''' Reply body element GetZipCodeAddressResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetZipCodeAddressResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetZipCodeAddressResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetZipCodeAddressResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetZipCodeAddressResponseBody
        
        ''' <summary>
        ''' The reply holds one ZipCodeAddress object rather than an array, and it is Nothing if the
        ''' element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetZipCodeAddressResult As welteTix.Sytato.ZipCodeAddress
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetZipCodeAddressResult As welteTix.Sytato.ZipCodeAddress)
            MyBase.New
            Me.GetZipCodeAddressResult = GetZipCodeAddressResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCourtHousesRequest
        
        ''' <summary>
        ''' GetCourtHouses names the request element. Its body has neither credentials nor a session
        ''' id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCourtHouses", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCourtHousesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCourtHousesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCourtHousesRequestBody
        
        ''' <summary>
        ''' requireAuth is a String field at Order 0, omitted when Nothing. This class gives its
        ''' content no fixed format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public requireAuth As String
        
        ''' <summary>
        ''' stateCode at Order 1 is passed through as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public stateCode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are requireAuth then stateCode, both Strings.
        ''' </summary>
        Public Sub New(ByVal requireAuth As String, ByVal stateCode As String)
            MyBase.New
            Me.requireAuth = requireAuth
            Me.stateCode = stateCode
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetCourtHousesResponse
        
        ''' <summary>
        ''' Reply body element GetCourtHousesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCourtHousesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetCourtHousesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetCourtHousesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetCourtHousesResponseBody
        
        ''' <summary>
        ''' An OptionItem array, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetCourtHousesResult As welteTix.Sytato.OptionItem()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetCourtHousesResult As welteTix.Sytato.OptionItem())
            MyBase.New
            Me.GetCourtHousesResult = GetCourtHousesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAimCompaniesRequest
        
        ''' <summary>
        ''' GetAimCompanies names the request element. Its body takes credentials and an Integer
        ''' company id.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAimCompanies", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetAimCompaniesRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetAimCompaniesRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAimCompaniesRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' companyId is an Integer here and always written, so an unset field sends 0. In
        ''' GetSessionIdRequestBody the field of the same name is a String that is dropped when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public companyId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments fill userName, password and companyId in Order.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal companyId As Integer)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.companyId = companyId
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAimCompaniesResponse
        
        ''' <summary>
        ''' Reply body element GetAimCompaniesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAimCompaniesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetAimCompaniesResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetAimCompaniesResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAimCompaniesResponseBody
        
        ''' <summary>
        ''' An AimCompanyInfo array. It is Nothing when the reply omits it, so check before looping.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetAimCompaniesResult As welteTix.Sytato.AimCompanyInfo()
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetAimCompaniesResult As welteTix.Sytato.AimCompanyInfo())
            MyBase.New
            Me.GetAimCompaniesResult = GetAimCompaniesResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindAimOrderByFileNumberRequest
        
        ''' <summary>
        ''' FindAimOrderByFileNumber names the request element. Its body adds a customerGuid to the
        ''' file-number lookup fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindAimOrderByFileNumber", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindAimOrderByFileNumberRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindAimOrderByFileNumberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindAimOrderByFileNumberRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public fileNumber As String
        
        ''' <summary>
        ''' customerGuid is a String, not a System.Guid, so its text goes unchecked. Nothing omits
        ''' the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public customerGuid As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four String arguments in Order: userName, password, fileNumber, customerGuid. Every swap
        ''' compiles, so argument position is the only safeguard.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.fileNumber = fileNumber
            Me.customerGuid = customerGuid
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindAimOrderByFileNumberResponse
        
        ''' <summary>
        ''' Reply body element FindAimOrderByFileNumberResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindAimOrderByFileNumberResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindAimOrderByFileNumberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindAimOrderByFileNumberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindAimOrderByFileNumberResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public FindAimOrderByFileNumberResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FindAimOrderByFileNumberResult As String)
            MyBase.New
            Me.FindAimOrderByFileNumberResult = FindAimOrderByFileNumberResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindAimOrderByFileNumberForAnyBranchRequest
        
        ''' <summary>
        ''' FindAimOrderByFileNumberForAnyBranch names the request element. Its body has the same
        ''' fields as FindAimOrderByFileNumber.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindAimOrderByFileNumberForAnyBranch", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindAimOrderByFileNumberForAnyBranchRequestBody
        
        ''' <summary>
        ''' userName at Order 0, followed by password, fileNumber and customerGuid, exactly as in
        ''' FindAimOrderByFileNumberRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public fileNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public customerGuid As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.fileNumber = fileNumber
            ' The last of four String assignments. Because the two request bodies share field
            ' names and Orders, they differ in the XML only by the body element name.
            Me.customerGuid = customerGuid
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class FindAimOrderByFileNumberForAnyBranchResponse
        
        ''' <summary>
        ''' Reply body element FindAimOrderByFileNumberForAnyBranchResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="FindAimOrderByFileNumberForAnyBranchResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FindAimOrderByFileNumberForAnyBranchResponseBody
        
        ''' <summary>
        ''' The result is a String, Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public FindAimOrderByFileNumberForAnyBranchResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal FindAimOrderByFileNumberForAnyBranchResult As String)
            MyBase.New
            Me.FindAimOrderByFileNumberForAnyBranchResult = FindAimOrderByFileNumberForAnyBranchResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAimCustomerProductsRequest
        
        ''' <summary>
        ''' GetAimCustomerProducts names the request element. Its body extends the GetCountyProducts
        ''' fields with a customerGuid.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAimCustomerProducts", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetAimCustomerProductsRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetAimCustomerProductsRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAimCustomerProductsRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public userName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public password As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public stateCode As String
        
        ''' <summary>
        ''' countyFips is an Integer at Order 3, always written; an unset field sends 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public countyFips As Integer
        
        ''' <summary>
        ''' customerGuid at Order 4 comes after countyFips. It is a String omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public customerGuid As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five arguments in Order. The Integer countyFips sits between the strings stateCode and
        ''' customerGuid, so those two cannot be swapped with it without a compile error.
        ''' </summary>
        Public Sub New(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String)
            MyBase.New
            Me.userName = userName
            Me.password = password
            Me.stateCode = stateCode
            Me.countyFips = countyFips
            Me.customerGuid = customerGuid
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetAimCustomerProductsResponse
        
        ''' <summary>
        ''' Reply body element GetAimCustomerProductsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAimCustomerProductsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As welteTix.Sytato.GetAimCustomerProductsResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As welteTix.Sytato.GetAimCustomerProductsResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class GetAimCustomerProductsResponseBody
        
        ''' <summary>
        ''' The result is an OptionGroupResult, the same type GetCountyProducts returns. It is
        ''' Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetAimCustomerProductsResult As welteTix.Sytato.OptionGroupResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given OptionGroupResult by reference, with no Nothing check.
        ''' </summary>
        Public Sub New(ByVal GetAimCustomerProductsResult As welteTix.Sytato.OptionGroupResult)
            MyBase.New
            Me.GetAimCustomerProductsResult = GetAimCustomerProductsResult
        End Sub
    End Class
    
End Namespace
