' Client-side SOAP access to a remote web service, plus the XML-serializable classes it sends and
' receives. Each remote operation comes in three parts. A blocking function calls Invoke and casts
' element 0 of the result array. Two Async overloads call InvokeAsync with a callback delegate
' cached on first use. A private completion handler turns the framework's InvokeCompletedEventArgs
' into a typed Completed event. The shadowed Url and UseDefaultCredentials properties share one
' flag, so moving away from a localhost endpoint drops default credentials unless the caller chose
' them. The data classes are field-backed properties that XmlSerializer reads and writes by
' property name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.pelvora.staging
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="pelvora_web_serviceSoap", [Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class pelvora_web_service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for testServicesAsync. It stays Nothing until the first asynchronous
        ''' call, which creates it, and every later call reuses it. The five callback fields that
        ''' follow work the same way for their own operations.
        ''' </summary>
        Private testServicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestCPLFormsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestJacketFormsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestJacketOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddEndorsementtoJacketOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestCPLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set to True when a caller assigns UseDefaultCredentials through the shadowed property,
        ''' or when the constructor finds a non-local URL. While it is False, the Url setter may
        ''' turn default credentials off when the endpoint moves away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, so the address from
            ' application settings passes the same credential check as any later change.
            Me.Url = Global.valdaRex.My.MySettings.Default.ccWebServices_com_pelvora_staging_pelvora_web_service
            ' A localhost endpoint on port 1024 or higher gets default credentials turned on
            ' automatically. For example, a configured localhost address on port 8080 takes this
            ' branch, while the same host on port 80 takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the line above. The shadowed UseDefaultCredentials setter
                ' has just set the flag to True, and resetting it to False marks the choice as
                ' automatic, so a later switch to a remote Url can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the current credential setting counts as final, so later
                ' Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also withdraw default credentials
        ''' that were turned on only because the old address was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, the credentials were
                ' chosen automatically, and the new address is not local. Example: constructed
                ' with a localhost URL on port 8080 and then set to a remote host,
                ' UseDefaultCredentials becomes False. Had the caller set UseDefaultCredentials
                ' before the change, it would be kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so the explicit flag stays False. Going through the
                    ' shadowed property would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check reads the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment records the credential choice as
        ''' explicit, whether it comes from a caller or from the constructor.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor resets this flag to False, so after any caller assignment a
                ' Url change never alters the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event testServicesCompleted As testServicesCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestCPLFormsCompleted As RequestCPLFormsCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestJacketFormsCompleted As RequestJacketFormsCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestJacketCompleted As RequestJacketCompletedEventHandler
        
        '''<remarks/>
        Public Event AddEndorsementtoJacketCompleted As AddEndorsementtoJacketCompletedEventHandler
        
        '''<remarks/>
        Public Event RequestCPLCompleted As RequestCPLCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/testServices", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function testServices(ByVal yourname As String) As Object
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method's own name. The argument array must list the parameters in declared
            ' order. Because the parameter style is Wrapped, each parameter name also becomes its
            ' XML element name, so renaming one changes the message.
            Dim results() As Object = Me.Invoke("testServices", New Object() {yourname})
            ' The declared type is Object, so callers receive whatever the deserializer produced
            ' for the response element and must convert it themselves.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub testServicesAsync(ByVal yourname As String)
            ' Convenience overload that passes Nothing as the user state, so the Completed event
            ' reports Nothing in UserState.
            Me.testServicesAsync(yourname, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub testServicesAsync(ByVal yourname As String, ByVal userState As Object)
            ' The delegate is built once and cached, so all asynchronous testServices calls share
            ' one callback instance.
            If (Me.testServicesOperationCompleted Is Nothing) Then
                Me.testServicesOperationCompleted = AddressOf Me.OntestServicesOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call finishes, the base class posts an
            ' InvokeCompletedEventArgs to the cached callback through the synchronization context
            ' captured at this point, so in a UI application the callback runs on the calling
            ' thread.
            Me.InvokeAsync("testServices", New Object() {yourname}, Me.testServicesOperationCompleted, userState)
        End Sub
        
        Private Sub OntestServicesOperationCompleted(ByVal arg As Object)
            ' testServicesCompletedEvent is the hidden backing field of the event. When no handler
            ' is attached it is Nothing, and the outcome, including any error, is dropped without
            ' raising anything.
            If (Not (Me.testServicesCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands the callback an InvokeCompletedEventArgs; this cast fails with
                ' an exception if the argument has any other type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancellation flag and user state are passed on
                ' unchanged to the typed event arguments, and handlers run inside this callback.
                RaiseEvent testServicesCompleted(Me, New testServicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/RequestCPLForms", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestCPLForms(ByVal propertyState As String) As CPLForms()
            ' The single wrapped parameter carries the state string. The response element must
            ' deserialize to a CPLForms array, or the cast on the next line throws
            ' InvalidCastException.
            Dim results() As Object = Me.Invoke("RequestCPLForms", New Object() {propertyState})
            Return CType(results(0),CPLForms())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestCPLFormsAsync(ByVal propertyState As String)
            Me.RequestCPLFormsAsync(propertyState, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestCPLFormsAsync(ByVal propertyState As String, ByVal userState As Object)
            If (Me.RequestCPLFormsOperationCompleted Is Nothing) Then
                Me.RequestCPLFormsOperationCompleted = AddressOf Me.OnRequestCPLFormsOperationCompleted
            End If
            Me.InvokeAsync("RequestCPLForms", New Object() {propertyState}, Me.RequestCPLFormsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestCPLFormsOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestCPLFormsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestCPLFormsCompleted(Me, New RequestCPLFormsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/RequestJacketForms", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestJacketForms(ByVal propertyState As String, ByVal username As String, ByVal password As String) As JacketForms()
            ' The username and password travel as ordinary wrapped parameters in the message body,
            ' separate from the Credentials setting. The array order propertyState, username,
            ' password must match the signature.
            Dim results() As Object = Me.Invoke("RequestJacketForms", New Object() {propertyState, username, password})
            Return CType(results(0),JacketForms())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestJacketFormsAsync(ByVal propertyState As String, ByVal username As String, ByVal password As String)
            Me.RequestJacketFormsAsync(propertyState, username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestJacketFormsAsync(ByVal propertyState As String, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.RequestJacketFormsOperationCompleted Is Nothing) Then
                Me.RequestJacketFormsOperationCompleted = AddressOf Me.OnRequestJacketFormsOperationCompleted
            End If
            ' The argument order here must match the blocking call, because both map by position
            ' onto the same SOAP operation.
            Me.InvokeAsync("RequestJacketForms", New Object() {propertyState, username, password}, Me.RequestJacketFormsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestJacketFormsOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the call started still receive the event, because the
            ' backing field is checked only when the completion arrives.
            If (Not (Me.RequestJacketFormsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestJacketFormsCompleted(Me, New RequestJacketFormsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/RequestJacket", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestJacket(ByVal username As String, ByVal password As String, ByVal PolicyInfo As tblPolicy) As EWOrderResponse
            ' PolicyInfo is serialized as a nested element named after the parameter. Element 0 of
            ' the response is cast to EWOrderResponse.
            Dim results() As Object = Me.Invoke("RequestJacket", New Object() {username, password, PolicyInfo})
            Return CType(results(0),EWOrderResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestJacketAsync(ByVal username As String, ByVal password As String, ByVal PolicyInfo As tblPolicy)
            Me.RequestJacketAsync(username, password, PolicyInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestJacketAsync(ByVal username As String, ByVal password As String, ByVal PolicyInfo As tblPolicy, ByVal userState As Object)
            If (Me.RequestJacketOperationCompleted Is Nothing) Then
                Me.RequestJacketOperationCompleted = AddressOf Me.OnRequestJacketOperationCompleted
            End If
            Me.InvokeAsync("RequestJacket", New Object() {username, password, PolicyInfo}, Me.RequestJacketOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestJacketOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestJacketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestJacketCompleted(Me, New RequestJacketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/AddEndorsementtoJacket", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddEndorsementtoJacket(ByVal username As String, ByVal password As String, ByVal Endorsement As tblEndorsement) As EWOrderResponse
            ' Uses the same EWOrderResponse return type as RequestJacket, so code that reads the
            ' response data can serve both operations.
            Dim results() As Object = Me.Invoke("AddEndorsementtoJacket", New Object() {username, password, Endorsement})
            Return CType(results(0),EWOrderResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddEndorsementtoJacketAsync(ByVal username As String, ByVal password As String, ByVal Endorsement As tblEndorsement)
            Me.AddEndorsementtoJacketAsync(username, password, Endorsement, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddEndorsementtoJacketAsync(ByVal username As String, ByVal password As String, ByVal Endorsement As tblEndorsement, ByVal userState As Object)
            If (Me.AddEndorsementtoJacketOperationCompleted Is Nothing) Then
                Me.AddEndorsementtoJacketOperationCompleted = AddressOf Me.OnAddEndorsementtoJacketOperationCompleted
            End If
            ' Uses its own cached callback, so a pending RequestJacket call and an
            ' AddEndorsementtoJacket call raise separate events.
            Me.InvokeAsync("AddEndorsementtoJacket", New Object() {username, password, Endorsement}, Me.AddEndorsementtoJacketOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddEndorsementtoJacketOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddEndorsementtoJacketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddEndorsementtoJacketCompleted(Me, New AddEndorsementtoJacketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://staging.pelvora.com/webservices/pelvora-web-service/RequestCPL", RequestNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", ResponseNamespace:="http://staging.pelvora.com/webservices/pelvora-web-service/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestCPL(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo) As CPLResponse
            ' Unlike the other operations, the login arrives as an AgentLogin object rather than
            ' loose strings, and four objects make up the wrapped request in this order.
            Dim results() As Object = Me.Invoke("RequestCPL", New Object() {agentlogin, cplinfo, propertyinfo, lenderinfo})
            ' The result arrives as a CPLResponse, which carries the file bytes, a completion
            ' flag, response text and a separate FTP response string.
            Return CType(results(0),CPLResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RequestCPLAsync(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo)
            Me.RequestCPLAsync(agentlogin, cplinfo, propertyinfo, lenderinfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RequestCPLAsync(ByVal agentlogin As AgentLogin, ByVal cplinfo As CPLInfo, ByVal propertyinfo As propertyAddress, ByVal lenderinfo As LenderInfo, ByVal userState As Object)
            If (Me.RequestCPLOperationCompleted Is Nothing) Then
                Me.RequestCPLOperationCompleted = AddressOf Me.OnRequestCPLOperationCompleted
            End If
            ' The argument array must keep the same four-object order as RequestCPL above.
            Me.InvokeAsync("RequestCPL", New Object() {agentlogin, cplinfo, propertyinfo, lenderinfo}, Me.RequestCPLOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestCPLOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, nothing is raised when no RequestCPLCompleted handler is
            ' attached.
            If (Not (Me.RequestCPLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestCPLCompleted(Me, New RequestCPLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call whose user state is the same object that was
            ' passed to one of the Async overloads. The behavior comes entirely from the base
            ' class.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an endpoint as local only when its host name is localhost, compared without
        ''' regard to case, and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here, before the Uri constructor, which would otherwise throw
            ' ArgumentNullException.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here, so any Url assigned
            ' to this class must be absolute.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: a localhost address on port 8080 gives Port 8080 and a matching host, so
            ' the result is True. The same host with no explicit port reports the scheme default,
            ' 80 or 443, so the result is False. A loopback IP address also gives False, because
            ' only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class CPLResponse
        
        ''' <summary>
        ''' The base64Binary data type makes XmlSerializer decode the element's base64 text into
        ''' these bytes. The field stays Nothing when the response has no such element.
        ''' </summary>
        Private cplfileField() As Byte
        
        ''' <summary>
        ''' Boolean defaults to False, so a response without this element reads as not complete.
        ''' </summary>
        Private cplcompleteField As Boolean
        
        Private cplresponsetextField As String
        
        ''' <summary>
        ''' This is kept apart from cplresponsetext, so a caller can read the FTP outcome separately
        ''' from the general response text.
        ''' </summary>
        Private cplftpresponseField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property cplfile() As Byte()
            Get
                Return Me.cplfileField
            End Get
            Set
                Me.cplfileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplcomplete() As Boolean
            Get
                Return Me.cplcompleteField
            End Get
            Set
                Me.cplcompleteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplresponsetext() As String
            Get
                Return Me.cplresponsetextField
            End Get
            Set
                Me.cplresponsetextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cplftpresponse() As String
            Get
                Return Me.cplftpresponseField
            End Get
            Set
                Me.cplftpresponseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class LenderInfo
        
        ''' <summary>
        ''' Every LenderInfo property maps to an XML element of the same name. A String left unset
        ''' stays Nothing, and XmlSerializer leaves that element out of the request.
        ''' </summary>
        Private nameField As String
        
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
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class propertyAddress
        
        ''' <summary>
        ''' This class resembles the address part of LenderInfo but uses line1 instead of address.
        ''' Element names follow property names, so the two classes are not interchangeable on the
        ''' wire.
        ''' </summary>
        Private line1Field As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private zipField As String
        
        '''<remarks/>
        Public Property line1() As String
            Get
                Return Me.line1Field
            End Get
            Set
                Me.line1Field = value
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
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class CPLInfo
        
        Private agentfilenumberField As String
        
        Private stateField As String
        
        Private lettertypeField As String
        
        ''' <summary>
        ''' Date is a value type with no Specified companion, so issuedate is written on every
        ''' request. If never set, it goes out as Date.MinValue.
        ''' </summary>
        Private issuedateField As Date
        
        Private buyerborrowerField As String
        
        Private sellerField As String
        
        Private additionalinfoField As String
        
        ''' <summary>
        ''' These three Boolean flags also lack Specified companions. Each is sent as true or false
        ''' on every request and defaults to False when not set.
        ''' </summary>
        Private returnPDFinResponseField As Boolean
        
        Private returnPDFinFTPField As Boolean
        
        Private returnPDFasLinkField As Boolean
        
        ''' <summary>
        ''' The FTP fields begin with fTP while their properties begin with FTP. XmlSerializer takes
        ''' element names from the property names, so the FTP spelling is what reaches the wire.
        ''' </summary>
        Private fTPHostField As String
        
        Private fTPUsernameField As String
        
        Private fTPPasswordField As String
        
        ''' <summary>
        ''' The five attorney fields are plain strings. Any that stay Nothing are omitted from the
        ''' serialized CPLInfo element.
        ''' </summary>
        Private attorneynameField As String
        
        Private attorneyaddressField As String
        
        Private attorneycityField As String
        
        Private attorneystateField As String
        
        Private attorneyzipField As String
        
        '''<remarks/>
        Public Property agentfilenumber() As String
            Get
                Return Me.agentfilenumberField
            End Get
            Set
                Me.agentfilenumberField = value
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
        Public Property lettertype() As String
            Get
                Return Me.lettertypeField
            End Get
            Set
                Me.lettertypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property issuedate() As Date
            Get
                ' Returns the stored value as is, with no time zone conversion in this class. How
                ' the time zone is written depends on the DateTime Kind the caller supplied.
                Return Me.issuedateField
            End Get
            Set
                Me.issuedateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property buyerborrower() As String
            Get
                Return Me.buyerborrowerField
            End Get
            Set
                Me.buyerborrowerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property seller() As String
            Get
                Return Me.sellerField
            End Get
            Set
                Me.sellerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property additionalinfo() As String
            Get
                Return Me.additionalinfoField
            End Get
            Set
                Me.additionalinfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property returnPDFinResponse() As Boolean
            Get
                Return Me.returnPDFinResponseField
            End Get
            Set
                Me.returnPDFinResponseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property returnPDFinFTP() As Boolean
            Get
                Return Me.returnPDFinFTPField
            End Get
            Set
                Me.returnPDFinFTPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property returnPDFasLink() As Boolean
            Get
                Return Me.returnPDFasLinkField
            End Get
            Set
                Me.returnPDFasLinkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FTPHost() As String
            Get
                Return Me.fTPHostField
            End Get
            Set
                Me.fTPHostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FTPUsername() As String
            Get
                Return Me.fTPUsernameField
            End Get
            Set
                Me.fTPUsernameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FTPPassword() As String
            Get
                Return Me.fTPPasswordField
            End Get
            Set
                Me.fTPPasswordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attorneyname() As String
            Get
                Return Me.attorneynameField
            End Get
            Set
                Me.attorneynameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attorneyaddress() As String
            Get
                Return Me.attorneyaddressField
            End Get
            Set
                Me.attorneyaddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attorneycity() As String
            Get
                Return Me.attorneycityField
            End Get
            Set
                Me.attorneycityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attorneystate() As String
            Get
                Return Me.attorneystateField
            End Get
            Set
                Me.attorneystateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attorneyzip() As String
            Get
                Return Me.attorneyzipField
            End Get
            Set
                Me.attorneyzipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://staging.pelvora.com/webservices/pelvora-web-service/")>  _
    Partial Public Class AgentLogin
        
        ''' <summary>
        ''' Passed as the agentlogin parameter of RequestCPL, so these two values serialize as child
        ''' elements inside that wrapped element.
        ''' </summary>
        Private usernameField As String
        
        Private passwordField As String
        
        '''<remarks/>
        Public Property username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                ' Plain assignment with no validation. A Nothing value simply leaves the element
                ' out of the request.
                Me.usernameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
End Namespace
