' Acts as a SOAP client for a remote order service, with one blocking method and two asynchronous
' overloads for each remote operation. Each blocking method passes its arguments to the inherited
' Invoke and casts element 0 of the reply. Each asynchronous overload starts the inherited
' InvokeAsync with a callback field that is created on first use. That callback raises the
' matching Completed event. The constructor, the shadowed Url property and the shadowed
' UseDefaultCredentials property share one flag, so moving from a localhost address to any other
' address turns default credentials off unless a caller has already assigned them. Subscribe to an
' event before starting the asynchronous call it reports.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.syrodor
    
    ''' <summary>
    ''' Proxy for the order service's SOAP binding. The binding name and namespace in these
    ''' attributes must match what the server publishes, or requests will not be matched to its
    ''' operations. DebuggerStepThrough makes the debugger step over these members when stepping in.
    ''' DesignerCategory keeps the class opening in the code view. XmlInclude registers
    ''' WebMethodResult with the XML serializer so an instance of it can be read or written where a
    ''' more general type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServicesSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WebMethodResult))>  _
    Public Class WebServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback field per operation. Each stays Nothing until that operation's first
        ''' asynchronous call, then holds the same delegate for the life of the instance.
        ''' </summary>
        Private LoginCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the five-argument GetSessionIdAsync writes this field, and
        ''' OnGetSessionIdOperationCompleted is the only delegate it ever holds.
        ''' </summary>
        Private GetSessionIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderByFileNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderProductsForUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountyProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductFieldsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFullAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddNewOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestOrderUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for UpdateOrderDataBinaryAsync. It is separate from the
        ''' CancelOrderDataBinary field below, even though both operations take the same parameters,
        ''' so their completions never cross.
        ''' </summary>
        Private UpdateOrderDataBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelOrderDataBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateOrderDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateOrderDocumentUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStreetTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnitTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLoanTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPropertyTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetZipCodeAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCourtHousesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAimCompaniesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindAimOrderByFileNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindAimOrderByFileNumberForAnyBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the callback slots. Adding an operation means adding a field like this one, an
        ''' event, and a handler that tests that event's backing field.
        ''' </summary>
        Private GetAimCustomerProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the starting URL was not
        ''' local. While it is False, the Url setter may switch default credentials off as the
        ''' address changes.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Runs only after the base constructor, so Timeout, credentials and the other inherited
        ''' settings already hold their base defaults when the endpoint and credential flag are
        ''' decided here.
        ''' </summary>
        Public Sub New()
            ' Must run before Url is assigned, because the shadowed setter reads MyBase.Url and
            ' may write MyBase.UseDefaultCredentials.
            MyBase.New
            ' The endpoint comes from application settings, so every new instance starts at the
            ' configured address. MyBase.Url is still Nothing here, so the setter's check
            ' evaluates to False and only stores the value. A malformed setting makes System.Uri
            ' throw in IsLocalFileSystemWebService, which means construction itself fails.
            Me.Url = My.MySettings.Default.ccWebServices_com_syrodor_WebServices
            ' A localhost address on port 1024 or above turns default credentials on. Any other
            ' address leaves the base default in place and sets the flag to True, so for such an
            ' instance the Url setter never changes credentials again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets the flag to True, and the next
                ' line undoes that.
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above. Resetting the flag marks the True
                ' credential value as automatic, so a later Url change to a non-local address can
                ' switch it off. Swapping the two lines would leave the flag True, and credentials
                ' would stay on after such a move.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Example: a configured host other than localhost, on port 443, fails the local
                ' test. Credentials keep the base default of False, and the flag is True from the
                ' start, so the Url setter's credential branch can never run for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that holds this instance through a
        ''' SoapHttpClientProtocol reference reaches the base Url property directly and skips the
        ''' credential check below. Set Url through a WebServices reference to keep that rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads the base value unchanged. The shadowing matters only for assignments.
                Return MyBase.Url
            End Get
            Set
                ' Trace: the base Url has host localhost and port 8080, the flag is False, and the
                ' new value is a remote host on port 443. All three tests hold, so default
                ' credentials are switched off. The reverse move, from remote to local, fails the
                ' first test and never switches them on. AndAlso stops at the first False test, so
                ' the new value is parsed only when the first two tests hold. If the new value is
                ' malformed, parsing throws and the old Url stays in place.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would set the flag to True and mark this automatic
                    ' change as a caller's choice, so later Url changes would stop adjusting
                    ' credentials.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the check, so the first test above reads the old address. Storing
                ' first would make both local tests read the new value, and the switch-off case
                ' would never be detected.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so the flag is updated only when the property is set through a WebServices
        ''' reference. Any assignment, even of the value already in place, counts as explicit. After
        ''' that, changing Url never alters credentials for this instance.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, which also reflects an automatic switch-off made by the
                ' Url setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is stored first and then the flag is set. Either order gives the
                ' same end state, because nothing reads the flag in between.
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever sets the flag back to False. Once this line runs, the
                ' credential branch in the Url setter is skipped for the rest of the instance's
                ' life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' The Completed events are raised only for the Async methods. The blocking methods return
        ''' their result directly and never raise them.
        ''' </summary>
        Public Event LoginCustomerCompleted As LoginCustomerCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnGetSessionIdOperationCompleted, once per GetSessionIdAsync call that
        ''' reaches completion while a handler is attached.
        ''' </summary>
        Public Event GetSessionIdCompleted As GetSessionIdCompletedEventHandler
        
        Public Event GetOrderByFileNumberCompleted As GetOrderByFileNumberCompletedEventHandler
        
        Public Event GetOrderByIdCompleted As GetOrderByIdCompletedEventHandler
        
        Public Event GetProductsCompleted As GetProductsCompletedEventHandler
        
        Public Event GetOrderProductsForUpdateCompleted As GetOrderProductsForUpdateCompletedEventHandler
        
        Public Event GetCountyProductsCompleted As GetCountyProductsCompletedEventHandler
        
        Public Event GetProductFieldsCompleted As GetProductFieldsCompletedEventHandler
        
        Public Event GetFullAddressCompleted As GetFullAddressCompletedEventHandler
        
        Public Event LoadOrderCompleted As LoadOrderCompletedEventHandler
        
        ''' <summary>
        ''' Handlers attached after AddNewOrderAsync has already completed never see that call's
        ''' outcome, because the completion handler checks for subscribers only at the moment it
        ''' runs.
        ''' </summary>
        Public Event AddNewOrderCompleted As AddNewOrderCompletedEventHandler
        
        Public Event UpdateOrderCompleted As UpdateOrderCompletedEventHandler
        
        Public Event RequestOrderUpdateCompleted As RequestOrderUpdateCompletedEventHandler
        
        ''' <summary>
        ''' Shares nothing with CancelOrderDataBinaryCompleted except the pattern. Each operation
        ''' has its own event, callback field and handler.
        ''' </summary>
        Public Event UpdateOrderDataBinaryCompleted As UpdateOrderDataBinaryCompletedEventHandler
        
        Public Event CancelOrderDataBinaryCompleted As CancelOrderDataBinaryCompletedEventHandler
        
        Public Event UpdateOrderDocumentCompleted As UpdateOrderDocumentCompletedEventHandler
        
        Public Event UpdateOrderDocumentUrlCompleted As UpdateOrderDocumentUrlCompletedEventHandler
        
        Public Event GetStatesCompleted As GetStatesCompletedEventHandler
        
        Public Event GetCountiesCompleted As GetCountiesCompletedEventHandler
        
        Public Event GetStreetTypesCompleted As GetStreetTypesCompletedEventHandler
        
        Public Event GetUnitTypesCompleted As GetUnitTypesCompletedEventHandler
        
        Public Event GetTransactionTypesCompleted As GetTransactionTypesCompletedEventHandler
        
        Public Event GetLoanTypesCompleted As GetLoanTypesCompletedEventHandler
        
        Public Event GetPropertyTypesCompleted As GetPropertyTypesCompletedEventHandler
        
        Public Event GetDocumentTypesCompleted As GetDocumentTypesCompletedEventHandler
        
        Public Event GetZipCodeAddressCompleted As GetZipCodeAddressCompletedEventHandler
        
        Public Event GetCourtHousesCompleted As GetCourtHousesCompletedEventHandler
        
        Public Event GetAimCompaniesCompleted As GetAimCompaniesCompletedEventHandler
        
        Public Event FindAimOrderByFileNumberCompleted As FindAimOrderByFileNumberCompletedEventHandler
        
        Public Event FindAimOrderByFileNumberForAnyBranchCompleted As FindAimOrderByFileNumberForAnyBranchCompletedEventHandler
        
        ''' <summary>
        ''' Like every other Completed event here, its handler arguments are built from the base
        ''' InvokeCompletedEventArgs without any change to results, error, cancellation or
        ''' userState.
        ''' </summary>
        Public Event GetAimCustomerProductsCompleted As GetAimCustomerProductsCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal, wrapped style. The action string and namespaces must match the server
        ''' exactly. Each parameter becomes a child element of a wrapper named after the operation,
        ''' and the element name is taken from the parameter name. Renaming userName or password
        ''' here changes what goes on the wire, and the server would no longer bind those values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginCustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginCustomer(ByVal userName As String, ByVal password As String) As String
            ' Invoke finds this method by the string name through reflection and maps the array to
            ' its parameters by position. The string must equal the method name, and the array
            ' order must follow the declaration. The call blocks the calling thread until a reply
            ' arrives or the inherited Timeout expires; the base default is 100 seconds. A SOAP
            ' fault surfaces as SoapException and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("LoginCustomer", New Object() {userName, password})
            ' Element 0 holds the return value. Converting Nothing with CType gives Nothing, so a
            ' missing or nil result comes back as Nothing instead of throwing. Callers must test
            ' for it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so calls made through this overload have no token of their
        ''' own to pass to CancelAsync.
        ''' </summary>
        Public Overloads Sub LoginCustomerAsync(ByVal userName As String, ByVal password As String)
            ' Forwards to the three-argument overload, so both entry points share one callback
            ' field and one InvokeAsync call site.
            Me.LoginCustomerAsync(userName, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState ties this call to its completion event and to CancelAsync. The base class
        ''' rejects a non-Nothing userState that is still in use by a pending call, so give each
        ''' concurrent call its own object.
        ''' </summary>
        Public Overloads Sub LoginCustomerAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and kept. Every later
            ' call to this operation reuses it.
            If (Me.LoginCustomerOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to Me, so completions of this operation always
                ' reach this instance's handler and its subscribers, never those of another proxy.
                Me.LoginCustomerOperationCompleted = AddressOf Me.OnLoginCustomerOperationCompleted
            End If
            ' Returns at once. The completion is posted through the synchronization context that
            ' is current when this line runs, so when it is started from a WinForms or WPF UI
            ' thread, LoginCustomerCompleted is raised on that thread.
            Me.InvokeAsync("LoginCustomer", New Object() {userName, password}, Me.LoginCustomerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives every LoginCustomer asynchronous completion, whether it succeeded, failed or
        ''' was cancelled. A failure arrives in invokeArgs.Error rather than being thrown, and
        ''' cancellation sets invokeArgs.Cancelled, so handlers must check both before reading a
        ''' result.
        ''' </summary>
        Private Sub OnLoginCustomerOperationCompleted(ByVal arg As Object)
            ' LoginCustomerCompletedEvent is the backing field Visual Basic creates for the event.
            ' If nobody is subscribed, the outcome, including any error, is silently dropped.
            If (Not (Me.LoginCustomerCompletedEvent) Is Nothing) Then
                ' This cast always holds, because the base class passes InvokeCompletedEventArgs
                ' to every callback handed to InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array and the error, cancellation flag and userState are
                ' passed through unchanged, so the event argument carries the same outcome the
                ' base class reported.
                RaiseEvent LoginCustomerCompleted(Me, New LoginCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four strings in declaration order: verificationCode, companyId, userName and
        ''' password. companyId is a String here, while GetAimCompanies sends its companyId as an
        ''' Integer, so the two calls put different XML types on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSessionId", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSessionId(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String) As String
            ' Values are matched to elements by position in the array. Swapping userName and
            ' password here would still compile, but it would send each value in the other's
            ' element.
            Dim results() As Object = Me.Invoke("GetSessionId", New Object() {verificationCode, companyId, userName, password})
            ' A SOAP fault never reaches this line, because Invoke throws first. The cast sees
            ' only a reply that deserialized successfully.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSessionIdAsync(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String)
            ' As with every short overload here, it only adds Nothing as userState and forwards to
            ' the overload that does the work.
            Me.GetSessionIdAsync(verificationCode, companyId, userName, password, Nothing)
        End Sub
        
        Public Overloads Sub GetSessionIdAsync(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String, ByVal userState As Object)
            ' The check-then-assign is not locked, so two threads starting this operation at once
            ' may each build a delegate. Both delegates target the same handler.
            If (Me.GetSessionIdOperationCompleted Is Nothing) Then
                Me.GetSessionIdOperationCompleted = AddressOf Me.OnGetSessionIdOperationCompleted
            End If
            ' The argument array is built anew on each call. Reusing the same variables for a
            ' second call does not alter what the first call sends.
            Me.InvokeAsync("GetSessionId", New Object() {verificationCode, companyId, userName, password}, Me.GetSessionIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSessionIdOperationCompleted(ByVal arg As Object)
            ' Visual Basic's RaiseEvent reads the backing field again and does nothing if it has
            ' become Nothing. A handler removed between this test and the raise therefore causes
            ' no error.
            If (Not (Me.GetSessionIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSessionIdCompleted(Me, New GetSessionIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fileNumber is sent as text, so leading zeros and letters pass through exactly.
        ''' GetOrderById, by contrast, takes a numeric key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderByFileNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As String
            Dim results() As Object = Me.Invoke("GetOrderByFileNumber", New Object() {userName, password, fileNumber})
            ' The string is returned exactly as the server sent it. The proxy does no parsing, so
            ' any structure inside it is the caller's to interpret.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String)
            Me.GetOrderByFileNumberAsync(userName, password, fileNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starting a second call with a userState object that a pending call still uses throws at
        ''' once from InvokeAsync. No completion event is raised for the rejected call.
        ''' </summary>
        Public Overloads Sub GetOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal userState As Object)
            If (Me.GetOrderByFileNumberOperationCompleted Is Nothing) Then
                Me.GetOrderByFileNumberOperationCompleted = AddressOf Me.OnGetOrderByFileNumberOperationCompleted
            End If
            ' The exception for a duplicate userState, if any, surfaces here to the caller and not
            ' in the completion event.
            Me.InvokeAsync("GetOrderByFileNumber", New Object() {userName, password, fileNumber}, Me.GetOrderByFileNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderByFileNumberOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is still fetched and deserialized, but it is
            ' then discarded.
            If (Not (Me.GetOrderByFileNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed is this proxy. A handler shared by several proxies can use it
                ' to tell which instance finished.
                RaiseEvent GetOrderByFileNumberCompleted(Me, New GetOrderByFileNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' orderId is an Integer written as an XML int. Any Int32 value, including zero and
        ''' negatives, is sent as given, because the proxy does no range checking.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderById", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderById(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As String
            ' The Integer is boxed into the Object array here, and Invoke writes it using the
            ' parameter's declared type.
            Dim results() As Object = Me.Invoke("GetOrderById", New Object() {userName, password, orderId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOrderByIdAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            Me.GetOrderByIdAsync(userName, password, orderId, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderByIdAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal userState As Object)
            If (Me.GetOrderByIdOperationCompleted Is Nothing) Then
                Me.GetOrderByIdOperationCompleted = AddressOf Me.OnGetOrderByIdOperationCompleted
            End If
            ' orderId is boxed when the array is built, so the value sent is the one passed at
            ' call time.
            Me.InvokeAsync("GetOrderById", New Object() {userName, password, orderId}, Me.GetOrderByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each completed GetOrderByIdAsync call. It has no way of its own to tell
        ''' two calls apart, except through the userState that it forwards.
        ''' </summary>
        Private Sub OnGetOrderByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderByIdCompleted(Me, New GetOrderByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' stateCode travels as text and countyFips as an Integer. GetFullAddress sends its county
        ''' value as a string, so callers may need to convert between the two forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As String
            ' Four positional values. Their order must stay userName, password, stateCode,
            ' countyFips to line up with the declared parameters.
            Dim results() As Object = Me.Invoke("GetProducts", New Object() {userName, password, stateCode, countyFips})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            Me.GetProductsAsync(userName, password, stateCode, countyFips, Nothing)
        End Sub
        
        Public Overloads Sub GetProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal userState As Object)
            If (Me.GetProductsOperationCompleted Is Nothing) Then
                Me.GetProductsOperationCompleted = AddressOf Me.OnGetProductsOperationCompleted
            End If
            ' Two overlapping GetProductsAsync calls share this callback. Subscribers can tell
            ' them apart only by the userState value, which is why the overload taking it exists.
            Me.InvokeAsync("GetProducts", New Object() {userName, password, stateCode, countyFips}, Me.GetProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are built from the raw Results array. Any typed view of the
                ' result is left to the event argument class.
                RaiseEvent GetProductsCompleted(Me, New GetProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the calls that return strings, this one has its reply deserialized into an
        ''' OptionItemResult. The reply's element names must match that type's XML mapping.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderProductsForUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderProductsForUpdate(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As OptionItemResult
            ' Same three arguments as GetOrderById, but this call targets a different operation,
            ' so the string name and the attribute action must both stay
            ' GetOrderProductsForUpdate.
            Dim results() As Object = Me.Invoke("GetOrderProductsForUpdate", New Object() {userName, password, orderId})
            ' The conversion yields Nothing when the reply has no result element, so test before
            ' reading members.
            Return CType(results(0),OptionItemResult)
        End Function
        
        Public Overloads Sub GetOrderProductsForUpdateAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            Me.GetOrderProductsForUpdateAsync(userName, password, orderId, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderProductsForUpdateAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal userState As Object)
            If (Me.GetOrderProductsForUpdateOperationCompleted Is Nothing) Then
                Me.GetOrderProductsForUpdateOperationCompleted = AddressOf Me.OnGetOrderProductsForUpdateOperationCompleted
            End If
            ' The event raised later carries the raw Results array, not an already cast
            ' OptionItemResult.
            Me.InvokeAsync("GetOrderProductsForUpdate", New Object() {userName, password, orderId}, Me.GetOrderProductsForUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderProductsForUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderProductsForUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Error through even when it is set. Reading a result after a failure is
                ' the subscriber's responsibility to avoid.
                RaiseEvent GetOrderProductsForUpdateCompleted(Me, New GetOrderProductsForUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same four parameters as GetProducts, but the reply is an OptionGroupResult
        ''' object instead of a string. GetAimCustomerProducts returns the same type with one extra
        ''' argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCountyProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountyProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As OptionGroupResult
            Dim results() As Object = Me.Invoke("GetCountyProducts", New Object() {userName, password, stateCode, countyFips})
            ' Invoke reads element 0 using this method's declared return type, so the cast does
            ' not fail on type. It only turns an absent result into Nothing.
            Return CType(results(0),OptionGroupResult)
        End Function
        
        Public Overloads Sub GetCountyProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            Me.GetCountyProductsAsync(userName, password, stateCode, countyFips, Nothing)
        End Sub
        
        Public Overloads Sub GetCountyProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal userState As Object)
            If (Me.GetCountyProductsOperationCompleted Is Nothing) Then
                Me.GetCountyProductsOperationCompleted = AddressOf Me.OnGetCountyProductsOperationCompleted
            End If
            ' countyFips is boxed as an Integer here, exactly as in the blocking call.
            Me.InvokeAsync("GetCountyProducts", New Object() {userName, password, stateCode, countyFips}, Me.GetCountyProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountyProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountyProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context. Handlers started from a UI
                ' thread can update controls directly.
                RaiseEvent GetCountyProductsCompleted(Me, New GetCountyProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' productIds is one string, not an array, so any list format inside it is agreed between
        ''' caller and server. countyCode is an Integer, while zipCode stays text to keep leading
        ''' zeros.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductFields", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductFields(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String) As ProductFieldResult
            ' Six positional values. countyCode sits fifth and is the only non-string among them,
            ' so a misplaced string there would not compile. Misplaced strings elsewhere would
            ' compile.
            Dim results() As Object = Me.Invoke("GetProductFields", New Object() {userName, password, productIds, stateCode, countyCode, zipCode})
            Return CType(results(0),ProductFieldResult)
        End Function
        
        Public Overloads Sub GetProductFieldsAsync(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String)
            Me.GetProductFieldsAsync(userName, password, productIds, stateCode, countyCode, zipCode, Nothing)
        End Sub
        
        Public Overloads Sub GetProductFieldsAsync(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetProductFieldsOperationCompleted Is Nothing) Then
                Me.GetProductFieldsOperationCompleted = AddressOf Me.OnGetProductFieldsOperationCompleted
            End If
            ' The array order here must match the blocking method's parameters. InvokeAsync maps
            ' values by position, using the metadata of the method named in the string.
            Me.InvokeAsync("GetProductFields", New Object() {userName, password, productIds, stateCode, countyCode, zipCode}, Me.GetProductFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Cancelled and Error before any result, because this handler
                ' runs for every outcome.
                RaiseEvent GetProductFieldsCompleted(Me, New GetProductFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All eight arguments are strings, including both FIPS values. The compiler cannot catch a
        ''' swapped pair, and only the order of the array below keeps each value in its element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFullAddress", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFullAddress(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String) As String
            ' Example: passing streetType and unitNumber in reverse still sends two string
            ' elements. The server would simply read each value under the wrong name.
            Dim results() As Object = Me.Invoke("GetFullAddress", New Object() {userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFullAddressAsync(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String)
            Me.GetFullAddressAsync(userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetFullAddressAsync(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String, ByVal userState As Object)
            If (Me.GetFullAddressOperationCompleted Is Nothing) Then
                Me.GetFullAddressOperationCompleted = AddressOf Me.OnGetFullAddressOperationCompleted
            End If
            ' Same eight-string order as the blocking call. Keep the two lists in step when
            ' changing either one.
            Me.InvokeAsync("GetFullAddress", New Object() {userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber}, Me.GetFullAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFullAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFullAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the whole Results array even though only element 0 carries the return
                ' value for this operation.
                RaiseEvent GetFullAddressCompleted(Me, New GetFullAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two Boolean flags become XML boolean elements. Because they share a type, passing
        ''' submitIfNew and replaceExisting in the wrong order still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadOrder(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean) As String
            ' rclsXML is sent as a string element. Any markup inside it is escaped as text, not
            ' embedded as child elements.
            Dim results() As Object = Me.Invoke("LoadOrder", New Object() {userName, password, rclsXML, submitIfNew, replaceExisting})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoadOrderAsync(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean)
            Me.LoadOrderAsync(userName, password, rclsXML, submitIfNew, replaceExisting, Nothing)
        End Sub
        
        Public Overloads Sub LoadOrderAsync(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean, ByVal userState As Object)
            If (Me.LoadOrderOperationCompleted Is Nothing) Then
                Me.LoadOrderOperationCompleted = AddressOf Me.OnLoadOrderOperationCompleted
            End If
            ' The Booleans are boxed at call time, so changing the caller's variables afterwards
            ' has no effect on this request.
            Me.InvokeAsync("LoadOrder", New Object() {userName, password, rclsXML, submitIfNew, replaceExisting}, Me.LoadOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadOrderCompleted(Me, New LoadOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' orderXml is a plain string element, so the serializer escapes angle brackets and
        ''' ampersands inside it. The server receives the original text after unescaping.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNewOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewOrder(ByVal userName As String, ByVal password As String, ByVal orderXml As String) As String
            ' Three arguments, with no order identifier. The result string is the only thing
            ' returned for the new order.
            Dim results() As Object = Me.Invoke("AddNewOrder", New Object() {userName, password, orderXml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddNewOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderXml As String)
            Me.AddNewOrderAsync(userName, password, orderXml, Nothing)
        End Sub
        
        Public Overloads Sub AddNewOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderXml As String, ByVal userState As Object)
            If (Me.AddNewOrderOperationCompleted Is Nothing) Then
                Me.AddNewOrderOperationCompleted = AddressOf Me.OnAddNewOrderOperationCompleted
            End If
            ' Starts the upload and returns at once. Large orderXml strings are serialized and
            ' sent off the calling thread.
            Me.InvokeAsync("AddNewOrder", New Object() {userName, password, orderXml}, Me.AddNewOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddNewOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNewOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNewOrderCompleted(Me, New AddNewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order is keyed by the Integer orderId, whereas the upload and document operations
        ''' further down key orders by a Guid. Callers need whichever identifier the target
        ''' operation expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrder(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String) As String
            ' orderId sits third and rclsXML fourth. Swapping them fails to compile, because an
            ' Integer and a String are not interchangeable under this signature's types.
            Dim results() As Object = Me.Invoke("UpdateOrder", New Object() {userName, password, orderId, rclsXML})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String)
            Me.UpdateOrderAsync(userName, password, orderId, rclsXML, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String, ByVal userState As Object)
            If (Me.UpdateOrderOperationCompleted Is Nothing) Then
                Me.UpdateOrderOperationCompleted = AddressOf Me.OnUpdateOrderOperationCompleted
            End If
            ' Same four values in the same order as the blocking UpdateOrder.
            Me.InvokeAsync("UpdateOrder", New Object() {userName, password, orderId, rclsXML}, Me.UpdateOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOrderCompleted(Me, New UpdateOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request object is serialized through its own XML mapping as a nested element under
        ''' the operation wrapper. The reply is deserialized into OrderUpdateResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RequestOrderUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestOrderUpdate(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest) As OrderUpdateResponse
            ' request is placed in the array as an object reference. Its members are read when the
            ' message is written, not when this array is built.
            Dim results() As Object = Me.Invoke("RequestOrderUpdate", New Object() {userName, password, request})
            ' Like the other object results, a nil reply gives Nothing here.
            Return CType(results(0),OrderUpdateResponse)
        End Function
        
        Public Overloads Sub RequestOrderUpdateAsync(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest)
            Me.RequestOrderUpdateAsync(userName, password, request, Nothing)
        End Sub
        
        Public Overloads Sub RequestOrderUpdateAsync(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest, ByVal userState As Object)
            If (Me.RequestOrderUpdateOperationCompleted Is Nothing) Then
                Me.RequestOrderUpdateOperationCompleted = AddressOf Me.OnRequestOrderUpdateOperationCompleted
            End If
            ' request is serialized when the message is written. Changing its members before the
            ' call completes can change what is sent, so leave it untouched until completion.
            Me.InvokeAsync("RequestOrderUpdate", New Object() {userName, password, request}, Me.RequestOrderUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestOrderUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestOrderUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestOrderUpdateCompleted(Me, New RequestOrderUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary data type makes the serializer write the bytes as base64 text, which
        ''' grows the payload by about a third. For example, a 3,000-byte file becomes 4,000
        ''' characters. orderGuid is written in its standard hyphenated text form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDataBinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte) As String
            ' The whole byte array is held in memory and encoded in a single message, so file size
            ' directly drives request size and time against Timeout.
            Dim results() As Object = Me.Invoke("UpdateOrderDataBinary", New Object() {userName, password, orderGuid, fileData})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte)
            Me.UpdateOrderDataBinaryAsync(userName, password, orderGuid, fileData, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte, ByVal userState As Object)
            If (Me.UpdateOrderDataBinaryOperationCompleted Is Nothing) Then
                Me.UpdateOrderDataBinaryOperationCompleted = AddressOf Me.OnUpdateOrderDataBinaryOperationCompleted
            End If
            ' The asynchronous overloads carry no attribute on fileData. InvokeAsync works from
            ' the method named in the string, so the same base64 mapping applies.
            Me.InvokeAsync("UpdateOrderDataBinary", New Object() {userName, password, orderGuid, fileData}, Me.UpdateOrderDataBinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDataBinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDataBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation's string result reaches subscribers inside the Results array,
                ' alongside the error and cancellation state.
                RaiseEvent UpdateOrderDataBinaryCompleted(Me, New UpdateOrderDataBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and wire shape as UpdateOrderDataBinary, with only the operation name
        ''' and action separating them. When copying code between the two, change both the attribute
        ''' and the string passed to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelOrderDataBinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte) As String
            ' fileData is base64-encoded here too, following the attribute on the parameter above.
            Dim results() As Object = Me.Invoke("CancelOrderDataBinary", New Object() {userName, password, orderGuid, fileData})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte)
            Me.CancelOrderDataBinaryAsync(userName, password, orderGuid, fileData, Nothing)
        End Sub
        
        Public Overloads Sub CancelOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte, ByVal userState As Object)
            If (Me.CancelOrderDataBinaryOperationCompleted Is Nothing) Then
                Me.CancelOrderDataBinaryOperationCompleted = AddressOf Me.OnCancelOrderDataBinaryOperationCompleted
            End If
            ' Uses its own callback field, so a pending cancellation call and a pending update
            ' call raise their own separate events.
            Me.InvokeAsync("CancelOrderDataBinary", New Object() {userName, password, orderGuid, fileData}, Me.CancelOrderDataBinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelOrderDataBinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelOrderDataBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelOrderDataBinaryCompleted(Me, New CancelOrderDataBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven values: the order Guid, two strings, the base64-encoded file and the isUpdate
        ''' flag. The two strings documentType and fileName are easy to swap without a compile
        ''' error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDocument(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte, ByVal isUpdate As Boolean) As String
            ' fileData is sixth and isUpdate seventh in the array, matching the declaration.
            ' Invoke encodes the bytes as base64 according to the attribute.
            Dim results() As Object = Me.Invoke("UpdateOrderDocument", New Object() {userName, password, orderGuid, documentType, fileName, fileData, isUpdate})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean)
            Me.UpdateOrderDocumentAsync(userName, password, orderGuid, documentType, fileName, fileData, isUpdate, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean, ByVal userState As Object)
            If (Me.UpdateOrderDocumentOperationCompleted Is Nothing) Then
                Me.UpdateOrderDocumentOperationCompleted = AddressOf Me.OnUpdateOrderDocumentOperationCompleted
            End If
            ' The Boolean isUpdate is boxed at call time, just as in the blocking method.
            Me.InvokeAsync("UpdateOrderDocument", New Object() {userName, password, orderGuid, documentType, fileName, fileData, isUpdate}, Me.UpdateOrderDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOrderDocumentCompleted(Me, New UpdateOrderDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as UpdateOrderDocument, except that documentUrl replaces the byte array. A
        ''' plain string is sent instead of base64 content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDocumentUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDocumentUrl(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean) As String
            ' documentUrl is sent as ordinary escaped text. The proxy does not check that it is a
            ' well-formed address.
            Dim results() As Object = Me.Invoke("UpdateOrderDocumentUrl", New Object() {userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateOrderDocumentUrlAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean)
            Me.UpdateOrderDocumentUrlAsync(userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOrderDocumentUrlAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean, ByVal userState As Object)
            If (Me.UpdateOrderDocumentUrlOperationCompleted Is Nothing) Then
                Me.UpdateOrderDocumentUrlOperationCompleted = AddressOf Me.OnUpdateOrderDocumentUrlOperationCompleted
            End If
            ' Seven values in the same order as the blocking call. documentUrl takes the sixth
            ' position that fileData holds in UpdateOrderDocument.
            Me.InvokeAsync("UpdateOrderDocumentUrl", New Object() {userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate}, Me.UpdateOrderDocumentUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDocumentUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDocumentUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOrderDocumentUrlCompleted(Me, New UpdateOrderDocumentUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single session string instead of the userName and password pair. Nothing in this
        ''' class links that string to GetSessionId's result, so the caller supplies it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStates(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetStates", New Object() {sessionId})
            ' The cast only reinterprets the array Invoke built. A missing result gives Nothing,
            ' so check it before reading Length or looping with For Each.
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetStatesAsync(ByVal sessionId As String)
            Me.GetStatesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetStatesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetStatesOperationCompleted Is Nothing) Then
                Me.GetStatesOperationCompleted = AddressOf Me.OnGetStatesOperationCompleted
            End If
            ' The one-element array still has to be an array. Invoke always takes the arguments as
            ' an Object array, even for a single parameter.
            Me.InvokeAsync("GetStates", New Object() {sessionId}, Me.GetStatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatesCompleted(Me, New GetStatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds stateCode to the session string and returns the same OptionItem array type as
        ''' GetStates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCounties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCounties(ByVal sessionId As String, ByVal stateCode As String) As OptionItem()
            ' sessionId comes first, then stateCode, in the same order the parameters are
            ' declared.
            Dim results() As Object = Me.Invoke("GetCounties", New Object() {sessionId, stateCode})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetCountiesAsync(ByVal sessionId As String, ByVal stateCode As String)
            Me.GetCountiesAsync(sessionId, stateCode, Nothing)
        End Sub
        
        Public Overloads Sub GetCountiesAsync(ByVal sessionId As String, ByVal stateCode As String, ByVal userState As Object)
            If (Me.GetCountiesOperationCompleted Is Nothing) Then
                Me.GetCountiesOperationCompleted = AddressOf Me.OnGetCountiesOperationCompleted
            End If
            ' Concurrent lookups for different states can share this callback. Pass a distinct
            ' userState for each to tell their completions apart.
            Me.InvokeAsync("GetCounties", New Object() {sessionId, stateCode}, Me.GetCountiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountiesCompleted(Me, New GetCountiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-argument shape as GetStates. Only the operation name and action separate
        ''' these lookup calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStreetTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStreetTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetStreetTypes", New Object() {sessionId})
            ' As with the other lookups, an absent result becomes Nothing, not an empty array.
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetStreetTypesAsync(ByVal sessionId As String)
            Me.GetStreetTypesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetStreetTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetStreetTypesOperationCompleted Is Nothing) Then
                Me.GetStreetTypesOperationCompleted = AddressOf Me.OnGetStreetTypesOperationCompleted
            End If
            ' Returns at once. The OptionItem array arrives inside the Results of the Completed
            ' event.
            Me.InvokeAsync("GetStreetTypes", New Object() {sessionId}, Me.GetStreetTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStreetTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStreetTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStreetTypesCompleted(Me, New GetStreetTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another one-argument lookup that returns an OptionItem array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnitTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnitTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetUnitTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetUnitTypesAsync(ByVal sessionId As String)
            Me.GetUnitTypesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetUnitTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetUnitTypesOperationCompleted Is Nothing) Then
                Me.GetUnitTypesOperationCompleted = AddressOf Me.OnGetUnitTypesOperationCompleted
            End If
            ' Reuses the callback field built on the first call, so repeated lookups create no new
            ' delegates.
            Me.InvokeAsync("GetUnitTypes", New Object() {sessionId}, Me.GetUnitTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnitTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnitTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnitTypesCompleted(Me, New GetUnitTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Session-based lookup that returns an OptionItem array, in the same shape as
        ''' GetStreetTypes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTransactionTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetTransactionTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetTransactionTypesAsync(ByVal sessionId As String)
            Me.GetTransactionTypesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetTransactionTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetTransactionTypesOperationCompleted Is Nothing) Then
                Me.GetTransactionTypesOperationCompleted = AddressOf Me.OnGetTransactionTypesOperationCompleted
            End If
            ' Same single-value argument array as the blocking call.
            Me.InvokeAsync("GetTransactionTypes", New Object() {sessionId}, Me.GetTransactionTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionTypesCompleted(Me, New GetTransactionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Session-based lookup that returns an OptionItem array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLoanTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoanTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetLoanTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetLoanTypesAsync(ByVal sessionId As String)
            Me.GetLoanTypesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetLoanTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetLoanTypesOperationCompleted Is Nothing) Then
                Me.GetLoanTypesOperationCompleted = AddressOf Me.OnGetLoanTypesOperationCompleted
            End If
            ' Completions arrive through this operation's own handler and event, not those of
            ' neighbouring lookups.
            Me.InvokeAsync("GetLoanTypes", New Object() {sessionId}, Me.GetLoanTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLoanTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLoanTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLoanTypesCompleted(Me, New GetLoanTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last of the session-based OptionItem lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPropertyTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPropertyTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetPropertyTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetPropertyTypesAsync(ByVal sessionId As String)
            Me.GetPropertyTypesAsync(sessionId, Nothing)
        End Sub
        
        Public Overloads Sub GetPropertyTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetPropertyTypesOperationCompleted Is Nothing) Then
                Me.GetPropertyTypesOperationCompleted = AddressOf Me.OnGetPropertyTypesOperationCompleted
            End If
            ' The single sessionId element must line up with the only declared parameter.
            Me.InvokeAsync("GetPropertyTypes", New Object() {sessionId}, Me.GetPropertyTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPropertyTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPropertyTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPropertyTypesCompleted(Me, New GetPropertyTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the neighbouring lookups, this one sends userName and password rather than a
        ''' session string, while still returning an OptionItem array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDocumentTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentTypes(ByVal userName As String, ByVal password As String) As OptionItem()
            ' userName comes before password, matching the declaration and the element order the
            ' server binds.
            Dim results() As Object = Me.Invoke("GetDocumentTypes", New Object() {userName, password})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetDocumentTypesAsync(ByVal userName As String, ByVal password As String)
            Me.GetDocumentTypesAsync(userName, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDocumentTypesAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDocumentTypesOperationCompleted Is Nothing) Then
                Me.GetDocumentTypesOperationCompleted = AddressOf Me.OnGetDocumentTypesOperationCompleted
            End If
            Me.InvokeAsync("GetDocumentTypes", New Object() {userName, password}, Me.GetDocumentTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocumentTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocumentTypesCompleted(Me, New GetDocumentTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single ZipCodeAddress object, not an array. zipCode travels as text, so
        ''' leading zeros are kept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetZipCodeAddress", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZipCodeAddress(ByVal sessionId As String, ByVal zipCode As String) As ZipCodeAddress
            Dim results() As Object = Me.Invoke("GetZipCodeAddress", New Object() {sessionId, zipCode})
            ' Nothing comes back when the reply carries no result, so test it before reading
            ' members.
            Return CType(results(0),ZipCodeAddress)
        End Function
        
        Public Overloads Sub GetZipCodeAddressAsync(ByVal sessionId As String, ByVal zipCode As String)
            Me.GetZipCodeAddressAsync(sessionId, zipCode, Nothing)
        End Sub
        
        Public Overloads Sub GetZipCodeAddressAsync(ByVal sessionId As String, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetZipCodeAddressOperationCompleted Is Nothing) Then
                Me.GetZipCodeAddressOperationCompleted = AddressOf Me.OnGetZipCodeAddressOperationCompleted
            End If
            ' sessionId comes first and zipCode second, as in the blocking call.
            Me.InvokeAsync("GetZipCodeAddress", New Object() {sessionId, zipCode}, Me.GetZipCodeAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetZipCodeAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZipCodeAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetZipCodeAddressCompleted(Me, New GetZipCodeAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' requireAuth is a String, not a Boolean, so whatever text the caller passes is sent as
        ''' is. stateCode follows it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCourtHouses", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCourtHouses(ByVal requireAuth As String, ByVal stateCode As String) As OptionItem()
            ' Two string arguments. Swapping requireAuth and stateCode would compile, but it would
            ' send each value under the other's name.
            Dim results() As Object = Me.Invoke("GetCourtHouses", New Object() {requireAuth, stateCode})
            Return CType(results(0),OptionItem())
        End Function
        
        Public Overloads Sub GetCourtHousesAsync(ByVal requireAuth As String, ByVal stateCode As String)
            Me.GetCourtHousesAsync(requireAuth, stateCode, Nothing)
        End Sub
        
        Public Overloads Sub GetCourtHousesAsync(ByVal requireAuth As String, ByVal stateCode As String, ByVal userState As Object)
            If (Me.GetCourtHousesOperationCompleted Is Nothing) Then
                Me.GetCourtHousesOperationCompleted = AddressOf Me.OnGetCourtHousesOperationCompleted
            End If
            ' Same order as the blocking call: requireAuth, then stateCode.
            Me.InvokeAsync("GetCourtHouses", New Object() {requireAuth, stateCode}, Me.GetCourtHousesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCourtHousesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCourtHousesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCourtHousesCompleted(Me, New GetCourtHousesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' companyId is an Integer here, written as an XML int. The reply is an array of
        ''' AimCompanyInfo objects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAimCompanies", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAimCompanies(ByVal userName As String, ByVal password As String, ByVal companyId As Integer) As AimCompanyInfo()
            Dim results() As Object = Me.Invoke("GetAimCompanies", New Object() {userName, password, companyId})
            ' An absent result gives Nothing, not an empty AimCompanyInfo array.
            Return CType(results(0),AimCompanyInfo())
        End Function
        
        Public Overloads Sub GetAimCompaniesAsync(ByVal userName As String, ByVal password As String, ByVal companyId As Integer)
            Me.GetAimCompaniesAsync(userName, password, companyId, Nothing)
        End Sub
        
        Public Overloads Sub GetAimCompaniesAsync(ByVal userName As String, ByVal password As String, ByVal companyId As Integer, ByVal userState As Object)
            If (Me.GetAimCompaniesOperationCompleted Is Nothing) Then
                Me.GetAimCompaniesOperationCompleted = AddressOf Me.OnGetAimCompaniesOperationCompleted
            End If
            ' companyId is boxed when the array is built.
            Me.InvokeAsync("GetAimCompanies", New Object() {userName, password, companyId}, Me.GetAimCompaniesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAimCompaniesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAimCompaniesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAimCompaniesCompleted(Me, New GetAimCompaniesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' customerGuid is a String, not a System.Guid. Its text is sent unchanged and is not
        ''' parsed or checked for format here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindAimOrderByFileNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAimOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' Four strings in declaration order. The compiler cannot catch swapped values among
            ' them.
            Dim results() As Object = Me.Invoke("FindAimOrderByFileNumber", New Object() {userName, password, fileNumber, customerGuid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FindAimOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            Me.FindAimOrderByFileNumberAsync(userName, password, fileNumber, customerGuid, Nothing)
        End Sub
        
        Public Overloads Sub FindAimOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.FindAimOrderByFileNumberOperationCompleted Is Nothing) Then
                Me.FindAimOrderByFileNumberOperationCompleted = AddressOf Me.OnFindAimOrderByFileNumberOperationCompleted
            End If
            ' Has its own callback, separate from the ForAnyBranch variant, even though the
            ' parameters are identical.
            Me.InvokeAsync("FindAimOrderByFileNumber", New Object() {userName, password, fileNumber, customerGuid}, Me.FindAimOrderByFileNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAimOrderByFileNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAimOrderByFileNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindAimOrderByFileNumberCompleted(Me, New FindAimOrderByFileNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same four string parameters as FindAimOrderByFileNumber. Only the operation name and
        ''' action differ, so both must be changed together when editing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindAimOrderByFileNumberForAnyBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAimOrderByFileNumberForAnyBranch(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' The string passed here selects the ForAnyBranch operation. Copying it from the
            ' method above without editing would call the other operation.
            Dim results() As Object = Me.Invoke("FindAimOrderByFileNumberForAnyBranch", New Object() {userName, password, fileNumber, customerGuid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FindAimOrderByFileNumberForAnyBranchAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            Me.FindAimOrderByFileNumberForAnyBranchAsync(userName, password, fileNumber, customerGuid, Nothing)
        End Sub
        
        Public Overloads Sub FindAimOrderByFileNumberForAnyBranchAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted Is Nothing) Then
                Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted = AddressOf Me.OnFindAimOrderByFileNumberForAnyBranchOperationCompleted
            End If
            ' Completions raise FindAimOrderByFileNumberForAnyBranchCompleted, never the event of
            ' the narrower search.
            Me.InvokeAsync("FindAimOrderByFileNumberForAnyBranch", New Object() {userName, password, fileNumber, customerGuid}, Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAimOrderByFileNumberForAnyBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAimOrderByFileNumberForAnyBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindAimOrderByFileNumberForAnyBranchCompleted(Me, New FindAimOrderByFileNumberForAnyBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same arguments as GetCountyProducts, plus a customerGuid string at the end. The
        ''' result has the same OptionGroupResult type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAimCustomerProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAimCustomerProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String) As OptionGroupResult
            ' customerGuid is fifth. countyFips remains the only Integer, sitting fourth.
            Dim results() As Object = Me.Invoke("GetAimCustomerProducts", New Object() {userName, password, stateCode, countyFips, customerGuid})
            Return CType(results(0),OptionGroupResult)
        End Function
        
        Public Overloads Sub GetAimCustomerProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String)
            Me.GetAimCustomerProductsAsync(userName, password, stateCode, countyFips, customerGuid, Nothing)
        End Sub
        
        Public Overloads Sub GetAimCustomerProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.GetAimCustomerProductsOperationCompleted Is Nothing) Then
                Me.GetAimCustomerProductsOperationCompleted = AddressOf Me.OnGetAimCustomerProductsOperationCompleted
            End If
            ' Five values in the same order as the blocking method, followed by the userState,
            ' which is not part of the message.
            Me.InvokeAsync("GetAimCustomerProducts", New Object() {userName, password, stateCode, countyFips, customerGuid}, Me.GetAimCustomerProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAimCustomerProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAimCustomerProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last handler follows the same pattern as all the others. It raises an event
                ' only when a subscriber exists, passing the outcome through unchanged.
                RaiseEvent GetAimCustomerProductsCompleted(Me, New GetAimCustomerProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method but only forwards to it. Cancelling a pending call still reaches
        ''' its completion handler, where invokeArgs.Cancelled tells the subscriber what happened.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Every Async method here funnels into the same base InvokeAsync. A userState object
            ' identifies a pending call whichever operation started it.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local. The host must be spelled localhost, in any
        ''' letter case, and the port must be 1024 or above. Only this result decides whether the
        ''' constructor and Url setter switch default credentials on or off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before System.Uri is built, so an unset URL counts as
            ' non-local instead of throwing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Both the constructor and the Url setter rely on this early False, because
                ' MyBase.Url can be Nothing before the first assignment.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed string, so such a
            ' URL fails here rather than at the first call.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Reached only when both the port and the host tests pass.
                Return true
            End If
            ' Any absolute address that fails either test falls through to here.
            Return false
        End Function
    End Class
    
End Namespace
