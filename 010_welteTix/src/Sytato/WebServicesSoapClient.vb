' Sends order, order-document, product, Aim company and address lookup requests to a remote SOAP
' service through one ClientBase-derived proxy. A call starts in a public overload that takes
' plain values. That overload builds a fresh request message and body, assigns each argument to a
' body field, and invokes the operation through the WebServicesSoap interface. The interface
' member passes the message to MyBase.Channel; the blocking overload then returns one body field,
' while the task overload returns the response task as it is. The only state shared between calls
' is the endpoint and channel held by ClientBase, and the behavior added by the parameterless
' constructor must be in place before the first call opens that channel.
Option Strict On
Option Explicit On


Namespace Sytato
    
    ''' <summary>
    ''' Client proxy for the WebServicesSoap contract. Each operation appears four times: a blocking
    ''' and a task-based member taking the request message (hidden from IntelliSense), and a
    ''' blocking and a task-based convenience overload that builds that message from plain
    ''' arguments. The class holds no credentials or session between calls, so every convenience
    ''' method takes userName and password, or a sessionId, again. Because ClientBase owns a
    ''' communication channel, a call that faults it leaves the instance unusable: later calls throw
    ''' CommunicationObjectFaultedException. Such an instance must be aborted and replaced rather
    ''' than reused. DebuggerStepThrough makes the debugger step over these members, so a breakpoint
    ''' is needed to stop inside one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebServicesSoapClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.Sytato.WebServicesSoap)
        Implements welteTix.Sytato.WebServicesSoap
        
        ''' <summary>
        ''' ClientBase reads the endpoint for this contract from the application configuration. If
        ''' the configuration has no endpoint for WebServicesSoap, or more than one, construction
        ''' throws InvalidOperationException; the named overloads below avoid that.
        ''' </summary>
        Public Sub New()
            ' VB requires the base constructor call to be the first statement, and Endpoint on the
            ' next line is only usable after it has run. With no arguments, ClientBase resolves
            ' the endpoint from configuration at this point, so any configuration error stops
            ' construction before the behavior below is ever added.
            MyBase.New
            ' Adds a ccLink.OffTheFormsContext instance as an endpoint behavior. Doing this in the
            ' constructor puts it in place before any operation call, because ClientBase opens its
            ' channel factory on first use and an opened factory no longer accepts endpoint
            ' changes. Of the five constructors, only this one adds it.
            Endpoint.Behaviors.Add(New ccLink.OffTheFormsContext)
        End Sub
        
        ''' <summary>
        ''' Selects one configured endpoint by its name attribute. This is the constructor to use
        ''' when the configuration lists several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Nothing is added after this base call, so a client built here carries only the
            ' behaviors that the named configuration lists. Code that relies on
            ' ccLink.OffTheFormsContext being present must add it to Endpoint.Behaviors itself,
            ' and do so before the first operation call.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviours from the named endpoint but sends to remoteAddress
        ''' instead of the configured address. The string must be an absolute URI; a malformed one
        ''' throws when the address is built.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Only the address is replaced; the configured binding still governs the transport. An
            ' https address therefore needs a binding that uses transport security, and an http
            ' address needs one that does not. A scheme mismatch is not caught by this
            ' constructor; it shows up when the first call creates the channel.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, with the address already built. This lets the caller attach an
        ''' identity or headers to the EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The caller builds the EndpointAddress before this call, so any URI error has already
            ' surfaced in the caller's code rather than in here. As with the string form, no
            ' behavior is added, so the endpoint carries only what the named configuration
            ' supplies.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all. The binding passed here fixes transport, security and
        ''' message-size limits, so large uploads such as UpdateOrderDocument depend on what this
        ''' binding allows.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' With both binding and address supplied, ClientBase reads no configuration at all, so
            ' no behaviors come from a config file and none are added here. For a client built
            ' this way, endpoint behaviors exist only if the caller adds them to
            ' Endpoint.Behaviors before the first call.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The message-level members pass the request straight to MyBase.Channel. ClientBase
        ''' creates and opens that channel on first use, so the first call made on a client also
        ''' pays the connection set-up cost.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LoginCustomer(ByVal request As welteTix.Sytato.LoginCustomerRequest) As welteTix.Sytato.LoginCustomerResponse Implements welteTix.Sytato.WebServicesSoap.LoginCustomer
            ' Passes the caller's message through untouched, so a request whose Body is unset or
            ' half-filled goes to the service in that state. Because this member also implements
            ' the interface method, the blocking convenience overload below arrives here through
            ' its cast.
            Return MyBase.Channel.LoginCustomer(request)
        End Function
        
        ''' <summary>
        ''' Sends the user name and password in the message body, exactly as given; nothing here
        ''' trims or checks them. Whether they are protected in transit depends on the binding
        ''' chosen at construction.
        ''' </summary>
        Public Function LoginCustomer(ByVal userName As String, ByVal password As String) As String
            ' Each call builds its own request and body. No argument from an earlier call survives
            ' into this one, and concurrent calls on one client never share a message object.
            Dim inValue As welteTix.Sytato.LoginCustomerRequest = New welteTix.Sytato.LoginCustomerRequest()
            ' Every field assignment that follows goes through inValue.Body, so the body has to be
            ' created before any of them.
            inValue.Body = New welteTix.Sytato.LoginCustomerRequestBody()
            ' Arguments are assigned as passed. A Nothing user name or password is not turned into
            ' an empty string, and this side enforces no length or character rule.
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' The call goes through the WebServicesSoap interface rather than a member of this
            ' class. It therefore reaches whichever member implements the operation, whatever that
            ' member is called. This matters for the operations whose implementing member carries
            ' a prefixed name, such as Sytato_WebServicesSoap_GetStates: calling
            ' GetStates(inValue) on Me would not bind to it.
            Dim retVal As welteTix.Sytato.LoginCustomerResponse = CType(Me,welteTix.Sytato.WebServicesSoap).LoginCustomer(inValue)
            ' Body is read without a check. A response that arrives with no body raises
            ' NullReferenceException on this line instead of returning Nothing. If the body is
            ' present but the result element is empty, the String result is Nothing. Every
            ' blocking convenience method below unwraps its result the same way.
            Return retVal.Body.LoginCustomerResult
        End Function
        
        ''' <summary>
        ''' Like the blocking message form, this passes the request to the channel as it is. It
        ''' returns the channel's own task and adds no await or continuation, so cancellation,
        ''' timeout and fault behaviour are exactly those of the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LoginCustomerAsync(ByVal request As welteTix.Sytato.LoginCustomerRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.LoginCustomerResponse) Implements welteTix.Sytato.WebServicesSoap.LoginCustomerAsync
            Return MyBase.Channel.LoginCustomerAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the blocking form, each task-based convenience method returns a task of the whole
        ''' response message, not the unwrapped result. After awaiting, the caller reads
        ''' Body.LoginCustomerResult itself. Switching a caller from LoginCustomer to
        ''' LoginCustomerAsync therefore changes the result type from String to
        ''' LoginCustomerResponse, not just adds a Task around it.
        ''' </summary>
        Public Function LoginCustomerAsync(ByVal userName As String, ByVal password As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.LoginCustomerResponse)
            ' Builds the request exactly as the blocking LoginCustomer does. The two overloads
            ' differ only in the final interface call and in what they return.
            Dim inValue As welteTix.Sytato.LoginCustomerRequest = New welteTix.Sytato.LoginCustomerRequest()
            inValue.Body = New welteTix.Sytato.LoginCustomerRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' The task is returned without being awaited. A caller who needs the result string
            ' awaits it and reads Body.LoginCustomerResult, which can be Nothing when the element
            ' is empty, just as in the blocking form.
            Return CType(Me,welteTix.Sytato.WebServicesSoap).LoginCustomerAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The message form keeps its plain name because the convenience overload takes four
        ''' arguments. Overload resolution can therefore always tell them apart, and even
        ''' GetSessionId(Nothing) binds here without ambiguity.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetSessionId(ByVal request As welteTix.Sytato.GetSessionIdRequest) As welteTix.Sytato.GetSessionIdResponse Implements welteTix.Sytato.WebServicesSoap.GetSessionId
            Return MyBase.Channel.GetSessionId(request)
        End Function
        
        ''' <summary>
        ''' Takes four strings, including companyId as a String. GetAimCompanies takes a companyId
        ''' as an Integer, so the two values are not interchangeable at this layer. The returned
        ''' string is passed back unchanged.
        ''' </summary>
        Public Function GetSessionId(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String) As String
            ' Each of the four strings goes into its own body field, with no combining, trimming
            ' or hashing. For example, companyId passed as "0042" reaches the service as "0042",
            ' whereas the Integer companyId of GetAimCompanies could only carry 42.
            Dim inValue As welteTix.Sytato.GetSessionIdRequest = New welteTix.Sytato.GetSessionIdRequest()
            inValue.Body = New welteTix.Sytato.GetSessionIdRequestBody()
            inValue.Body.verificationCode = verificationCode
            inValue.Body.companyId = companyId
            inValue.Body.userName = userName
            inValue.Body.password = password
            Dim retVal As welteTix.Sytato.GetSessionIdResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetSessionId(inValue)
            Return retVal.Body.GetSessionIdResult
        End Function
        
        ''' <summary>
        ''' This is the task-based message form for GetSessionId. The convenience GetSessionIdAsync
        ''' below reaches it through the interface cast, in the same way the blocking pair connects.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetSessionIdAsync(ByVal request As welteTix.Sytato.GetSessionIdRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetSessionIdResponse) Implements welteTix.Sytato.WebServicesSoap.GetSessionIdAsync
            Return MyBase.Channel.GetSessionIdAsync(request)
        End Function
        
        ''' <summary>
        ''' The request message is fully built before the channel is called. Faults from the service
        ''' or transport do not throw here; they surface when the returned task is awaited.
        ''' </summary>
        Public Function GetSessionIdAsync(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetSessionIdResponse)
            Dim inValue As welteTix.Sytato.GetSessionIdRequest = New welteTix.Sytato.GetSessionIdRequest()
            inValue.Body = New welteTix.Sytato.GetSessionIdRequestBody()
            inValue.Body.verificationCode = verificationCode
            inValue.Body.companyId = companyId
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' Returns as soon as the channel hands back its task. Once that task completes, the
            ' session string is in Body.GetSessionIdResult of the response.
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetSessionIdAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderByFileNumber(ByVal request As welteTix.Sytato.GetOrderByFileNumberRequest) As welteTix.Sytato.GetOrderByFileNumberResponse Implements welteTix.Sytato.WebServicesSoap.GetOrderByFileNumber
            Return MyBase.Channel.GetOrderByFileNumber(request)
        End Function
        
        ''' <summary>
        ''' Unlike FindOrders, which returns a typed feed, this call returns the service's answer as
        ''' a plain String.
        ''' </summary>
        Public Function GetOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As String
            ' fileNumber is a String, so a value such as "007-12" keeps its leading zeros and its
            ' separator. Nothing here normalises it; any matching rules belong to the service.
            Dim inValue As welteTix.Sytato.GetOrderByFileNumberRequest = New welteTix.Sytato.GetOrderByFileNumberRequest()
            inValue.Body = New welteTix.Sytato.GetOrderByFileNumberRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            Dim retVal As welteTix.Sytato.GetOrderByFileNumberResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderByFileNumber(inValue)
            ' The string is returned as received, with no parsing. Callers that need structured
            ' order data either interpret this text themselves or use FindOrders or GetOrder,
            ' which return typed results.
            Return retVal.Body.GetOrderByFileNumberResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderByFileNumberAsync(ByVal request As welteTix.Sytato.GetOrderByFileNumberRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderByFileNumberResponse) Implements welteTix.Sytato.WebServicesSoap.GetOrderByFileNumberAsync
            Return MyBase.Channel.GetOrderByFileNumberAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetOrderByFileNumber. The completed GetOrderByFileNumberResponse carries
        ''' the answer in Body.GetOrderByFileNumberResult, the same field that the blocking overload
        ''' returns directly.
        ''' </summary>
        Public Function GetOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderByFileNumberResponse)
            Dim inValue As welteTix.Sytato.GetOrderByFileNumberRequest = New welteTix.Sytato.GetOrderByFileNumberRequest()
            inValue.Body = New welteTix.Sytato.GetOrderByFileNumberRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderByFileNumberAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderById(ByVal request As welteTix.Sytato.GetOrderByIdRequest) As welteTix.Sytato.GetOrderByIdResponse Implements welteTix.Sytato.WebServicesSoap.GetOrderById
            Return MyBase.Channel.GetOrderById(request)
        End Function
        
        ''' <summary>
        ''' Looks an order up by its Integer id and returns the raw string result. GetOrder, by
        ''' contrast, returns a typed OrderData and takes the id as a string named orderGuidID.
        ''' </summary>
        Public Function GetOrderById(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As String
            Dim inValue As welteTix.Sytato.GetOrderByIdRequest = New welteTix.Sytato.GetOrderByIdRequest()
            inValue.Body = New welteTix.Sytato.GetOrderByIdRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' orderId is an Integer, so only values from -2147483648 to 2147483647 can be passed.
            ' Zero and negative ids are sent unchanged, because no range check happens on this
            ' side.
            inValue.Body.orderId = orderId
            Dim retVal As welteTix.Sytato.GetOrderByIdResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderById(inValue)
            Return retVal.Body.GetOrderByIdResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderByIdAsync(ByVal request As welteTix.Sytato.GetOrderByIdRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderByIdResponse) Implements welteTix.Sytato.WebServicesSoap.GetOrderByIdAsync
            Return MyBase.Channel.GetOrderByIdAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetOrderById; after awaiting, the string is in Body.GetOrderByIdResult. The
        ''' Integer id is copied into the body before the channel call, so later changes to the
        ''' caller's variable cannot affect this request.
        ''' </summary>
        Public Function GetOrderByIdAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderByIdResponse)
            Dim inValue As welteTix.Sytato.GetOrderByIdRequest = New welteTix.Sytato.GetOrderByIdRequest()
            inValue.Body = New welteTix.Sytato.GetOrderByIdRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderId = orderId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderByIdAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrder(ByVal request As welteTix.Sytato.GetOrderRequest) As welteTix.Sytato.GetOrderResponse Implements welteTix.Sytato.WebServicesSoap.GetOrder
            Return MyBase.Channel.GetOrder(request)
        End Function
        
        ''' <summary>
        ''' The result comes from Body.Order, not a field named GetOrderResult as in most
        ''' operations. The returned OrderData is Nothing when that element is absent.
        ''' </summary>
        Public Function GetOrder(ByVal userName As String, ByVal password As String, ByVal orderGuidID As String) As welteTix.Sytato.OrderData
            Dim inValue As welteTix.Sytato.GetOrderRequest = New welteTix.Sytato.GetOrderRequest()
            inValue.Body = New welteTix.Sytato.GetOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' orderGuidID is a String, so a value that is not a well-formed Guid still reaches the
            ' service. This method neither parses nor reformats it: a Guid written in braces, or
            ' without hyphens, is sent in exactly that form.
            inValue.Body.orderGuidID = orderGuidID
            Dim retVal As welteTix.Sytato.GetOrderResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetOrder(inValue)
            ' Option Strict On rules out late binding, so Body.Order is resolved at compile time.
            ' If the response type ever renamed this field, the build would fail here rather than
            ' the call failing at run time.
            Return retVal.Body.Order
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderAsync(ByVal request As welteTix.Sytato.GetOrderRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderResponse) Implements welteTix.Sytato.WebServicesSoap.GetOrderAsync
            Return MyBase.Channel.GetOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response holds the order in Body.Order.
        ''' </summary>
        Public Function GetOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderGuidID As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderResponse)
            Dim inValue As welteTix.Sytato.GetOrderRequest = New welteTix.Sytato.GetOrderRequest()
            inValue.Body = New welteTix.Sytato.GetOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuidID = orderGuidID
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindOrders(ByVal request As welteTix.Sytato.FindOrdersRequest) As welteTix.Sytato.FindOrdersResponse Implements welteTix.Sytato.WebServicesSoap.FindOrders
            Return MyBase.Channel.FindOrders(request)
        End Function
        
        ''' <summary>
        ''' The result is read from Body.Feed as a ListFeedOfOrderItem. fileNumber is sent as given,
        ''' and an empty match comes back as whatever the service puts in the feed.
        ''' </summary>
        Public Function FindOrders(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As welteTix.Sytato.ListFeedOfOrderItem
            ' FindOrders builds the same userName, password and fileNumber body as
            ' GetOrderByFileNumber, but on its own request type. The service therefore receives a
            ' different operation for identical inputs.
            Dim inValue As welteTix.Sytato.FindOrdersRequest = New welteTix.Sytato.FindOrdersRequest()
            inValue.Body = New welteTix.Sytato.FindOrdersRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' fileNumber is the only search input sent. FindOrders and GetOrderByFileNumber take
            ' the same three arguments, but this one reads Body.Feed, while the other reads
            ' Body.GetOrderByFileNumberResult.
            inValue.Body.fileNumber = fileNumber
            Dim retVal As welteTix.Sytato.FindOrdersResponse = CType(Me,welteTix.Sytato.WebServicesSoap).FindOrders(inValue)
            Return retVal.Body.Feed
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindOrdersAsync(ByVal request As welteTix.Sytato.FindOrdersRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindOrdersResponse) Implements welteTix.Sytato.WebServicesSoap.FindOrdersAsync
            Return MyBase.Channel.FindOrdersAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response holds the result in Body.Feed, not a field named FindOrdersResult.
        ''' </summary>
        Public Function FindOrdersAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindOrdersResponse)
            Dim inValue As welteTix.Sytato.FindOrdersRequest = New welteTix.Sytato.FindOrdersRequest()
            inValue.Body = New welteTix.Sytato.FindOrdersRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            Return CType(Me,welteTix.Sytato.WebServicesSoap).FindOrdersAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderDocument(ByVal request As welteTix.Sytato.GetOrderDocumentRequest) As welteTix.Sytato.GetOrderDocumentResponse Implements welteTix.Sytato.WebServicesSoap.GetOrderDocument
            Return MyBase.Channel.GetOrderDocument(request)
        End Function
        
        ''' <summary>
        ''' The result comes from Body.Document. documentGuidID is a String, so it is not parsed or
        ''' validated as a Guid before sending.
        ''' </summary>
        Public Function GetOrderDocument(ByVal userName As String, ByVal password As String, ByVal documentGuidID As String) As welteTix.Sytato.DocumentData
            Dim inValue As welteTix.Sytato.GetOrderDocumentRequest = New welteTix.Sytato.GetOrderDocumentRequest()
            inValue.Body = New welteTix.Sytato.GetOrderDocumentRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' documentGuidID is a String, unlike the System.Guid orderGuid taken by
            ' UpdateOrderDocument. A caller holding a Guid value must convert it to text before
            ' this call, and the service receives whatever format that conversion produced.
            inValue.Body.documentGuidID = documentGuidID
            Dim retVal As welteTix.Sytato.GetOrderDocumentResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderDocument(inValue)
            Return retVal.Body.Document
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderDocumentAsync(ByVal request As welteTix.Sytato.GetOrderDocumentRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderDocumentResponse) Implements welteTix.Sytato.WebServicesSoap.GetOrderDocumentAsync
            Return MyBase.Channel.GetOrderDocumentAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited response holds the document in Body.Document.
        ''' </summary>
        Public Function GetOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal documentGuidID As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderDocumentResponse)
            Dim inValue As welteTix.Sytato.GetOrderDocumentRequest = New welteTix.Sytato.GetOrderDocumentRequest()
            inValue.Body = New welteTix.Sytato.GetOrderDocumentRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.documentGuidID = documentGuidID
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderDocumentAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetProducts(ByVal request As welteTix.Sytato.GetProductsRequest) As welteTix.Sytato.GetProductsResponse Implements welteTix.Sytato.WebServicesSoap.GetProducts
            Return MyBase.Channel.GetProducts(request)
        End Function
        
        ''' <summary>
        ''' countyFips is an Integer, so a three-digit county code written as 001 travels as 1. This
        ''' overload gives no way to leave it unset: 0 is sent as a real value. GetProducts returns
        ''' a plain String, while GetCountyProducts, with the same arguments, returns a structured
        ''' OptionGroupResult.
        ''' </summary>
        Public Function GetProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As String
            ' GetProducts and GetCountyProducts fill identical fields in identical order. The
            ' request type chosen on this line is what selects the operation, and with it the
            ' String result type.
            Dim inValue As welteTix.Sytato.GetProductsRequest = New welteTix.Sytato.GetProductsRequest()
            inValue.Body = New welteTix.Sytato.GetProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' stateCode is passed as given. A lower-case code or a full state name is not
            ' converted to any other form here.
            inValue.Body.stateCode = stateCode
            ' Under Option Strict On, this line compiles only because the body field accepts an
            ' Integer without narrowing. Changing the countyFips parameter to a String would
            ' therefore also require a matching change to the body type.
            inValue.Body.countyFips = countyFips
            Dim retVal As welteTix.Sytato.GetProductsResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetProducts(inValue)
            Return retVal.Body.GetProductsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetProductsAsync(ByVal request As welteTix.Sytato.GetProductsRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetProductsResponse) Implements welteTix.Sytato.WebServicesSoap.GetProductsAsync
            Return MyBase.Channel.GetProductsAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetProducts; the awaited response carries the string in
        ''' Body.GetProductsResult. countyFips follows the same rule as in the blocking overload: 0
        ''' goes out as a real value, not as an omitted one.
        ''' </summary>
        Public Function GetProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetProductsResponse)
            Dim inValue As welteTix.Sytato.GetProductsRequest = New welteTix.Sytato.GetProductsRequest()
            inValue.Body = New welteTix.Sytato.GetProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.stateCode = stateCode
            inValue.Body.countyFips = countyFips
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetProductsAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderProductsForUpdate(ByVal request As welteTix.Sytato.GetOrderProductsForUpdateRequest) As welteTix.Sytato.GetOrderProductsForUpdateResponse Implements welteTix.Sytato.WebServicesSoap.GetOrderProductsForUpdate
            Return MyBase.Channel.GetOrderProductsForUpdate(request)
        End Function
        
        ''' <summary>
        ''' orderId is the Integer key of an order. GetOrder and the binary and document calls below
        ''' identify an order by a Guid or a Guid string instead.
        ''' </summary>
        Public Function GetOrderProductsForUpdate(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As welteTix.Sytato.OptionItemResult
            Dim inValue As welteTix.Sytato.GetOrderProductsForUpdateRequest = New welteTix.Sytato.GetOrderProductsForUpdateRequest()
            inValue.Body = New welteTix.Sytato.GetOrderProductsForUpdateRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' orderId here is the Integer key. Passing the string orderGuidID used by GetOrder
            ' would not compile, because Option Strict On rejects an implicit String-to-Integer
            ' conversion.
            inValue.Body.orderId = orderId
            Dim retVal As welteTix.Sytato.GetOrderProductsForUpdateResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderProductsForUpdate(inValue)
            ' The OptionItemResult from Body.GetOrderProductsForUpdateResult is returned as it
            ' arrives; no items are filtered or reordered here.
            Return retVal.Body.GetOrderProductsForUpdateResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetOrderProductsForUpdateAsync(ByVal request As welteTix.Sytato.GetOrderProductsForUpdateRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderProductsForUpdateResponse) Implements welteTix.Sytato.WebServicesSoap.GetOrderProductsForUpdateAsync
            Return MyBase.Channel.GetOrderProductsForUpdateAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetOrderProductsForUpdate; after awaiting, the OptionItemResult is in
        ''' Body.GetOrderProductsForUpdateResult.
        ''' </summary>
        Public Function GetOrderProductsForUpdateAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetOrderProductsForUpdateResponse)
            Dim inValue As welteTix.Sytato.GetOrderProductsForUpdateRequest = New welteTix.Sytato.GetOrderProductsForUpdateRequest()
            inValue.Body = New welteTix.Sytato.GetOrderProductsForUpdateRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderId = orderId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetOrderProductsForUpdateAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCountyProducts(ByVal request As welteTix.Sytato.GetCountyProductsRequest) As welteTix.Sytato.GetCountyProductsResponse Implements welteTix.Sytato.WebServicesSoap.GetCountyProducts
            Return MyBase.Channel.GetCountyProducts(request)
        End Function
        
        ''' <summary>
        ''' Same arguments as GetProducts, but the result is read from GetCountyProductsResult as an
        ''' OptionGroupResult rather than a string.
        ''' </summary>
        Public Function GetCountyProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As welteTix.Sytato.OptionGroupResult
            ' Sets the same four body fields as GetProducts, but on a
            ' GetCountyProductsRequestBody. The two request types are separate, so a message built
            ' for one operation cannot be passed to the other's message-form member.
            Dim inValue As welteTix.Sytato.GetCountyProductsRequest = New welteTix.Sytato.GetCountyProductsRequest()
            inValue.Body = New welteTix.Sytato.GetCountyProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.stateCode = stateCode
            inValue.Body.countyFips = countyFips
            Dim retVal As welteTix.Sytato.GetCountyProductsResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetCountyProducts(inValue)
            Return retVal.Body.GetCountyProductsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCountyProductsAsync(ByVal request As welteTix.Sytato.GetCountyProductsRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCountyProductsResponse) Implements welteTix.Sytato.WebServicesSoap.GetCountyProductsAsync
            Return MyBase.Channel.GetCountyProductsAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetCountyProducts; the OptionGroupResult is in Body.GetCountyProductsResult
        ''' of the completed response.
        ''' </summary>
        Public Function GetCountyProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCountyProductsResponse)
            Dim inValue As welteTix.Sytato.GetCountyProductsRequest = New welteTix.Sytato.GetCountyProductsRequest()
            inValue.Body = New welteTix.Sytato.GetCountyProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.stateCode = stateCode
            inValue.Body.countyFips = countyFips
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetCountyProductsAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetProductFields(ByVal request As welteTix.Sytato.GetProductFieldsRequest) As welteTix.Sytato.GetProductFieldsResponse Implements welteTix.Sytato.WebServicesSoap.GetProductFields
            Return MyBase.Channel.GetProductFields(request)
        End Function
        
        ''' <summary>
        ''' The county argument is named countyCode here but countyFips in the other product calls;
        ''' the body field follows this method's own name. productIds is one String and is sent
        ''' without being split or checked.
        ''' </summary>
        Public Function GetProductFields(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String) As welteTix.Sytato.ProductFieldResult
            Dim inValue As welteTix.Sytato.GetProductFieldsRequest = New welteTix.Sytato.GetProductFieldsRequest()
            inValue.Body = New welteTix.Sytato.GetProductFieldsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.productIds = productIds
            inValue.Body.stateCode = stateCode
            ' countyCode is an Integer, like countyFips in the other product calls. A county code
            ' written as 075 therefore arrives as 75.
            inValue.Body.countyCode = countyCode
            ' zipCode stays a String, unlike countyCode on the line above. "02134" keeps its
            ' leading zero, while a countyCode of 075 is sent as 75.
            inValue.Body.zipCode = zipCode
            Dim retVal As welteTix.Sytato.GetProductFieldsResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetProductFields(inValue)
            Return retVal.Body.GetProductFieldsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetProductFieldsAsync(ByVal request As welteTix.Sytato.GetProductFieldsRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetProductFieldsResponse) Implements welteTix.Sytato.WebServicesSoap.GetProductFieldsAsync
            Return MyBase.Channel.GetProductFieldsAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetProductFields. The six arguments go into the body exactly as in the
        ''' blocking overload, and the ProductFieldResult is read from Body.GetProductFieldsResult
        ''' after awaiting.
        ''' </summary>
        Public Function GetProductFieldsAsync(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetProductFieldsResponse)
            Dim inValue As welteTix.Sytato.GetProductFieldsRequest = New welteTix.Sytato.GetProductFieldsRequest()
            inValue.Body = New welteTix.Sytato.GetProductFieldsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.productIds = productIds
            inValue.Body.stateCode = stateCode
            inValue.Body.countyCode = countyCode
            inValue.Body.zipCode = zipCode
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetProductFieldsAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LoadOrder(ByVal request As welteTix.Sytato.LoadOrderRequest) As welteTix.Sytato.LoadOrderResponse Implements welteTix.Sytato.WebServicesSoap.LoadOrder
            Return MyBase.Channel.LoadOrder(request)
        End Function
        
        ''' <summary>
        ''' rclsXML is forwarded as an unparsed string, so malformed XML is only reported by the
        ''' service. submitIfNew and replaceExisting are independent flags; all four combinations
        ''' are passed through unchanged.
        ''' </summary>
        Public Function LoadOrder(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean) As String
            Dim inValue As welteTix.Sytato.LoadOrderRequest = New welteTix.Sytato.LoadOrderRequest()
            inValue.Body = New welteTix.Sytato.LoadOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.rclsXML = rclsXML
            ' The two flags are assigned separately. Because both are Boolean, swapping
            ' submitIfNew and replaceExisting at a call site still compiles, and each value then
            ' lands in the other's field.
            inValue.Body.submitIfNew = submitIfNew
            inValue.Body.replaceExisting = replaceExisting
            Dim retVal As welteTix.Sytato.LoadOrderResponse = CType(Me,welteTix.Sytato.WebServicesSoap).LoadOrder(inValue)
            Return retVal.Body.LoadOrderResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function LoadOrderAsync(ByVal request As welteTix.Sytato.LoadOrderRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.LoadOrderResponse) Implements welteTix.Sytato.WebServicesSoap.LoadOrderAsync
            Return MyBase.Channel.LoadOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of LoadOrder; the string answer is in Body.LoadOrderResult of the completed
        ''' response.
        ''' </summary>
        Public Function LoadOrderAsync(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean) As System.Threading.Tasks.Task(Of welteTix.Sytato.LoadOrderResponse)
            Dim inValue As welteTix.Sytato.LoadOrderRequest = New welteTix.Sytato.LoadOrderRequest()
            inValue.Body = New welteTix.Sytato.LoadOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.rclsXML = rclsXML
            inValue.Body.submitIfNew = submitIfNew
            inValue.Body.replaceExisting = replaceExisting
            Return CType(Me,welteTix.Sytato.WebServicesSoap).LoadOrderAsync(inValue)
        End Function
        
        ''' <summary>
        ''' AddNewOrder takes only the XML text, without LoadOrder's submitIfNew and replaceExisting
        ''' flags. Choosing between the two changes both the operation invoked and the body fields
        ''' sent.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function AddNewOrder(ByVal request As welteTix.Sytato.AddNewOrderRequest) As welteTix.Sytato.AddNewOrderResponse Implements welteTix.Sytato.WebServicesSoap.AddNewOrder
            Return MyBase.Channel.AddNewOrder(request)
        End Function
        
        ''' <summary>
        ''' orderXml is sent as a plain string with no parsing or encoding step here. The result is
        ''' the raw string in AddNewOrderResult.
        ''' </summary>
        Public Function AddNewOrder(ByVal userName As String, ByVal password As String, ByVal orderXml As String) As String
            Dim inValue As welteTix.Sytato.AddNewOrderRequest = New welteTix.Sytato.AddNewOrderRequest()
            inValue.Body = New welteTix.Sytato.AddNewOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderXml = orderXml
            Dim retVal As welteTix.Sytato.AddNewOrderResponse = CType(Me,welteTix.Sytato.WebServicesSoap).AddNewOrder(inValue)
            Return retVal.Body.AddNewOrderResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function AddNewOrderAsync(ByVal request As welteTix.Sytato.AddNewOrderRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.AddNewOrderResponse) Implements welteTix.Sytato.WebServicesSoap.AddNewOrderAsync
            Return MyBase.Channel.AddNewOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of AddNewOrder; after awaiting, the result string is in
        ''' Body.AddNewOrderResult.
        ''' </summary>
        Public Function AddNewOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderXml As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.AddNewOrderResponse)
            Dim inValue As welteTix.Sytato.AddNewOrderRequest = New welteTix.Sytato.AddNewOrderRequest()
            inValue.Body = New welteTix.Sytato.AddNewOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderXml = orderXml
            Return CType(Me,welteTix.Sytato.WebServicesSoap).AddNewOrderAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrder(ByVal request As welteTix.Sytato.UpdateOrderRequest) As welteTix.Sytato.UpdateOrderResponse Implements welteTix.Sytato.WebServicesSoap.UpdateOrder
            Return MyBase.Channel.UpdateOrder(request)
        End Function
        
        ''' <summary>
        ''' This call identifies the order by its Integer orderId. UpdateOrderDataBinary and
        ''' CancelOrderDataBinary identify it by a Guid, so the caller needs the matching identifier
        ''' for each call.
        ''' </summary>
        Public Function UpdateOrder(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String) As String
            ' UpdateOrder needs both the Integer orderId and the rclsXML text. LoadOrder, by
            ' contrast, takes the XML with two flags and no separate id.
            Dim inValue As welteTix.Sytato.UpdateOrderRequest = New welteTix.Sytato.UpdateOrderRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' orderId and rclsXML are separate fields. The id chosen here selects the order
            ' independently of any identifier inside the XML text, and nothing here compares the
            ' two.
            inValue.Body.orderId = orderId
            inValue.Body.rclsXML = rclsXML
            Dim retVal As welteTix.Sytato.UpdateOrderResponse = CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrder(inValue)
            Return retVal.Body.UpdateOrderResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderAsync(ByVal request As welteTix.Sytato.UpdateOrderRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderResponse) Implements welteTix.Sytato.WebServicesSoap.UpdateOrderAsync
            Return MyBase.Channel.UpdateOrderAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of UpdateOrder; Body.UpdateOrderResult holds the string once the task
        ''' completes.
        ''' </summary>
        Public Function UpdateOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderResponse)
            Dim inValue As welteTix.Sytato.UpdateOrderRequest = New welteTix.Sytato.UpdateOrderRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderId = orderId
            inValue.Body.rclsXML = rclsXML
            Return CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RequestOrderUpdate(ByVal request As welteTix.Sytato.RequestOrderUpdateRequest) As welteTix.Sytato.RequestOrderUpdateResponse Implements welteTix.Sytato.WebServicesSoap.RequestOrderUpdate
            Return MyBase.Channel.RequestOrderUpdate(request)
        End Function
        
        ''' <summary>
        ''' Here request is the OrderUpdateRequest payload placed in the body. It is not the
        ''' RequestOrderUpdateRequest message wrapper taken by the hidden overload above. The result
        ''' is a typed OrderUpdateResponse rather than a string.
        ''' </summary>
        Public Function RequestOrderUpdate(ByVal userName As String, ByVal password As String, ByVal request As welteTix.Sytato.OrderUpdateRequest) As welteTix.Sytato.OrderUpdateResponse
            Dim inValue As welteTix.Sytato.RequestOrderUpdateRequest = New welteTix.Sytato.RequestOrderUpdateRequest()
            inValue.Body = New welteTix.Sytato.RequestOrderUpdateRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' If the caller passes Nothing, the body's request field stays empty. No check stops
            ' the call, so the service decides how a missing payload is answered.
            inValue.Body.request = request
            Dim retVal As welteTix.Sytato.RequestOrderUpdateResponse = CType(Me,welteTix.Sytato.WebServicesSoap).RequestOrderUpdate(inValue)
            Return retVal.Body.RequestOrderUpdateResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RequestOrderUpdateAsync(ByVal request As welteTix.Sytato.RequestOrderUpdateRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.RequestOrderUpdateResponse) Implements welteTix.Sytato.WebServicesSoap.RequestOrderUpdateAsync
            Return MyBase.Channel.RequestOrderUpdateAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited value is the RequestOrderUpdateResponse wrapper; the OrderUpdateResponse
        ''' sits in its Body.RequestOrderUpdateResult.
        ''' </summary>
        Public Function RequestOrderUpdateAsync(ByVal userName As String, ByVal password As String, ByVal request As welteTix.Sytato.OrderUpdateRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.RequestOrderUpdateResponse)
            Dim inValue As welteTix.Sytato.RequestOrderUpdateRequest = New welteTix.Sytato.RequestOrderUpdateRequest()
            inValue.Body = New welteTix.Sytato.RequestOrderUpdateRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.request = request
            Return CType(Me,welteTix.Sytato.WebServicesSoap).RequestOrderUpdateAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDataBinary(ByVal request As welteTix.Sytato.UpdateOrderDataBinaryRequest) As welteTix.Sytato.UpdateOrderDataBinaryResponse Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDataBinary
            ' Message form for UpdateOrderDataBinary. The fileData in the caller's body travels
            ' with the message, so the binding's size limits apply here just as they do to the
            ' convenience overload.
            Return MyBase.Channel.UpdateOrderDataBinary(request)
        End Function
        
        ''' <summary>
        ''' orderGuid is a System.Guid value, so it cannot be Nothing, and an uninitialised Guid is
        ''' sent like any other. fileData goes into the body as the caller's array reference.
        ''' </summary>
        Public Function UpdateOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte) As String
            Dim inValue As welteTix.Sytato.UpdateOrderDataBinaryRequest = New welteTix.Sytato.UpdateOrderDataBinaryRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDataBinaryRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' orderGuid is a System.Guid, so the type system guarantees a well-formed identifier
            ' before the service sees it. The String ids taken by GetOrder and GetOrderDocument
            ' give no such guarantee.
            inValue.Body.orderGuid = orderGuid
            inValue.Body.fileData = fileData
            Dim retVal As welteTix.Sytato.UpdateOrderDataBinaryResponse = CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDataBinary(inValue)
            ' The string from Body.UpdateOrderDataBinaryResult is returned without checking it for
            ' success text or error markers; the caller interprets it.
            Return retVal.Body.UpdateOrderDataBinaryResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDataBinaryAsync(ByVal request As welteTix.Sytato.UpdateOrderDataBinaryRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDataBinaryResponse) Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDataBinaryAsync
            Return MyBase.Channel.UpdateOrderDataBinaryAsync(request)
        End Function
        
        ''' <summary>
        ''' The Guid and the caller's array are placed in the body before the call starts. The array
        ''' should stay unchanged until the returned task completes.
        ''' </summary>
        Public Function UpdateOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDataBinaryResponse)
            Dim inValue As welteTix.Sytato.UpdateOrderDataBinaryRequest = New welteTix.Sytato.UpdateOrderDataBinaryRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDataBinaryRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.fileData = fileData
            Return CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDataBinaryAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CancelOrderDataBinary(ByVal request As welteTix.Sytato.CancelOrderDataBinaryRequest) As welteTix.Sytato.CancelOrderDataBinaryResponse Implements welteTix.Sytato.WebServicesSoap.CancelOrderDataBinary
            Return MyBase.Channel.CancelOrderDataBinary(request)
        End Function
        
        ''' <summary>
        ''' Takes the same arguments as UpdateOrderDataBinary and differs only in the operation
        ''' invoked. Swapping the two calls sends the same bytes to the other operation.
        ''' </summary>
        Public Function CancelOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte) As String
            ' The body layout is identical to UpdateOrderDataBinary, but the type is a separate
            ' CancelOrderDataBinaryRequestBody. A body built for one operation therefore cannot be
            ' sent through the other's message-form member.
            Dim inValue As welteTix.Sytato.CancelOrderDataBinaryRequest = New welteTix.Sytato.CancelOrderDataBinaryRequest()
            inValue.Body = New welteTix.Sytato.CancelOrderDataBinaryRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.fileData = fileData
            Dim retVal As welteTix.Sytato.CancelOrderDataBinaryResponse = CType(Me,welteTix.Sytato.WebServicesSoap).CancelOrderDataBinary(inValue)
            Return retVal.Body.CancelOrderDataBinaryResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CancelOrderDataBinaryAsync(ByVal request As welteTix.Sytato.CancelOrderDataBinaryRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.CancelOrderDataBinaryResponse) Implements welteTix.Sytato.WebServicesSoap.CancelOrderDataBinaryAsync
            Return MyBase.Channel.CancelOrderDataBinaryAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of CancelOrderDataBinary; the result string is in
        ''' Body.CancelOrderDataBinaryResult once the task completes.
        ''' </summary>
        Public Function CancelOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte) As System.Threading.Tasks.Task(Of welteTix.Sytato.CancelOrderDataBinaryResponse)
            Dim inValue As welteTix.Sytato.CancelOrderDataBinaryRequest = New welteTix.Sytato.CancelOrderDataBinaryRequest()
            inValue.Body = New welteTix.Sytato.CancelOrderDataBinaryRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.fileData = fileData
            Return CType(Me,welteTix.Sytato.WebServicesSoap).CancelOrderDataBinaryAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDocument(ByVal request As welteTix.Sytato.UpdateOrderDocumentRequest) As welteTix.Sytato.UpdateOrderDocumentResponse Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDocument
            Return MyBase.Channel.UpdateOrderDocument(request)
        End Function
        
        ''' <summary>
        ''' Carries the document content inline as fileData. The whole array is held in the message
        ''' at once, so its size is bounded by the message limits of the binding in use. isUpdate is
        ''' passed through unchanged.
        ''' </summary>
        Public Function UpdateOrderDocument(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean) As String
            ' UpdateOrderDocument fills seven body fields, the same number as
            ' UpdateOrderDocumentUrl and more than any other operation in this class. The Url
            ' variant fills the same seven, except that documentUrl takes the place of fileData.
            Dim inValue As welteTix.Sytato.UpdateOrderDocumentRequest = New welteTix.Sytato.UpdateOrderDocumentRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDocumentRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.documentType = documentType
            ' fileName and documentType are independent strings, and neither is derived from the
            ' other or from fileData. A name ending in ".pdf" does not set documentType, so the
            ' caller must supply the two consistently.
            inValue.Body.fileName = fileName
            inValue.Body.fileData = fileData
            inValue.Body.isUpdate = isUpdate
            Dim retVal As welteTix.Sytato.UpdateOrderDocumentResponse = CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDocument(inValue)
            Return retVal.Body.UpdateOrderDocumentResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDocumentAsync(ByVal request As welteTix.Sytato.UpdateOrderDocumentRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDocumentResponse) Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDocumentAsync
            Return MyBase.Channel.UpdateOrderDocumentAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of UpdateOrderDocument; after awaiting, the string result is in
        ''' Body.UpdateOrderDocumentResult.
        ''' </summary>
        Public Function UpdateOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDocumentResponse)
            Dim inValue As welteTix.Sytato.UpdateOrderDocumentRequest = New welteTix.Sytato.UpdateOrderDocumentRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDocumentRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.documentType = documentType
            inValue.Body.fileName = fileName
            inValue.Body.fileData = fileData
            inValue.Body.isUpdate = isUpdate
            Return CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDocumentAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDocumentUrl(ByVal request As welteTix.Sytato.UpdateOrderDocumentUrlRequest) As welteTix.Sytato.UpdateOrderDocumentUrlResponse Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDocumentUrl
            Return MyBase.Channel.UpdateOrderDocumentUrl(request)
        End Function
        
        ''' <summary>
        ''' Same arguments as UpdateOrderDocument, except that documentUrl replaces fileData. Only
        ''' the URL string is sent; nothing here fetches or checks it.
        ''' </summary>
        Public Function UpdateOrderDocumentUrl(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean) As String
            Dim inValue As welteTix.Sytato.UpdateOrderDocumentUrlRequest = New welteTix.Sytato.UpdateOrderDocumentUrlRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDocumentUrlRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.documentType = documentType
            inValue.Body.fileName = fileName
            ' documentUrl takes the place of fileData, so this message carries no document bytes.
            ' Its size stays the size of a few strings, however large the document is.
            inValue.Body.documentUrl = documentUrl
            inValue.Body.isUpdate = isUpdate
            Dim retVal As welteTix.Sytato.UpdateOrderDocumentUrlResponse = CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDocumentUrl(inValue)
            Return retVal.Body.UpdateOrderDocumentUrlResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderDocumentUrlAsync(ByVal request As welteTix.Sytato.UpdateOrderDocumentUrlRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDocumentUrlResponse) Implements welteTix.Sytato.WebServicesSoap.UpdateOrderDocumentUrlAsync
            Return MyBase.Channel.UpdateOrderDocumentUrlAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of UpdateOrderDocumentUrl; Body.UpdateOrderDocumentUrlResult holds the string
        ''' answer once the task completes.
        ''' </summary>
        Public Function UpdateOrderDocumentUrlAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean) As System.Threading.Tasks.Task(Of welteTix.Sytato.UpdateOrderDocumentUrlResponse)
            Dim inValue As welteTix.Sytato.UpdateOrderDocumentUrlRequest = New welteTix.Sytato.UpdateOrderDocumentUrlRequest()
            inValue.Body = New welteTix.Sytato.UpdateOrderDocumentUrlRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.orderGuid = orderGuid
            inValue.Body.documentType = documentType
            inValue.Body.fileName = fileName
            inValue.Body.documentUrl = documentUrl
            inValue.Body.isUpdate = isUpdate
            Return CType(Me,welteTix.Sytato.WebServicesSoap).UpdateOrderDocumentUrlAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This member implements WebServicesSoap.GetStates under a different name, so the public
        ''' GetStates below has only one one-argument overload. Had both GetStates(String) and
        ''' GetStates(GetStatesRequest) been public, GetStates(Nothing) could not be resolved and
        ''' would not compile. Code that needs the message form calls this member or casts the
        ''' client to WebServicesSoap. The same holds for the other Sytato_WebServicesSoap_
        ''' members.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetStates(ByVal request As welteTix.Sytato.GetStatesRequest) As welteTix.Sytato.GetStatesResponse Implements welteTix.Sytato.WebServicesSoap.GetStates
            ' This member implements the interface's GetStates, so the channel call inside still
            ' uses the contract name GetStates. Only the member's name on this class differs.
            Return MyBase.Channel.GetStates(request)
        End Function
        
        ''' <summary>
        ''' The lookup lists from here to GetPropertyTypes identify the caller by sessionId instead
        ''' of userName and password. This class does not obtain or remember that value, so the
        ''' caller must supply it on every call. An empty or expired value is passed to the service
        ''' as-is.
        ''' </summary>
        Public Function GetStates(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            ' sessionId is the only field set in this request. A Nothing value is assigned
            ' unchanged, so the channel call still happens and the service's answer decides the
            ' outcome.
            Dim inValue As welteTix.Sytato.GetStatesRequest = New welteTix.Sytato.GetStatesRequest()
            inValue.Body = New welteTix.Sytato.GetStatesRequestBody()
            inValue.Body.sessionId = sessionId
            ' For example, GetStates("abc") builds a body with sessionId "abc". The cast selects
            ' WebServicesSoap.GetStates, which this class implements as
            ' Sytato_WebServicesSoap_GetStates, and that member calls MyBase.Channel.GetStates.
            ' The OptionItem array then comes back in Body.GetStatesResult.
            Dim retVal As welteTix.Sytato.GetStatesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetStates(inValue)
            Return retVal.Body.GetStatesResult
        End Function
        
        ''' <summary>
        ''' This is the task-based counterpart of the renamed member above. It keeps the single
        ''' public GetStatesAsync(String) free of a competing one-argument overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetStatesAsync(ByVal request As welteTix.Sytato.GetStatesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetStatesResponse) Implements welteTix.Sytato.WebServicesSoap.GetStatesAsync
            Return MyBase.Channel.GetStatesAsync(request)
        End Function
        
        ''' <summary>
        ''' The task completes with the GetStatesResponse wrapper; the OptionItem array sits in its
        ''' Body.GetStatesResult.
        ''' </summary>
        Public Function GetStatesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetStatesResponse)
            Dim inValue As welteTix.Sytato.GetStatesRequest = New welteTix.Sytato.GetStatesRequest()
            inValue.Body = New welteTix.Sytato.GetStatesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetStatesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' GetCounties keeps its plain name for the message form. Its convenience overload takes
        ''' two arguments, so a one-argument call such as GetCounties(Nothing) can only bind to this
        ''' member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCounties(ByVal request As welteTix.Sytato.GetCountiesRequest) As welteTix.Sytato.GetCountiesResponse Implements welteTix.Sytato.WebServicesSoap.GetCounties
            Return MyBase.Channel.GetCounties(request)
        End Function
        
        ''' <summary>
        ''' Only stateCode narrows the list; it is sent exactly as given, with no case or length
        ''' change.
        ''' </summary>
        Public Function GetCounties(ByVal sessionId As String, ByVal stateCode As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetCountiesRequest = New welteTix.Sytato.GetCountiesRequest()
            inValue.Body = New welteTix.Sytato.GetCountiesRequestBody()
            inValue.Body.sessionId = sessionId
            inValue.Body.stateCode = stateCode
            Dim retVal As welteTix.Sytato.GetCountiesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetCounties(inValue)
            ' The OptionItem array is returned as received; it is not sorted or filtered here.
            Return retVal.Body.GetCountiesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCountiesAsync(ByVal request As welteTix.Sytato.GetCountiesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCountiesResponse) Implements welteTix.Sytato.WebServicesSoap.GetCountiesAsync
            Return MyBase.Channel.GetCountiesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetCounties; the OptionItem array is in Body.GetCountiesResult after
        ''' awaiting.
        ''' </summary>
        Public Function GetCountiesAsync(ByVal sessionId As String, ByVal stateCode As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCountiesResponse)
            Dim inValue As welteTix.Sytato.GetCountiesRequest = New welteTix.Sytato.GetCountiesRequest()
            inValue.Body = New welteTix.Sytato.GetCountiesRequestBody()
            inValue.Body.sessionId = sessionId
            inValue.Body.stateCode = stateCode
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetCountiesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Renamed for the same reason as Sytato_WebServicesSoap_GetStates: the public
        ''' GetStreetTypes below also takes a single argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetStreetTypes(ByVal request As welteTix.Sytato.GetStreetTypesRequest) As welteTix.Sytato.GetStreetTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetStreetTypes
            Return MyBase.Channel.GetStreetTypes(request)
        End Function
        
        Public Function GetStreetTypes(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetStreetTypesRequest = New welteTix.Sytato.GetStreetTypesRequest()
            inValue.Body = New welteTix.Sytato.GetStreetTypesRequestBody()
            inValue.Body.sessionId = sessionId
            ' The interface cast routes this call to Sytato_WebServicesSoap_GetStreetTypes.
            ' Calling GetStreetTypes(inValue) on Me instead would not compile under Option Strict
            ' On, because the only public one-argument GetStreetTypes expects a String.
            Dim retVal As welteTix.Sytato.GetStreetTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetStreetTypes(inValue)
            Return retVal.Body.GetStreetTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetStreetTypesAsync(ByVal request As welteTix.Sytato.GetStreetTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetStreetTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetStreetTypesAsync
            Return MyBase.Channel.GetStreetTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetStreetTypes; the awaited response carries the list in
        ''' Body.GetStreetTypesResult.
        ''' </summary>
        Public Function GetStreetTypesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetStreetTypesResponse)
            Dim inValue As welteTix.Sytato.GetStreetTypesRequest = New welteTix.Sytato.GetStreetTypesRequest()
            inValue.Body = New welteTix.Sytato.GetStreetTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetStreetTypesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The message form for GetUnitTypes is renamed like the other single-argument lookups. The
        ''' channel call inside still uses the contract's GetUnitTypes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetUnitTypes(ByVal request As welteTix.Sytato.GetUnitTypesRequest) As welteTix.Sytato.GetUnitTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetUnitTypes
            Return MyBase.Channel.GetUnitTypes(request)
        End Function
        
        Public Function GetUnitTypes(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetUnitTypesRequest = New welteTix.Sytato.GetUnitTypesRequest()
            inValue.Body = New welteTix.Sytato.GetUnitTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Dim retVal As welteTix.Sytato.GetUnitTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetUnitTypes(inValue)
            Return retVal.Body.GetUnitTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetUnitTypesAsync(ByVal request As welteTix.Sytato.GetUnitTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetUnitTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetUnitTypesAsync
            Return MyBase.Channel.GetUnitTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetUnitTypes; the list is read from Body.GetUnitTypesResult after the task
        ''' completes.
        ''' </summary>
        Public Function GetUnitTypesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetUnitTypesResponse)
            Dim inValue As welteTix.Sytato.GetUnitTypesRequest = New welteTix.Sytato.GetUnitTypesRequest()
            inValue.Body = New welteTix.Sytato.GetUnitTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetUnitTypesAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetTransactionTypes(ByVal request As welteTix.Sytato.GetTransactionTypesRequest) As welteTix.Sytato.GetTransactionTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetTransactionTypes
            Return MyBase.Channel.GetTransactionTypes(request)
        End Function
        
        Public Function GetTransactionTypes(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetTransactionTypesRequest = New welteTix.Sytato.GetTransactionTypesRequest()
            inValue.Body = New welteTix.Sytato.GetTransactionTypesRequestBody()
            ' sessionId is the only body field, so the request carries no filter argument that
            ' could narrow the list.
            inValue.Body.sessionId = sessionId
            Dim retVal As welteTix.Sytato.GetTransactionTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetTransactionTypes(inValue)
            Return retVal.Body.GetTransactionTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetTransactionTypesAsync(ByVal request As welteTix.Sytato.GetTransactionTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetTransactionTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetTransactionTypesAsync
            Return MyBase.Channel.GetTransactionTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetTransactionTypes; Body.GetTransactionTypesResult holds the array once
        ''' the task completes.
        ''' </summary>
        Public Function GetTransactionTypesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetTransactionTypesResponse)
            Dim inValue As welteTix.Sytato.GetTransactionTypesRequest = New welteTix.Sytato.GetTransactionTypesRequest()
            inValue.Body = New welteTix.Sytato.GetTransactionTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetTransactionTypesAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetLoanTypes(ByVal request As welteTix.Sytato.GetLoanTypesRequest) As welteTix.Sytato.GetLoanTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetLoanTypes
            Return MyBase.Channel.GetLoanTypes(request)
        End Function
        
        Public Function GetLoanTypes(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetLoanTypesRequest = New welteTix.Sytato.GetLoanTypesRequest()
            inValue.Body = New welteTix.Sytato.GetLoanTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Dim retVal As welteTix.Sytato.GetLoanTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetLoanTypes(inValue)
            Return retVal.Body.GetLoanTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetLoanTypesAsync(ByVal request As welteTix.Sytato.GetLoanTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetLoanTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetLoanTypesAsync
            Return MyBase.Channel.GetLoanTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetLoanTypes; the list is in Body.GetLoanTypesResult after awaiting.
        ''' </summary>
        Public Function GetLoanTypesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetLoanTypesResponse)
            Dim inValue As welteTix.Sytato.GetLoanTypesRequest = New welteTix.Sytato.GetLoanTypesRequest()
            inValue.Body = New welteTix.Sytato.GetLoanTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetLoanTypesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' This is the last of the renamed single-argument message forms. The renamed set is
        ''' GetStates, GetStreetTypes, GetUnitTypes, GetTransactionTypes, GetLoanTypes and
        ''' GetPropertyTypes, each with a blocking and a task-based member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetPropertyTypes(ByVal request As welteTix.Sytato.GetPropertyTypesRequest) As welteTix.Sytato.GetPropertyTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetPropertyTypes
            Return MyBase.Channel.GetPropertyTypes(request)
        End Function
        
        Public Function GetPropertyTypes(ByVal sessionId As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetPropertyTypesRequest = New welteTix.Sytato.GetPropertyTypesRequest()
            inValue.Body = New welteTix.Sytato.GetPropertyTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Dim retVal As welteTix.Sytato.GetPropertyTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetPropertyTypes(inValue)
            Return retVal.Body.GetPropertyTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function Sytato_WebServicesSoap_GetPropertyTypesAsync(ByVal request As welteTix.Sytato.GetPropertyTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetPropertyTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetPropertyTypesAsync
            Return MyBase.Channel.GetPropertyTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetPropertyTypes; the array comes back in Body.GetPropertyTypesResult.
        ''' </summary>
        Public Function GetPropertyTypesAsync(ByVal sessionId As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetPropertyTypesResponse)
            Dim inValue As welteTix.Sytato.GetPropertyTypesRequest = New welteTix.Sytato.GetPropertyTypesRequest()
            inValue.Body = New welteTix.Sytato.GetPropertyTypesRequestBody()
            inValue.Body.sessionId = sessionId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetPropertyTypesAsync(inValue)
        End Function
        
        ''' <summary>
        ''' The message form keeps its plain name. Its convenience overload takes two arguments, so
        ''' no one-argument clash arises, even though this lookup also returns an OptionItem array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetDocumentTypes(ByVal request As welteTix.Sytato.GetDocumentTypesRequest) As welteTix.Sytato.GetDocumentTypesResponse Implements welteTix.Sytato.WebServicesSoap.GetDocumentTypes
            Return MyBase.Channel.GetDocumentTypes(request)
        End Function
        
        ''' <summary>
        ''' Unlike the neighbouring lookup lists, this one authenticates with userName and password
        ''' rather than a sessionId. A caller holding only a session id cannot use it.
        ''' </summary>
        Public Function GetDocumentTypes(ByVal userName As String, ByVal password As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetDocumentTypesRequest = New welteTix.Sytato.GetDocumentTypesRequest()
            inValue.Body = New welteTix.Sytato.GetDocumentTypesRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            Dim retVal As welteTix.Sytato.GetDocumentTypesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetDocumentTypes(inValue)
            Return retVal.Body.GetDocumentTypesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetDocumentTypesAsync(ByVal request As welteTix.Sytato.GetDocumentTypesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetDocumentTypesResponse) Implements welteTix.Sytato.WebServicesSoap.GetDocumentTypesAsync
            Return MyBase.Channel.GetDocumentTypesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetDocumentTypes; after awaiting, the OptionItem array is in
        ''' Body.GetDocumentTypesResult.
        ''' </summary>
        Public Function GetDocumentTypesAsync(ByVal userName As String, ByVal password As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetDocumentTypesResponse)
            Dim inValue As welteTix.Sytato.GetDocumentTypesRequest = New welteTix.Sytato.GetDocumentTypesRequest()
            inValue.Body = New welteTix.Sytato.GetDocumentTypesRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetDocumentTypesAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetZipCodeAddress(ByVal request As welteTix.Sytato.GetZipCodeAddressRequest) As welteTix.Sytato.GetZipCodeAddressResponse Implements welteTix.Sytato.WebServicesSoap.GetZipCodeAddress
            Return MyBase.Channel.GetZipCodeAddress(request)
        End Function
        
        ''' <summary>
        ''' zipCode is a String, so a code that begins with zero keeps all its digits; an Integer
        ''' would have dropped the leading zero. The result is a single ZipCodeAddress, not an
        ''' array.
        ''' </summary>
        Public Function GetZipCodeAddress(ByVal sessionId As String, ByVal zipCode As String) As welteTix.Sytato.ZipCodeAddress
            Dim inValue As welteTix.Sytato.GetZipCodeAddressRequest = New welteTix.Sytato.GetZipCodeAddressRequest()
            inValue.Body = New welteTix.Sytato.GetZipCodeAddressRequestBody()
            ' GetZipCodeAddress identifies the caller by sessionId, like the lookups above, and
            ' not by the userName and password used by the order calls.
            inValue.Body.sessionId = sessionId
            inValue.Body.zipCode = zipCode
            Dim retVal As welteTix.Sytato.GetZipCodeAddressResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetZipCodeAddress(inValue)
            ' A single ZipCodeAddress is taken from Body.GetZipCodeAddressResult. For an unknown
            ' zip code, the caller gets whatever object, or Nothing, the response contains;
            ' nothing here checks it.
            Return retVal.Body.GetZipCodeAddressResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetZipCodeAddressAsync(ByVal request As welteTix.Sytato.GetZipCodeAddressRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetZipCodeAddressResponse) Implements welteTix.Sytato.WebServicesSoap.GetZipCodeAddressAsync
            Return MyBase.Channel.GetZipCodeAddressAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetZipCodeAddress; the address is in Body.GetZipCodeAddressResult after
        ''' awaiting. zipCode stays a String here too, so leading zeros survive.
        ''' </summary>
        Public Function GetZipCodeAddressAsync(ByVal sessionId As String, ByVal zipCode As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetZipCodeAddressResponse)
            Dim inValue As welteTix.Sytato.GetZipCodeAddressRequest = New welteTix.Sytato.GetZipCodeAddressRequest()
            inValue.Body = New welteTix.Sytato.GetZipCodeAddressRequestBody()
            inValue.Body.sessionId = sessionId
            inValue.Body.zipCode = zipCode
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetZipCodeAddressAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCourtHouses(ByVal request As welteTix.Sytato.GetCourtHousesRequest) As welteTix.Sytato.GetCourtHousesResponse Implements welteTix.Sytato.WebServicesSoap.GetCourtHouses
            Return MyBase.Channel.GetCourtHouses(request)
        End Function
        
        ''' <summary>
        ''' This call carries no user name, password or session id. requireAuth is a String, not a
        ''' Boolean, and is forwarded without interpretation.
        ''' </summary>
        Public Function GetCourtHouses(ByVal requireAuth As String, ByVal stateCode As String) As welteTix.Sytato.OptionItem()
            Dim inValue As welteTix.Sytato.GetCourtHousesRequest = New welteTix.Sytato.GetCourtHousesRequest()
            inValue.Body = New welteTix.Sytato.GetCourtHousesRequestBody()
            ' requireAuth goes in as text, so "true", "True" and "1" reach the service as three
            ' different values; nothing here maps them to a single form.
            inValue.Body.requireAuth = requireAuth
            inValue.Body.stateCode = stateCode
            Dim retVal As welteTix.Sytato.GetCourtHousesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetCourtHouses(inValue)
            Return retVal.Body.GetCourtHousesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCourtHousesAsync(ByVal request As welteTix.Sytato.GetCourtHousesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCourtHousesResponse) Implements welteTix.Sytato.WebServicesSoap.GetCourtHousesAsync
            Return MyBase.Channel.GetCourtHousesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetCourtHouses. As in the blocking overload, no credentials or session id
        ''' are set, and the OptionItem array is in Body.GetCourtHousesResult.
        ''' </summary>
        Public Function GetCourtHousesAsync(ByVal requireAuth As String, ByVal stateCode As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetCourtHousesResponse)
            Dim inValue As welteTix.Sytato.GetCourtHousesRequest = New welteTix.Sytato.GetCourtHousesRequest()
            inValue.Body = New welteTix.Sytato.GetCourtHousesRequestBody()
            inValue.Body.requireAuth = requireAuth
            inValue.Body.stateCode = stateCode
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetCourtHousesAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetAimCompanies(ByVal request As welteTix.Sytato.GetAimCompaniesRequest) As welteTix.Sytato.GetAimCompaniesResponse Implements welteTix.Sytato.WebServicesSoap.GetAimCompanies
            Return MyBase.Channel.GetAimCompanies(request)
        End Function
        
        ''' <summary>
        ''' companyId is an Integer here and the result is an array of AimCompanyInfo. Whether an
        ''' empty match comes back as an empty array or as Nothing is up to the response, so callers
        ''' should handle both.
        ''' </summary>
        Public Function GetAimCompanies(ByVal userName As String, ByVal password As String, ByVal companyId As Integer) As welteTix.Sytato.AimCompanyInfo()
            Dim inValue As welteTix.Sytato.GetAimCompaniesRequest = New welteTix.Sytato.GetAimCompaniesRequest()
            inValue.Body = New welteTix.Sytato.GetAimCompaniesRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            ' companyId is an Integer here. A text id, such as the String companyId sent to
            ' GetSessionId, must be parsed by the caller first, because Option Strict On rejects
            ' passing a String.
            inValue.Body.companyId = companyId
            Dim retVal As welteTix.Sytato.GetAimCompaniesResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetAimCompanies(inValue)
            Return retVal.Body.GetAimCompaniesResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetAimCompaniesAsync(ByVal request As welteTix.Sytato.GetAimCompaniesRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetAimCompaniesResponse) Implements welteTix.Sytato.WebServicesSoap.GetAimCompaniesAsync
            Return MyBase.Channel.GetAimCompaniesAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of GetAimCompanies; the AimCompanyInfo array is in Body.GetAimCompaniesResult
        ''' of the completed response.
        ''' </summary>
        Public Function GetAimCompaniesAsync(ByVal userName As String, ByVal password As String, ByVal companyId As Integer) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetAimCompaniesResponse)
            Dim inValue As welteTix.Sytato.GetAimCompaniesRequest = New welteTix.Sytato.GetAimCompaniesRequest()
            inValue.Body = New welteTix.Sytato.GetAimCompaniesRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.companyId = companyId
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetAimCompaniesAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindAimOrderByFileNumber(ByVal request As welteTix.Sytato.FindAimOrderByFileNumberRequest) As welteTix.Sytato.FindAimOrderByFileNumberResponse Implements welteTix.Sytato.WebServicesSoap.FindAimOrderByFileNumber
            Return MyBase.Channel.FindAimOrderByFileNumber(request)
        End Function
        
        ''' <summary>
        ''' Takes the same four strings as FindAimOrderByFileNumberForAnyBranch and calls a
        ''' different operation. customerGuid is a String and is not parsed as a Guid.
        ''' </summary>
        Public Function FindAimOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' The four strings are stored in the body in parameter order. fileNumber and
            ' customerGuid are both Strings, so swapping them at a call site compiles and sends
            ' each value in the other's field.
            Dim inValue As welteTix.Sytato.FindAimOrderByFileNumberRequest = New welteTix.Sytato.FindAimOrderByFileNumberRequest()
            inValue.Body = New welteTix.Sytato.FindAimOrderByFileNumberRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            ' A Nothing customerGuid is assigned as it is. How the search treats an absent
            ' customer is decided by the service, not here.
            inValue.Body.customerGuid = customerGuid
            Dim retVal As welteTix.Sytato.FindAimOrderByFileNumberResponse = CType(Me,welteTix.Sytato.WebServicesSoap).FindAimOrderByFileNumber(inValue)
            Return retVal.Body.FindAimOrderByFileNumberResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindAimOrderByFileNumberAsync(ByVal request As welteTix.Sytato.FindAimOrderByFileNumberRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindAimOrderByFileNumberResponse) Implements welteTix.Sytato.WebServicesSoap.FindAimOrderByFileNumberAsync
            Return MyBase.Channel.FindAimOrderByFileNumberAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of FindAimOrderByFileNumber; the string answer is in
        ''' Body.FindAimOrderByFileNumberResult.
        ''' </summary>
        Public Function FindAimOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindAimOrderByFileNumberResponse)
            Dim inValue As welteTix.Sytato.FindAimOrderByFileNumberRequest = New welteTix.Sytato.FindAimOrderByFileNumberRequest()
            inValue.Body = New welteTix.Sytato.FindAimOrderByFileNumberRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            inValue.Body.customerGuid = customerGuid
            Return CType(Me,welteTix.Sytato.WebServicesSoap).FindAimOrderByFileNumberAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindAimOrderByFileNumberForAnyBranch(ByVal request As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest) As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponse Implements welteTix.Sytato.WebServicesSoap.FindAimOrderByFileNumberForAnyBranch
            Return MyBase.Channel.FindAimOrderByFileNumberForAnyBranch(request)
        End Function
        
        ''' <summary>
        ''' Same arguments and string result as FindAimOrderByFileNumber; only the operation invoked
        ''' differs.
        ''' </summary>
        Public Function FindAimOrderByFileNumberForAnyBranch(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' The body is filled field for field like FindAimOrderByFileNumber's. Only the request
            ' and body types differ, and that difference is what sends the call to the other
            ' operation.
            Dim inValue As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest = New welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest()
            inValue.Body = New welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            inValue.Body.customerGuid = customerGuid
            Dim retVal As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponse = CType(Me,welteTix.Sytato.WebServicesSoap).FindAimOrderByFileNumberForAnyBranch(inValue)
            Return retVal.Body.FindAimOrderByFileNumberForAnyBranchResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function FindAimOrderByFileNumberForAnyBranchAsync(ByVal request As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponse) Implements welteTix.Sytato.WebServicesSoap.FindAimOrderByFileNumberForAnyBranchAsync
            Return MyBase.Channel.FindAimOrderByFileNumberForAnyBranchAsync(request)
        End Function
        
        ''' <summary>
        ''' Task form of FindAimOrderByFileNumberForAnyBranch; after awaiting, the string is in
        ''' Body.FindAimOrderByFileNumberForAnyBranchResult.
        ''' </summary>
        Public Function FindAimOrderByFileNumberForAnyBranchAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchResponse)
            Dim inValue As welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest = New welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequest()
            inValue.Body = New welteTix.Sytato.FindAimOrderByFileNumberForAnyBranchRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.fileNumber = fileNumber
            inValue.Body.customerGuid = customerGuid
            Return CType(Me,welteTix.Sytato.WebServicesSoap).FindAimOrderByFileNumberForAnyBranchAsync(inValue)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetAimCustomerProducts(ByVal request As welteTix.Sytato.GetAimCustomerProductsRequest) As welteTix.Sytato.GetAimCustomerProductsResponse Implements welteTix.Sytato.WebServicesSoap.GetAimCustomerProducts
            Return MyBase.Channel.GetAimCustomerProducts(request)
        End Function
        
        ''' <summary>
        ''' Adds customerGuid to the GetCountyProducts arguments and returns the same
        ''' OptionGroupResult type. The countyFips rule noted at GetProducts applies here too.
        ''' </summary>
        Public Function GetAimCustomerProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String) As welteTix.Sytato.OptionGroupResult
            ' Five fields are set here: the four GetCountyProducts fields in the same order, then
            ' customerGuid.
            Dim inValue As welteTix.Sytato.GetAimCustomerProductsRequest = New welteTix.Sytato.GetAimCustomerProductsRequest()
            inValue.Body = New welteTix.Sytato.GetAimCustomerProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.stateCode = stateCode
            inValue.Body.countyFips = countyFips
            ' customerGuid is a String and is not parsed as a Guid. It is the only field that
            ' distinguishes this body from the GetCountyProducts body.
            inValue.Body.customerGuid = customerGuid
            Dim retVal As welteTix.Sytato.GetAimCustomerProductsResponse = CType(Me,welteTix.Sytato.WebServicesSoap).GetAimCustomerProducts(inValue)
            Return retVal.Body.GetAimCustomerProductsResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetAimCustomerProductsAsync(ByVal request As welteTix.Sytato.GetAimCustomerProductsRequest) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetAimCustomerProductsResponse) Implements welteTix.Sytato.WebServicesSoap.GetAimCustomerProductsAsync
            Return MyBase.Channel.GetAimCustomerProductsAsync(request)
        End Function
        
        ''' <summary>
        ''' The awaited value is the response wrapper; the product groups sit in
        ''' Body.GetAimCustomerProductsResult.
        ''' </summary>
        Public Function GetAimCustomerProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String) As System.Threading.Tasks.Task(Of welteTix.Sytato.GetAimCustomerProductsResponse)
            Dim inValue As welteTix.Sytato.GetAimCustomerProductsRequest = New welteTix.Sytato.GetAimCustomerProductsRequest()
            inValue.Body = New welteTix.Sytato.GetAimCustomerProductsRequestBody()
            inValue.Body.userName = userName
            inValue.Body.password = password
            inValue.Body.stateCode = stateCode
            inValue.Body.countyFips = countyFips
            inValue.Body.customerGuid = customerGuid
            ' Like every task-based convenience method in this class, this returns the channel's
            ' task without awaiting it. A caller that never awaits the task never observes the
            ' service's fault.
            Return CType(Me,welteTix.Sytato.WebServicesSoap).GetAimCustomerProductsAsync(inValue)
        End Function
    End Class
End Namespace
