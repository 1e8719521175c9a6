' Defines the XML-serializable request and response types exchanged with a SOAP web service, plus
' the event-argument types that deliver the results of its asynchronous calls. CPLInfo, AgentLogin
' and CPLForms are plain field-backed property bags. Their XmlType namespace attribute makes
' XmlSerializer read and write them as elements of the service's schema namespace. Each
' CompletedEventArgs class stores the raw object array from a finished call, together with any
' error, the cancellation flag and the caller's state object. Reading Result first rethrows a
' stored error or cancellation, then returns element zero cast to the operation's declared type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.pelvora.www
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Public Class CPLInfo
        
        ''' <summary>
        ''' Backing fields carry no logic of their own. XmlSerializer reaches them only through the
        ''' public properties below, so every value sent or received passes through those getters
        ''' and setters. Unset strings stay Nothing, and by default XmlSerializer writes no element
        ''' for a Nothing string.
        ''' </summary>
        Private agentfilenumberField As String
        
        Private stateField As String
        
        Private lettertypeField As String
        
        ''' <summary>
        ''' Date is a value type, so an issue date that is never set still holds Date.MinValue and
        ''' is serialized as that value rather than being left out.
        ''' </summary>
        Private issuedateField As Date
        
        Private buyerborrowerField As String
        
        Private sellerField As String
        
        Private additionalinfoField As String
        
        ''' <summary>
        ''' The three return flags default to False and are independent of each other; nothing in
        ''' this class stops a caller from setting more than one of them, or none.
        ''' </summary>
        Private returnPDFinResponseField As Boolean
        
        Private returnPDFinFTPField As Boolean
        
        Private returnPDFasLinkField As Boolean
        
        ''' <summary>
        ''' The FTP field names begin with a lowercase f while the matching properties are FTPHost,
        ''' FTPUsername and FTPPassword; only the property name affects the XML.
        ''' </summary>
        Private fTPHostField As String
        
        Private fTPUsernameField As String
        
        Private fTPPasswordField As String
        
        Private attorneynameField As String
        
        Private attorneyaddressField As String
        
        Private attorneycityField As String
        
        Private attorneystateField As String
        
        Private attorneyzipField As String
        
        '''<remarks/>
        Public Property agentfilenumber() As String
            Get
                ' XmlSerializer uses each public property name, case included, as the XML element
                ' name. Renaming a property such as agentfilenumber therefore changes the element
                ' the service receives, unless an XmlElement attribute restores the old name.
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
                ' Because Date is a structure, the getter hands back a copy; changing the returned
                ' value does not alter the stored issue date.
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
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Public Class AgentLogin
        
        ''' <summary>
        ''' AgentLogin holds only the two credential strings, which serialize as username and
        ''' password elements in the service namespace.
        ''' </summary>
        Private usernameField As String
        
        Private passwordField As String
        
        '''<remarks/>
        Public Property username() As String
            Get
                Return Me.usernameField
            End Get
            Set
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.pelvora.com/webservices/pelvora-web-service/")>  _
    Public Class CPLForms
        
        ''' <summary>
        ''' CPLForms wraps a single form name; the forms request delivers its result typed as an
        ''' array of these.
        ''' </summary>
        Private formnameField As String
        
        '''<remarks/>
        Public Property formname() As String
            Get
                Return Me.formnameField
            End Get
            Set
                Me.formnameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class testServicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the finished call; Result reads only element zero.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The Friend constructor limits creation to code in this assembly. The exception and
        ''' cancelled arguments go to the base class and decide whether Result throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws a TargetInvocationException wrapping the stored Error if the call failed,
                ' or an InvalidOperationException if it was cancelled, so element zero is read
                ' only after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' The value comes back untyped as Object, so callers must cast it themselves.
                ' Reading it assumes the array passed to the constructor holds at least one
                ' element.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RequestCPLFormsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as testServicesCompletedEventArgs; only the declared type of Result differs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CPLForms()
            Get
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if element zero is not a CPLForms array; a
                ' Nothing element passes through as Nothing.
                Return CType(Me.results(0),CPLForms())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RequestCPLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CPLResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' As with the forms result, any stored error or cancellation is raised first. The
                ' cast to CPLResponse then fails with InvalidCastException for any other
                ' non-Nothing type.
                Return CType(Me.results(0),CPLResponse)
            End Get
        End Property
    End Class
    
End Namespace
