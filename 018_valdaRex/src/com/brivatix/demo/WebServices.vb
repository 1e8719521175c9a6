' Wraps a SOAP ordering service behind typed Visual Basic calls. Each operation has two paths. A
' blocking method passes its operation name and argument array to the base Invoke and casts the
' first result. A pair of Async overloads passes the same array to InvokeAsync, and a private
' callback later raises the matching Completed event. Arguments go into the request in array order
' under the blocking method's parameter names, and that method's SOAP attributes set the action,
' namespaces and literal wrapped style for both paths. The constructor reads the endpoint from
' application settings, and the shadowing Url and UseDefaultCredentials properties share one flag
' that decides whether leaving a high-port localhost address turns the process's default
' credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.brivatix.demo
    
    ''' <summary>
    ''' This is the SOAP client for the ordering service; one instance carries one address, one
    ''' timeout and one credential setting for all its calls. The binding name must match the one in
    ''' the service description. XmlInclude registers WebMethodResult with the serializer even where
    ''' no signature names it. The debugger steps over the members of this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServicesSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WebMethodResult))>  _
    Public Class WebServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback field below starts as Nothing and is filled on the first async call of its
        ''' operation, following the pattern shown for LoginCustomer.
        ''' </summary>
        Private LoginCustomerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only the five-argument GetSessionIdAsync sets this field, and nothing clears it, so
        ''' every later async GetSessionId call on this object reuses the same delegate.
        ''' </summary>
        Private GetSessionIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing while only the blocking GetOrderByFileNumber is used, because Invoke takes
        ''' no callback.
        ''' </summary>
        Private GetOrderByFileNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Belongs to GetOrderById alone. Each operation name, cached field and handler are paired
        ''' one to one, so crossing two of them would raise the other operation's Completed event.
        ''' </summary>
        Private GetOrderByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetProducts, whose reply is a plain String.
        ''' </summary>
        Private GetProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetOrderProductsForUpdate, the first operation in this class whose
        ''' reply is a typed object rather than a String.
        ''' </summary>
        Private GetOrderProductsForUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetCountyProducts, whose reply is an OptionGroupResult.
        ''' </summary>
        Private GetCountyProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetProductFields, which takes six arguments.
        ''' </summary>
        Private GetProductFieldsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetFullAddress, whose eight arguments are all String.
        ''' </summary>
        Private GetFullAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for LoadOrder, one of three operations here that send order XML as
        ''' escaped text.
        ''' </summary>
        Private LoadOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for AddNewOrder, which sends the XML text without any order id.
        ''' </summary>
        Private AddNewOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for UpdateOrder, which sends both an Integer order id and the XML text.
        ''' </summary>
        Private UpdateOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for RequestOrderUpdate, whose request and reply are both typed objects.
        ''' </summary>
        Private RequestOrderUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for UpdateOrderDataBinary; the calls it completes can carry large base64
        ''' bodies.
        ''' </summary>
        Private UpdateOrderDataBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept separate from the UpdateOrderDataBinary field even though both operations take
        ''' identical arguments, so each has its own event.
        ''' </summary>
        Private CancelOrderDataBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for UpdateOrderDocument, which uploads file bytes.
        ''' </summary>
        Private UpdateOrderDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for UpdateOrderDocumentUrl, which sends a link string in place of bytes.
        ''' </summary>
        Private UpdateOrderDocumentUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' From here through GetPropertyTypes, the cached callbacks serve lookups keyed by a
        ''' session id.
        ''' </summary>
        Private GetStatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetCounties, the only one of those session-id lookups with a second
        ''' argument.
        ''' </summary>
        Private GetCountiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStreetTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnitTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTransactionTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLoanTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPropertyTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetDocumentTypes, which returns the same OptionItem array as the
        ''' session-id lookups but sends a user name and password.
        ''' </summary>
        Private GetDocumentTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetZipCodeAddress, the one session-id operation whose reply is a
        ''' single object.
        ''' </summary>
        Private GetZipCodeAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetCourtHouses, which sends no session id, user name or password.
        ''' </summary>
        Private GetCourtHousesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for GetAimCompanies, whose reply is an AimCompanyInfo array.
        ''' </summary>
        Private GetAimCompaniesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback cache for FindAimOrderByFileNumber. The ForAnyBranch variant below has its own
        ''' field and event even though its signature matches.
        ''' </summary>
        Private FindAimOrderByFileNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindAimOrderByFileNumberForAnyBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The last callback cache; there is one per asynchronous operation, each filled lazily by
        ''' that operation's longer Async overload.
        ''' </summary>
        Private GetAimCustomerProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is true once UseDefaultCredentials was set through this class, or when the starting
        ''' address was not local. While it is true, the Url setter leaves the credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base defaults exist before the Url setter
            ' below reads MyBase.Url for its old-address test.
            MyBase.New
            ' The starting address comes from the application settings. To use another endpoint,
            ' change that setting or set Url after construction; the credential rule in the Url
            ' setter then applies.
            Me.Url = Global.valdaRex.My.MySettings.Default.ccWebServices_com_brivatix_demo_WebServices
            ' A localhost address on a port of 1024 or above starts with the process's default
            ' credentials switched on. Any other address leaves them at the base default and
            ' records that as an explicit choice, so later Url changes never touch them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Reached only when the configured address passed IsLocalFileSystemWebService, for
                ' example localhost on port 5000. Localhost with no port uses the http default of
                ' 80 and takes the Else branch.
                Me.UseDefaultCredentials = true
                ' This must come after the line above. Assigning through the shadowing
                ' UseDefaultCredentials property marks the choice as explicit, so the flag is put
                ' back to false here. Without that, the Url setter would treat the automatic
                ' setting as the caller's own, and a later move off localhost would keep sending
                ' the process's default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A Nothing or empty setting also lands here, because IsLocalFileSystemWebService
                ' returns false for it. The flag then starts true, and the Url setter never
                ' changes credentials for this object.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared with Shadows, not Overrides, so this credential rule runs only when Url is set
        ''' through a reference typed as WebServices. A set through a SoapHttpClientProtocol
        ''' reference reaches the base property directly and skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading Url never touches the credential flag. It returns whatever the base
                ' holds, including a value set through a base-typed reference.
                Return MyBase.Url
            End Get
            Set
                ' The old address is read from MyBase.Url before the assignment below, because
                ' checking after it would compare the new value with itself. Default credentials
                ' are dropped only when all three hold: the old address was local, the caller
                ' never set UseDefaultCredentials, and the new address is not local. Moving from
                ' localhost on port 8080 to any other host turns them off. Moving from one
                ' non-local host to another changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase rather than Me so the flag stays false and later Url
                    ' changes still follow the automatic rule. Nothing here turns default
                    ' credentials back on when the address later returns to localhost.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Because AndAlso short-circuits, the new value is parsed only when the first two
                ' tests pass. Otherwise this class stores it here without checking it. The
                ' assignment happens on every set, even when the value is unchanged, and only the
                ' credential step depends on the test.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same Shadows caveat applies here. Any set through this property counts as explicit,
        ''' even one that writes the current value. After that, the Url setter no longer changes the
        ''' credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, which can differ from the last value set here if code
                ' holding a SoapHttpClientProtocol reference changed it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base is written before the flag, so if the base setter throws, the next line
                ' does not run and the flag stays as it was.
                MyBase.UseDefaultCredentials = value
                ' After construction this flag is never set back to false, so one explicit choice
                ' holds for the life of the object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event LoginCustomerCompleted As LoginCustomerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSessionIdCompleted As GetSessionIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderByFileNumberCompleted As GetOrderByFileNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderByIdCompleted As GetOrderByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductsCompleted As GetProductsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderProductsForUpdateCompleted As GetOrderProductsForUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCountyProductsCompleted As GetCountyProductsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductFieldsCompleted As GetProductFieldsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFullAddressCompleted As GetFullAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadOrderCompleted As LoadOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event AddNewOrderCompleted As AddNewOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateOrderCompleted As UpdateOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestOrderUpdateCompleted As RequestOrderUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateOrderDataBinaryCompleted As UpdateOrderDataBinaryCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelOrderDataBinaryCompleted As CancelOrderDataBinaryCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateOrderDocumentCompleted As UpdateOrderDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateOrderDocumentUrlCompleted As UpdateOrderDocumentUrlCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStatesCompleted As GetStatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCountiesCompleted As GetCountiesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStreetTypesCompleted As GetStreetTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUnitTypesCompleted As GetUnitTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTransactionTypesCompleted As GetTransactionTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLoanTypesCompleted As GetLoanTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPropertyTypesCompleted As GetPropertyTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDocumentTypesCompleted As GetDocumentTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetZipCodeAddressCompleted As GetZipCodeAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCourtHousesCompleted As GetCourtHousesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAimCompaniesCompleted As GetAimCompaniesCompletedEventHandler
        
        '''<remarks/>
        Public Event FindAimOrderByFileNumberCompleted As FindAimOrderByFileNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event FindAimOrderByFileNumberForAnyBranchCompleted As FindAimOrderByFileNumberForAnyBranchCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAimCustomerProductsCompleted As GetAimCustomerProductsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginCustomer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginCustomer(ByVal userName As String, ByVal password As String) As String
            ' Invoke blocks until the reply arrives or Timeout expires. A SOAP fault from the
            ' server comes back as a SoapException. The name string must match this method's own
            ' name, because the SOAP attributes are looked up through it. The array order and the
            ' parameter names make up the request body, so renaming a parameter changes the
            ' element sent. The user name and password travel as ordinary parameters in every
            ' request. results(0) holds the single wrapped return value.
            Dim results() As Object = Me.Invoke("LoginCustomer", New Object() {userName, password})
            ' If results(0) is Nothing, the cast yields Nothing rather than an empty string, so a
            ' caller comparing the reply must allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginCustomerAsync(ByVal userName As String, ByVal password As String)
            ' This overload passes Nothing as userState. Pass a distinct object through the other
            ' overload when the call must be cancelled or told apart in the handler.
            Me.LoginCustomerAsync(userName, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginCustomerAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            ' The delegate is created on the first async call of this operation and reused
            ' afterwards, so InvokeAsync always receives the same instance for this object.
            If (Me.LoginCustomerOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the completion comes back to
                ' the same object that started the call and raises that object's event.
                Me.LoginCustomerOperationCompleted = AddressOf Me.OnLoginCustomerOperationCompleted
            End If
            ' This returns at once. The reply or the failure arrives later through the cached
            ' callback, so a server fault or network error is reported in the event args' Error
            ' instead of being thrown here.
            Me.InvokeAsync("LoginCustomer", New Object() {userName, password}, Me.LoginCustomerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished LoginCustomerAsync call, whether it succeeded, failed or was
        ''' cancelled. It passes the Results array on without reading it, so a failed call never
        ''' reaches results(0) here.
        ''' </summary>
        Private Sub OnLoginCustomerOperationCompleted(ByVal arg As Object)
            ' This reads the hidden field behind the LoginCustomerCompleted event. If no handler
            ' is attached, the reply is dropped here, and so is any error the call produced.
            If (Not (Me.LoginCustomerCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes this arg to its callback as InvokeCompletedEventArgs, so the
                ' cast holds for calls started by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to the args class. userState comes back
                ' unchanged, so one handler shared by several pending calls can tell them apart.
                RaiseEvent LoginCustomerCompleted(Me, New LoginCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSessionId", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSessionId(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String) As String
            ' companyId is sent as a String here, while GetAimCompanies takes it as an Integer.
            ' The state, county and street type lookups below take a session id instead of a user
            ' name and password.
            Dim results() As Object = Me.Invoke("GetSessionId", New Object() {verificationCode, companyId, userName, password})
            ' If results(0) is Nothing, the cast yields Nothing, and that Nothing would then go
            ' out as the sessionId of any lookup it is passed to.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSessionIdAsync(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String)
            ' The four arguments are forwarded in the same order. Since all four are String,
            ' swapping two of them here would still compile and would send each value under the
            ' other's element name.
            Me.GetSessionIdAsync(verificationCode, companyId, userName, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSessionIdAsync(ByVal verificationCode As String, ByVal companyId As String, ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetSessionIdOperationCompleted Is Nothing) Then
                Me.GetSessionIdOperationCompleted = AddressOf Me.OnGetSessionIdOperationCompleted
            End If
            ' The array repeats the blocking method's parameter order, because InvokeAsync
            ' serializes it against GetSessionId's signature and attributes. The password travels
            ' in it just as in the blocking call.
            Me.InvokeAsync("GetSessionId", New Object() {verificationCode, companyId, userName, password}, Me.GetSessionIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSessionIdOperationCompleted(ByVal arg As Object)
            ' RaiseEvent would do nothing without a handler anyway. Testing the hidden field first
            ' also skips the cast and the allocation of the args object.
            If (Not (Me.GetSessionIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSessionIdCompleted(Me, New GetSessionIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderByFileNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String) As String
            ' The file number travels as text, so its spelling and any leading zeros reach the
            ' service unchanged. The order comes back as a single string.
            Dim results() As Object = Me.Invoke("GetOrderByFileNumber", New Object() {userName, password, fileNumber})
            ' The order arrives as one String, and this client does not parse or check any
            ' structure inside it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String)
            Me.GetOrderByFileNumberAsync(userName, password, fileNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal userState As Object)
            ' Only this longer overload tests and fills the cache. The shorter one always forwards
            ' here, so the cache is set however the async call begins.
            If (Me.GetOrderByFileNumberOperationCompleted Is Nothing) Then
                Me.GetOrderByFileNumberOperationCompleted = AddressOf Me.OnGetOrderByFileNumberOperationCompleted
            End If
            Me.InvokeAsync("GetOrderByFileNumber", New Object() {userName, password, fileNumber}, Me.GetOrderByFileNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderByFileNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderByFileNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is Me, so one handler attached to several client objects can tell
                ' which one finished.
                RaiseEvent GetOrderByFileNumberCompleted(Me, New GetOrderByFileNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderById", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderById(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As String
            ' orderId is an Integer value type, so a value is always sent, 0 included. There is no
            ' way to leave it out.
            Dim results() As Object = Me.Invoke("GetOrderById", New Object() {userName, password, orderId})
            ' The reply is a String, so an order found by Integer id comes back in the same form
            ' as one found by file number.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderByIdAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            ' Nothing is passed as userState here, so handlers receive Nothing for every call made
            ' through this overload and cannot tell those calls apart by state.
            Me.GetOrderByIdAsync(userName, password, orderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderByIdAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal userState As Object)
            If (Me.GetOrderByIdOperationCompleted Is Nothing) Then
                Me.GetOrderByIdOperationCompleted = AddressOf Me.OnGetOrderByIdOperationCompleted
            End If
            ' orderId is boxed into the Object array as an Integer, so 0 is serialized like any
            ' other number.
            Me.InvokeAsync("GetOrderById", New Object() {userName, password, orderId}, Me.GetOrderByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Private, so only the delegate cached in GetOrderByIdOperationCompleted reaches it.
        ''' </summary>
        Private Sub OnGetOrderByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied exactly as InvokeCompletedEventArgs reported
                ' them; this method does not inspect either one.
                RaiseEvent GetOrderByIdCompleted(Me, New GetOrderByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As String
            ' countyFips is an Integer here but a String in GetFullAddress. Converting between the
            ' two loses leading zeros: "001" becomes 1.
            Dim results() As Object = Me.Invoke("GetProducts", New Object() {userName, password, stateCode, countyFips})
            ' Under Option Strict Off, a String argument such as "31" converts implicitly to this
            ' Integer parameter at the call site, but text such as "abc" throws
            ' InvalidCastException there before any request is sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            Me.GetProductsAsync(userName, password, stateCode, countyFips, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal userState As Object)
            If (Me.GetProductsOperationCompleted Is Nothing) Then
                Me.GetProductsOperationCompleted = AddressOf Me.OnGetProductsOperationCompleted
            End If
            ' stateCode and countyFips fill the third and fourth slots, as in GetProducts, with
            ' the Integer boxed into the array.
            Me.InvokeAsync("GetProducts", New Object() {userName, password, stateCode, countyFips}, Me.GetProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply and any error from this GetProducts call are
            ' dropped here.
            If (Not (Me.GetProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductsCompleted(Me, New GetProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderProductsForUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderProductsForUpdate(ByVal userName As String, ByVal password As String, ByVal orderId As Integer) As OptionItemResult
            ' Unlike GetOrderById, this returns a typed OptionItemResult object instead of a
            ' string.
            Dim results() As Object = Me.Invoke("GetOrderProductsForUpdate", New Object() {userName, password, orderId})
            ' The cast to OptionItemResult is a reference conversion. Nothing passes through as
            ' Nothing, and an object of any unrelated type would throw InvalidCastException.
            Return CType(results(0),OptionItemResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderProductsForUpdateAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer)
            ' Forwards with Nothing as userState. Use the longer overload when the call may need
            ' CancelAsync.
            Me.GetOrderProductsForUpdateAsync(userName, password, orderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderProductsForUpdateAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal userState As Object)
            If (Me.GetOrderProductsForUpdateOperationCompleted Is Nothing) Then
                Me.GetOrderProductsForUpdateOperationCompleted = AddressOf Me.OnGetOrderProductsForUpdateOperationCompleted
            End If
            ' Same three values in the same order as GetOrderById, but the reply is read against
            ' this operation's typed return value.
            Me.InvokeAsync("GetOrderProductsForUpdate", New Object() {userName, password, orderId}, Me.GetOrderProductsForUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderProductsForUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderProductsForUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed result stays inside the Results array handed to
                ' GetOrderProductsForUpdateCompletedEventArgs; this method never casts it.
                RaiseEvent GetOrderProductsForUpdateCompleted(Me, New GetOrderProductsForUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCountyProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountyProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer) As OptionGroupResult
            ' This takes the same inputs as GetProducts but returns a typed OptionGroupResult.
            Dim results() As Object = Me.Invoke("GetCountyProducts", New Object() {userName, password, stateCode, countyFips})
            ' A Nothing reply gives Nothing here, so code that reads groups from the result must
            ' check for it first.
            Return CType(results(0),OptionGroupResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountyProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer)
            ' This shorter overload adds only Nothing as userState and forwards the four values
            ' unchanged.
            Me.GetCountyProductsAsync(userName, password, stateCode, countyFips, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountyProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal userState As Object)
            If (Me.GetCountyProductsOperationCompleted Is Nothing) Then
                Me.GetCountyProductsOperationCompleted = AddressOf Me.OnGetCountyProductsOperationCompleted
            End If
            ' The four values match GetProducts slot for slot, so only the operation name decides
            ' whether the reply is read as a String or as an OptionGroupResult.
            Me.InvokeAsync("GetCountyProducts", New Object() {userName, password, stateCode, countyFips}, Me.GetCountyProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountyProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountyProductsCompletedEvent) Is Nothing) Then
                ' Without a handler attached, this GetCountyProducts reply is discarded here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountyProductsCompleted(Me, New GetCountyProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductFields", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductFields(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String) As ProductFieldResult
            ' All product ids travel in one String argument rather than an array. The county is an
            ' Integer here, named countyCode.
            Dim results() As Object = Me.Invoke("GetProductFields", New Object() {userName, password, productIds, stateCode, countyCode, zipCode})
            Return CType(results(0),ProductFieldResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductFieldsAsync(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String)
            ' All six arguments are forwarded unchanged. The id list inside productIds is not
            ' split or checked on this side.
            Me.GetProductFieldsAsync(userName, password, productIds, stateCode, countyCode, zipCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductFieldsAsync(ByVal userName As String, ByVal password As String, ByVal productIds As String, ByVal stateCode As String, ByVal countyCode As Integer, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetProductFieldsOperationCompleted Is Nothing) Then
                Me.GetProductFieldsOperationCompleted = AddressOf Me.OnGetProductFieldsOperationCompleted
            End If
            ' Six values, in GetProductFields order. countyCode, in fifth place, is boxed as an
            ' Integer, and zipCode stays text.
            Me.InvokeAsync("GetProductFields", New Object() {userName, password, productIds, stateCode, countyCode, zipCode}, Me.GetProductFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductFieldsCompletedEvent) Is Nothing) Then
                ' The cast holds because the delegate reaching this method was handed to
                ' InvokeAsync just above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductFieldsCompleted(Me, New GetProductFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFullAddress", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFullAddress(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String) As String
            ' All eight arguments are strings, so the state and county codes keep whatever leading
            ' zeros the caller gives them.
            Dim results() As Object = Me.Invoke("GetFullAddress", New Object() {userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber})
            ' The full address comes back as a single String, with no typed fields for its parts.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFullAddressAsync(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String)
            ' All eight String values pass straight through, so a misordered argument here is not
            ' caught when compiling.
            Me.GetFullAddressAsync(userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFullAddressAsync(ByVal userName As String, ByVal password As String, ByVal stateFIPS As String, ByVal countyFIPS As String, ByVal streetNumber As String, ByVal streetName As String, ByVal streetType As String, ByVal unitNumber As String, ByVal userState As Object)
            If (Me.GetFullAddressOperationCompleted Is Nothing) Then
                Me.GetFullAddressOperationCompleted = AddressOf Me.OnGetFullAddressOperationCompleted
            End If
            ' With eight slots of one type, streetNumber must stay fifth and streetName sixth. A
            ' swap compiles and sends each value under the other element name.
            Me.InvokeAsync("GetFullAddress", New Object() {userName, password, stateFIPS, countyFIPS, streetNumber, streetName, streetType, unitNumber}, Me.GetFullAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFullAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFullAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object is built only when a handler is attached, and it carries this
                ' call's userState back unchanged.
                RaiseEvent GetFullAddressCompleted(Me, New GetFullAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadOrder(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean) As String
            ' rclsXML is sent as a string, so the serializer escapes any markup in it as text
            ' instead of nesting it as elements. Both Boolean flags are value types and are always
            ' sent.
            Dim results() As Object = Me.Invoke("LoadOrder", New Object() {userName, password, rclsXML, submitIfNew, replaceExisting})
            ' The reply is a String whatever the two flags were, so it alone reports what the
            ' service did with them.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadOrderAsync(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean)
            ' Both flags are forwarded by position, so swapping submitIfNew and replaceExisting at
            ' a call site compiles and sends each under the other's name.
            Me.LoadOrderAsync(userName, password, rclsXML, submitIfNew, replaceExisting, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadOrderAsync(ByVal userName As String, ByVal password As String, ByVal rclsXML As String, ByVal submitIfNew As Boolean, ByVal replaceExisting As Boolean, ByVal userState As Object)
            If (Me.LoadOrderOperationCompleted Is Nothing) Then
                Me.LoadOrderOperationCompleted = AddressOf Me.OnLoadOrderOperationCompleted
            End If
            ' The two Booleans are boxed into the array after the XML text, in the same order as
            ' the blocking LoadOrder.
            Me.InvokeAsync("LoadOrder", New Object() {userName, password, rclsXML, submitIfNew, replaceExisting}, Me.LoadOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoadOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled LoadOrder call reaches handlers through this same line, with
                ' Cancelled set.
                RaiseEvent LoadOrderCompleted(Me, New LoadOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNewOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewOrder(ByVal userName As String, ByVal password As String, ByVal orderXml As String) As String
            ' orderXml is sent as escaped text, the same way rclsXML is in LoadOrder.
            Dim results() As Object = Me.Invoke("AddNewOrder", New Object() {userName, password, orderXml})
            ' The reply is a String; if results(0) is Nothing, the cast gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddNewOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderXml As String)
            ' Forwards the three arguments with Nothing as userState.
            Me.AddNewOrderAsync(userName, password, orderXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddNewOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderXml As String, ByVal userState As Object)
            If (Me.AddNewOrderOperationCompleted Is Nothing) Then
                Me.AddNewOrderOperationCompleted = AddressOf Me.OnAddNewOrderOperationCompleted
            End If
            ' The orderXml text is escaped again when InvokeAsync serializes this array, just as
            ' on the blocking path.
            Me.InvokeAsync("AddNewOrder", New Object() {userName, password, orderXml}, Me.AddNewOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddNewOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNewOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this client object, and the userState is whatever the longer
                ' AddNewOrderAsync overload received.
                RaiseEvent AddNewOrderCompleted(Me, New AddNewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrder(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String) As String
            ' This combines the Integer order id used by GetOrderById with the escaped XML string
            ' used by LoadOrder.
            Dim results() As Object = Me.Invoke("UpdateOrder", New Object() {userName, password, orderId, rclsXML})
            ' As with the other order calls, the service's answer comes back as one String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String)
            ' orderId goes through as an Integer, so text ids must be converted before this call.
            Me.UpdateOrderAsync(userName, password, orderId, rclsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderAsync(ByVal userName As String, ByVal password As String, ByVal orderId As Integer, ByVal rclsXML As String, ByVal userState As Object)
            If (Me.UpdateOrderOperationCompleted Is Nothing) Then
                Me.UpdateOrderOperationCompleted = AddressOf Me.OnUpdateOrderOperationCompleted
            End If
            ' The Integer orderId sits third and the XML text fourth; this must match
            ' UpdateOrder's parameter order for the element names to line up.
            Me.InvokeAsync("UpdateOrder", New Object() {userName, password, orderId, rclsXML}, Me.UpdateOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of UpdateOrderCompleted run only for calls made through
                ' UpdateOrderAsync, never for the blocking UpdateOrder.
                RaiseEvent UpdateOrderCompleted(Me, New UpdateOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RequestOrderUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestOrderUpdate(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest) As OrderUpdateResponse
            ' The request object is serialized from its public members. The reply is read back
            ' into an OrderUpdateResponse.
            Dim results() As Object = Me.Invoke("RequestOrderUpdate", New Object() {userName, password, request})
            ' The reply is cast to OrderUpdateResponse; Nothing passes through unchanged.
            Return CType(results(0),OrderUpdateResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestOrderUpdateAsync(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest)
            ' Forwards the request object itself along with Nothing as userState.
            Me.RequestOrderUpdateAsync(userName, password, request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestOrderUpdateAsync(ByVal userName As String, ByVal password As String, ByVal request As OrderUpdateRequest, ByVal userState As Object)
            If (Me.RequestOrderUpdateOperationCompleted Is Nothing) Then
                Me.RequestOrderUpdateOperationCompleted = AddressOf Me.OnRequestOrderUpdateOperationCompleted
            End If
            ' The request object travels in the array in the third slot, after the credentials,
            ' where RequestOrderUpdate expects it.
            Me.InvokeAsync("RequestOrderUpdate", New Object() {userName, password, request}, Me.RequestOrderUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestOrderUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestOrderUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The response object stays inside invokeArgs.Results; this method only forwards
                ' it.
                RaiseEvent RequestOrderUpdateCompleted(Me, New RequestOrderUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDataBinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte) As String
            ' fileData is sent as base64 text, so every 3 bytes become 4 characters: a
            ' 3,000,000-byte file becomes 4,000,000 characters in the request. The whole array is
            ' held in memory for the call. The async overloads use this method's attributes
            ' through the operation name, so they send the same encoding.
            Dim results() As Object = Me.Invoke("UpdateOrderDataBinary", New Object() {userName, password, orderGuid, fileData})
            ' The service's reply is a String, while the upload itself can be several times
            ' larger.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte)
            ' orderGuid is a Guid value type, so it cannot be left out. Some value goes with every
            ' call.
            Me.UpdateOrderDataBinaryAsync(userName, password, orderGuid, fileData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte, ByVal userState As Object)
            If (Me.UpdateOrderDataBinaryOperationCompleted Is Nothing) Then
                Me.UpdateOrderDataBinaryOperationCompleted = AddressOf Me.OnUpdateOrderDataBinaryOperationCompleted
            End If
            ' Base64 needs 4 × ceiling(n / 3) characters for n bytes, so 10 bytes take 16
            ' characters because padding fills the last group of four.
            Me.InvokeAsync("UpdateOrderDataBinary", New Object() {userName, password, orderGuid, fileData}, Me.UpdateOrderDataBinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDataBinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDataBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion of a large upload is reported here in the same way as a small lookup.
                RaiseEvent UpdateOrderDataBinaryCompleted(Me, New UpdateOrderDataBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelOrderDataBinary", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelOrderDataBinary(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte) As String
            ' This has the same parameters and encoding as UpdateOrderDataBinary; only the
            ' operation name differs, so swapping the two calls still compiles.
            Dim results() As Object = Me.Invoke("CancelOrderDataBinary", New Object() {userName, password, orderGuid, fileData})
            ' The reply is a String, in the same form as UpdateOrderDataBinary's.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte)
            ' Forwards the byte array with Nothing as userState. Pass a distinct state through the
            ' longer overload if a pending upload may need cancelling.
            Me.CancelOrderDataBinaryAsync(userName, password, orderGuid, fileData, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelOrderDataBinaryAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal fileData() As Byte, ByVal userState As Object)
            If (Me.CancelOrderDataBinaryOperationCompleted Is Nothing) Then
                Me.CancelOrderDataBinaryOperationCompleted = AddressOf Me.OnCancelOrderDataBinaryOperationCompleted
            End If
            ' The array matches UpdateOrderDataBinary's. Only the operation name string picks the
            ' server action, so it must stay CancelOrderDataBinary.
            Me.InvokeAsync("CancelOrderDataBinary", New Object() {userName, password, orderGuid, fileData}, Me.CancelOrderDataBinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelOrderDataBinaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelOrderDataBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CancelOrderDataBinaryCompleted, not the UpdateOrderDataBinary event,
                ' because each operation has its own callback.
                RaiseEvent CancelOrderDataBinaryCompleted(Me, New CancelOrderDataBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDocument(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal fileData() As Byte, ByVal isUpdate As Boolean) As String
            ' The file bytes go as base64, as in UpdateOrderDataBinary, together with the type,
            ' the name and an isUpdate flag that is always sent.
            Dim results() As Object = Me.Invoke("UpdateOrderDocument", New Object() {userName, password, orderGuid, documentType, fileName, fileData, isUpdate})
            ' The reply is one String whether isUpdate was true or false.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean)
            ' Forwards all seven values, with the Boolean isUpdate last before userState.
            Me.UpdateOrderDocumentAsync(userName, password, orderGuid, documentType, fileName, fileData, isUpdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDocumentAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal fileData() As Byte, ByVal isUpdate As Boolean, ByVal userState As Object)
            If (Me.UpdateOrderDocumentOperationCompleted Is Nothing) Then
                Me.UpdateOrderDocumentOperationCompleted = AddressOf Me.OnUpdateOrderDocumentOperationCompleted
            End If
            ' Seven values: fileData sixth and isUpdate seventh. A 1,500-byte file adds 2,000
            ' base64 characters to the request.
            Me.InvokeAsync("UpdateOrderDocument", New Object() {userName, password, orderGuid, documentType, fileName, fileData, isUpdate}, Me.UpdateOrderDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As for every operation here, no event fires for this call if no handler is
                ' attached when the reply is processed.
                RaiseEvent UpdateOrderDocumentCompleted(Me, New UpdateOrderDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateOrderDocumentUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrderDocumentUrl(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean) As String
            ' This matches UpdateOrderDocument except that a link string replaces the file bytes,
            ' so no base64 growth applies.
            Dim results() As Object = Me.Invoke("UpdateOrderDocumentUrl", New Object() {userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate})
            ' The reply is a String, just as for UpdateOrderDocument.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDocumentUrlAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean)
            ' documentUrl is forwarded as plain text; this client does not check that it parses as
            ' an address.
            Me.UpdateOrderDocumentUrlAsync(userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrderDocumentUrlAsync(ByVal userName As String, ByVal password As String, ByVal orderGuid As System.Guid, ByVal documentType As String, ByVal fileName As String, ByVal documentUrl As String, ByVal isUpdate As Boolean, ByVal userState As Object)
            If (Me.UpdateOrderDocumentUrlOperationCompleted Is Nothing) Then
                Me.UpdateOrderDocumentUrlOperationCompleted = AddressOf Me.OnUpdateOrderDocumentUrlOperationCompleted
            End If
            ' documentUrl takes the slot that fileData holds in UpdateOrderDocument, so switching
            ' between the two calls changes one argument, from bytes to text.
            Me.InvokeAsync("UpdateOrderDocumentUrl", New Object() {userName, password, orderGuid, documentType, fileName, documentUrl, isUpdate}, Me.UpdateOrderDocumentUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrderDocumentUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrderDocumentUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender and userState let a handler match this completion to the document
                ' call that started it.
                RaiseEvent UpdateOrderDocumentUrlCompleted(Me, New UpdateOrderDocumentUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStates(ByVal sessionId As String) As OptionItem()
            ' The list lookups from here through GetPropertyTypes take only a session id and
            ' return an OptionItem array.
            Dim results() As Object = Me.Invoke("GetStates", New Object() {sessionId})
            ' A Nothing reply gives a Nothing array, not an empty one, and a For Each over it
            ' throws NullReferenceException.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStatesAsync(ByVal sessionId As String)
            ' Only sessionId and a Nothing userState are passed on.
            Me.GetStatesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStatesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetStatesOperationCompleted Is Nothing) Then
                Me.GetStatesOperationCompleted = AddressOf Me.OnGetStatesOperationCompleted
            End If
            ' The single-element array holds only sessionId; this lookup sends no user name or
            ' password.
            Me.InvokeAsync("GetStates", New Object() {sessionId}, Me.GetStatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The OptionItem array stays inside the Results array handed to
                ' GetStatesCompletedEventArgs.
                RaiseEvent GetStatesCompleted(Me, New GetStatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCounties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCounties(ByVal sessionId As String, ByVal stateCode As String) As OptionItem()
            ' stateCode is passed as text next to the session id.
            Dim results() As Object = Me.Invoke("GetCounties", New Object() {sessionId, stateCode})
            ' The result is an OptionItem array, which is Nothing if results(0) is Nothing.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountiesAsync(ByVal sessionId As String, ByVal stateCode As String)
            ' Both String arguments keep their order when forwarded.
            Me.GetCountiesAsync(sessionId, stateCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountiesAsync(ByVal sessionId As String, ByVal stateCode As String, ByVal userState As Object)
            If (Me.GetCountiesOperationCompleted Is Nothing) Then
                Me.GetCountiesOperationCompleted = AddressOf Me.OnGetCountiesOperationCompleted
            End If
            ' sessionId first and stateCode second. Reversing them compiles, because both are
            ' String.
            Me.InvokeAsync("GetCounties", New Object() {sessionId, stateCode}, Me.GetCountiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires for each completed GetCountiesAsync call that has a handler attached.
                RaiseEvent GetCountiesCompleted(Me, New GetCountiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStreetTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStreetTypes(ByVal sessionId As String) As OptionItem()
            ' Same shape as GetStates: one sessionId goes in, and an OptionItem array comes back.
            Dim results() As Object = Me.Invoke("GetStreetTypes", New Object() {sessionId})
            ' As in GetStates, a Nothing reply casts to a Nothing array.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStreetTypesAsync(ByVal sessionId As String)
            Me.GetStreetTypesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStreetTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetStreetTypesOperationCompleted Is Nothing) Then
                Me.GetStreetTypesOperationCompleted = AddressOf Me.OnGetStreetTypesOperationCompleted
            End If
            ' The operation name is the only thing that sets this request apart from GetStates,
            ' since both arrays hold just the session id.
            Me.InvokeAsync("GetStreetTypes", New Object() {sessionId}, Me.GetStreetTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStreetTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStreetTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState from the longer GetStreetTypesAsync overload returns here
                ' unchanged.
                RaiseEvent GetStreetTypesCompleted(Me, New GetStreetTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnitTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnitTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetUnitTypes", New Object() {sessionId})
            ' The cast gives an OptionItem array, or Nothing when results(0) is Nothing.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnitTypesAsync(ByVal sessionId As String)
            Me.GetUnitTypesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnitTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetUnitTypesOperationCompleted Is Nothing) Then
                Me.GetUnitTypesOperationCompleted = AddressOf Me.OnGetUnitTypesOperationCompleted
            End If
            ' Only the session id is sent, the same as for the other one-argument lookups.
            Me.InvokeAsync("GetUnitTypes", New Object() {sessionId}, Me.GetUnitTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnitTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnitTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object is built only when a handler is attached, so an unobserved reply
                ' costs no allocation here.
                RaiseEvent GetUnitTypesCompleted(Me, New GetUnitTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTransactionTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionTypes(ByVal sessionId As String) As OptionItem()
            ' One session id goes in, and an OptionItem array comes back.
            Dim results() As Object = Me.Invoke("GetTransactionTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTransactionTypesAsync(ByVal sessionId As String)
            Me.GetTransactionTypesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTransactionTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetTransactionTypesOperationCompleted Is Nothing) Then
                Me.GetTransactionTypesOperationCompleted = AddressOf Me.OnGetTransactionTypesOperationCompleted
            End If
            ' The one-slot array and the operation name are all that set this request apart from
            ' its neighbouring lookups.
            Me.InvokeAsync("GetTransactionTypes", New Object() {sessionId}, Me.GetTransactionTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTransactionTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as received; nothing here retries a failed
                ' lookup.
                RaiseEvent GetTransactionTypesCompleted(Me, New GetTransactionTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLoanTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoanTypes(ByVal sessionId As String) As OptionItem()
            ' Same one-argument shape as GetStates and GetUnitTypes.
            Dim results() As Object = Me.Invoke("GetLoanTypes", New Object() {sessionId})
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLoanTypesAsync(ByVal sessionId As String)
            Me.GetLoanTypesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLoanTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetLoanTypesOperationCompleted Is Nothing) Then
                Me.GetLoanTypesOperationCompleted = AddressOf Me.OnGetLoanTypesOperationCompleted
            End If
            ' Sends only the session id under the GetLoanTypes action.
            Me.InvokeAsync("GetLoanTypes", New Object() {sessionId}, Me.GetLoanTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLoanTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLoanTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler attached after the reply has already been processed does not receive
                ' this completion.
                RaiseEvent GetLoanTypesCompleted(Me, New GetLoanTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPropertyTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPropertyTypes(ByVal sessionId As String) As OptionItem()
            Dim results() As Object = Me.Invoke("GetPropertyTypes", New Object() {sessionId})
            ' The cast returns an OptionItem array, or Nothing.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPropertyTypesAsync(ByVal sessionId As String)
            Me.GetPropertyTypesAsync(sessionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPropertyTypesAsync(ByVal sessionId As String, ByVal userState As Object)
            If (Me.GetPropertyTypesOperationCompleted Is Nothing) Then
                Me.GetPropertyTypesOperationCompleted = AddressOf Me.OnGetPropertyTypesOperationCompleted
            End If
            ' Sends the session id alone, like the six lookups before it.
            Me.InvokeAsync("GetPropertyTypes", New Object() {sessionId}, Me.GetPropertyTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPropertyTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPropertyTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires GetPropertyTypesCompleted with this client as sender.
                RaiseEvent GetPropertyTypesCompleted(Me, New GetPropertyTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDocumentTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentTypes(ByVal userName As String, ByVal password As String) As OptionItem()
            ' Unlike the nearby list lookups, this takes a user name and password instead of a
            ' session id.
            Dim results() As Object = Me.Invoke("GetDocumentTypes", New Object() {userName, password})
            ' The reply type matches the session-id lookups, so code that already handles those
            ' arrays handles this one too.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDocumentTypesAsync(ByVal userName As String, ByVal password As String)
            ' Forwards the two credentials with Nothing as userState.
            Me.GetDocumentTypesAsync(userName, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDocumentTypesAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDocumentTypesOperationCompleted Is Nothing) Then
                Me.GetDocumentTypesOperationCompleted = AddressOf Me.OnGetDocumentTypesOperationCompleted
            End If
            ' The credentials travel in the array in the same two slots as in the blocking call.
            Me.InvokeAsync("GetDocumentTypes", New Object() {userName, password}, Me.GetDocumentTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocumentTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only for GetDocumentTypesAsync calls, not for the blocking
                ' GetDocumentTypes.
                RaiseEvent GetDocumentTypesCompleted(Me, New GetDocumentTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetZipCodeAddress", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZipCodeAddress(ByVal sessionId As String, ByVal zipCode As String) As ZipCodeAddress
            ' zipCode is a String, so leading zeros survive; the same value held as an Integer
            ' would lose them.
            Dim results() As Object = Me.Invoke("GetZipCodeAddress", New Object() {sessionId, zipCode})
            ' ZipCodeAddress is a single object, unlike the OptionItem arrays of the other
            ' session-id lookups; Nothing passes through as Nothing.
            Return CType(results(0),ZipCodeAddress)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetZipCodeAddressAsync(ByVal sessionId As String, ByVal zipCode As String)
            ' zipCode is forwarded as text, so any leading zero reaches the async call unchanged.
            Me.GetZipCodeAddressAsync(sessionId, zipCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetZipCodeAddressAsync(ByVal sessionId As String, ByVal zipCode As String, ByVal userState As Object)
            If (Me.GetZipCodeAddressOperationCompleted Is Nothing) Then
                Me.GetZipCodeAddressOperationCompleted = AddressOf Me.OnGetZipCodeAddressOperationCompleted
            End If
            ' sessionId sits first and zipCode second, as in the blocking GetZipCodeAddress.
            Me.InvokeAsync("GetZipCodeAddress", New Object() {sessionId, zipCode}, Me.GetZipCodeAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetZipCodeAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZipCodeAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned ZipCodeAddress stays inside invokeArgs.Results and is not read
                ' here.
                RaiseEvent GetZipCodeAddressCompleted(Me, New GetZipCodeAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCourtHouses", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCourtHouses(ByVal requireAuth As String, ByVal stateCode As String) As OptionItem()
            ' requireAuth is a String, not a Boolean, and is sent exactly as given. This call
            ' takes neither a session id nor a password.
            Dim results() As Object = Me.Invoke("GetCourtHouses", New Object() {requireAuth, stateCode})
            ' The reply is an OptionItem array, in the same form as the state and county lookups.
            Return CType(results(0),OptionItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCourtHousesAsync(ByVal requireAuth As String, ByVal stateCode As String)
            ' Both String arguments pass through unchanged; requireAuth is not parsed here.
            Me.GetCourtHousesAsync(requireAuth, stateCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCourtHousesAsync(ByVal requireAuth As String, ByVal stateCode As String, ByVal userState As Object)
            If (Me.GetCourtHousesOperationCompleted Is Nothing) Then
                Me.GetCourtHousesOperationCompleted = AddressOf Me.OnGetCourtHousesOperationCompleted
            End If
            ' requireAuth leads the array. The text given is what the server receives, so "True",
            ' "true" and "1" reach it as three different values.
            Me.InvokeAsync("GetCourtHouses", New Object() {requireAuth, stateCode}, Me.GetCourtHousesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCourtHousesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCourtHousesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get this client as sender and the original userState back.
                RaiseEvent GetCourtHousesCompleted(Me, New GetCourtHousesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAimCompanies", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAimCompanies(ByVal userName As String, ByVal password As String, ByVal companyId As Integer) As AimCompanyInfo()
            ' companyId is an Integer here but a String in GetSessionId; callers moving the value
            ' between the two must convert it.
            Dim results() As Object = Me.Invoke("GetAimCompanies", New Object() {userName, password, companyId})
            ' The reply is an AimCompanyInfo array, or Nothing when results(0) is Nothing.
            Return CType(results(0),AimCompanyInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAimCompaniesAsync(ByVal userName As String, ByVal password As String, ByVal companyId As Integer)
            ' Forwards the Integer companyId with Nothing as userState.
            Me.GetAimCompaniesAsync(userName, password, companyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAimCompaniesAsync(ByVal userName As String, ByVal password As String, ByVal companyId As Integer, ByVal userState As Object)
            If (Me.GetAimCompaniesOperationCompleted Is Nothing) Then
                Me.GetAimCompaniesOperationCompleted = AddressOf Me.OnGetAimCompaniesOperationCompleted
            End If
            ' companyId is boxed as an Integer in the third slot, whereas GetSessionId puts its
            ' String companyId in the second.
            Me.InvokeAsync("GetAimCompanies", New Object() {userName, password, companyId}, Me.GetAimCompaniesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAimCompaniesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAimCompaniesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The AimCompanyInfo array stays inside the Results handed to the args class.
                RaiseEvent GetAimCompaniesCompleted(Me, New GetAimCompaniesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindAimOrderByFileNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAimOrderByFileNumber(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' customerGuid is a plain String, not a System.Guid like orderGuid elsewhere, so the
            ' client does not check its format before sending.
            Dim results() As Object = Me.Invoke("FindAimOrderByFileNumber", New Object() {userName, password, fileNumber, customerGuid})
            ' The order comes back as one String, in the same form as GetOrderByFileNumber's
            ' reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FindAimOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            ' fileNumber and customerGuid are both String, so a swap at the call site compiles.
            Me.FindAimOrderByFileNumberAsync(userName, password, fileNumber, customerGuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FindAimOrderByFileNumberAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.FindAimOrderByFileNumberOperationCompleted Is Nothing) Then
                Me.FindAimOrderByFileNumberOperationCompleted = AddressOf Me.OnFindAimOrderByFileNumberOperationCompleted
            End If
            ' Four String values, in the same order as the blocking call; customerGuid goes last.
            Me.InvokeAsync("FindAimOrderByFileNumber", New Object() {userName, password, fileNumber, customerGuid}, Me.FindAimOrderByFileNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAimOrderByFileNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAimOrderByFileNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FindAimOrderByFileNumberCompleted only; the ForAnyBranch operation has a
                ' separate event.
                RaiseEvent FindAimOrderByFileNumberCompleted(Me, New FindAimOrderByFileNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindAimOrderByFileNumberForAnyBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAimOrderByFileNumberForAnyBranch(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String) As String
            ' This has the same parameters as FindAimOrderByFileNumber, and only the operation
            ' name differs, so swapping the two calls compiles without warning.
            Dim results() As Object = Me.Invoke("FindAimOrderByFileNumberForAnyBranch", New Object() {userName, password, fileNumber, customerGuid})
            ' The reply is one String, in the same form as FindAimOrderByFileNumber's.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FindAimOrderByFileNumberForAnyBranchAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String)
            ' Forwards the four Strings with Nothing as userState.
            Me.FindAimOrderByFileNumberForAnyBranchAsync(userName, password, fileNumber, customerGuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FindAimOrderByFileNumberForAnyBranchAsync(ByVal userName As String, ByVal password As String, ByVal fileNumber As String, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted Is Nothing) Then
                Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted = AddressOf Me.OnFindAimOrderByFileNumberForAnyBranchOperationCompleted
            End If
            ' The same four-String array as FindAimOrderByFileNumber; only this operation name
            ' sends it to the ForAnyBranch action.
            Me.InvokeAsync("FindAimOrderByFileNumberForAnyBranch", New Object() {userName, password, fileNumber, customerGuid}, Me.FindAimOrderByFileNumberForAnyBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAimOrderByFileNumberForAnyBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAimOrderByFileNumberForAnyBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler subscribed only to FindAimOrderByFileNumberCompleted does not see this
                ' completion.
                RaiseEvent FindAimOrderByFileNumberForAnyBranchCompleted(Me, New FindAimOrderByFileNumberForAnyBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAimCustomerProducts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAimCustomerProducts(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String) As OptionGroupResult
            ' This takes GetCountyProducts' inputs plus customerGuid as a String and returns the
            ' same OptionGroupResult type.
            Dim results() As Object = Me.Invoke("GetAimCustomerProducts", New Object() {userName, password, stateCode, countyFips, customerGuid})
            ' The reply is cast to OptionGroupResult, the same type GetCountyProducts returns, so
            ' one piece of code can read both.
            Return CType(results(0),OptionGroupResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAimCustomerProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String)
            ' Forwards all five values with Nothing as userState.
            Me.GetAimCustomerProductsAsync(userName, password, stateCode, countyFips, customerGuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAimCustomerProductsAsync(ByVal userName As String, ByVal password As String, ByVal stateCode As String, ByVal countyFips As Integer, ByVal customerGuid As String, ByVal userState As Object)
            If (Me.GetAimCustomerProductsOperationCompleted Is Nothing) Then
                Me.GetAimCustomerProductsOperationCompleted = AddressOf Me.OnGetAimCustomerProductsOperationCompleted
            End If
            ' The Integer countyFips is boxed fourth and customerGuid goes fifth; the order must
            ' match GetAimCustomerProducts' parameters.
            Me.InvokeAsync("GetAimCustomerProducts", New Object() {userName, password, stateCode, countyFips, customerGuid}, Me.GetAimCustomerProductsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAimCustomerProductsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAimCustomerProductsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires GetAimCustomerProductsCompleted with this client as sender, as every
                ' completion callback in this class does.
                RaiseEvent GetAimCustomerProductsCompleted(Me, New GetAimCustomerProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This exposes the base CancelAsync on this class. It targets the pending call that
            ' was started with this same userState. A call cancelled this way reaches its handler
            ' through the same completion path, with Cancelled passed through.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rule. It returns true only
        ''' for an address that parses, whose host is localhost in any letter case and whose port is
        ''' 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty address counts as not local, so while the base address is still
            ' unset, the Url setter's first test fails without any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this constructor throw UriFormatException.
            ' That exception then comes out of the class constructor, or out of the Url setter
            ' whenever this check is reached for that value.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests passed, so the constructor and the Url setter treat this address as
                ' local.
                Return true
            End If
            ' Any other address that parses, including a remote host on a high port, is treated as
            ' not local.
            Return false
        End Function
    End Class
    
End Namespace
