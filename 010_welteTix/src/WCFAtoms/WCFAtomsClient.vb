' A client proxy for the IWCFAtoms service contract, built on the WCF ClientBase class, through
' which callers reach the remote operations as ordinary method calls. The constructors choose an
' endpoint from configuration, a configured name with an overriding address, or an explicit
' binding and address. Every operation method hands its arguments unchanged to MyBase.Channel and
' returns whatever the service replies, so no value is checked or altered on this side. Each
' operation comes as a blocking method and a Task-returning Async twin that send the same request.
Option Strict On
Option Explicit On


Namespace WCFAtoms
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these one-line forwarders, so breakpoints
    ''' meant for request handling belong in the service or in the endpoint behaviors, not here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WCFAtomsClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.WCFAtoms.IWCFAtoms)
        Implements welteTix.WCFAtoms.IWCFAtoms
        
        ''' <summary>
        ''' With no name given, ClientBase looks up the only client endpoint in configuration for
        ''' the IWCFAtoms contract and throws InvalidOperationException if it finds none or more
        ''' than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName must match the name of a client endpoint element in
        ''' configuration; its binding, address and configured behaviors are all loaded from that
        ''' element.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
            ' Of the five constructors, only this one attaches ccLink.OffTheFormsContext to the
            ' endpoint, so clients built any other way run without it. It works only because it is
            ' added here, before the first operation call opens the channel, since a WCF channel
            ' factory takes no new behaviors once open.
            Endpoint.Behaviors.Add(New ccLink.OffTheFormsContext)
        End Sub
        
        ''' <summary>
        ''' The string remoteAddress replaces the address in the named endpoint element, while
        ''' binding and behaviors still come from configuration, so one element can serve several
        ''' hosts.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress can also carry identity and headers
        ''' along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' No configuration file is read here, so the caller's binding and address must match the
        ''' service, and any behaviors must be added to Endpoint.Behaviors before the first call.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Returns the service's string unchanged. The first access to MyBase.Channel creates the
        ''' channel, and the first call through it opens the connection, so communication errors can
        ''' surface on any first call and not in the constructor.
        ''' </summary>
        Public Function stubber() As String Implements welteTix.WCFAtoms.IWCFAtoms.stubber
            Return MyBase.Channel.stubber
        End Function
        
        ''' <summary>
        ''' The returned Task completes when the reply arrives, and a communication or fault
        ''' exception is rethrown when the Task is awaited, not at this line.
        ''' </summary>
        Public Function stubberAsync() As System.Threading.Tasks.Task(Of String) Implements welteTix.WCFAtoms.IWCFAtoms.stubberAsync
            Return MyBase.Channel.stubberAsync
        End Function
        
        ''' <summary>
        ''' Returns the string the service reports for this operation; nothing is cached, so each
        ''' call makes a new round trip.
        ''' </summary>
        Public Function _VersionGet() As String Implements welteTix.WCFAtoms.IWCFAtoms._VersionGet
            Return MyBase.Channel._VersionGet
        End Function
        
        Public Function _VersionGetAsync() As System.Threading.Tasks.Task(Of String) Implements welteTix.WCFAtoms.IWCFAtoms._VersionGetAsync
            Return MyBase.Channel._VersionGetAsync
        End Function
        
        ''' <summary>
        ''' msg is sent as the single message argument and the reply string is returned as received;
        ''' equality with msg is up to the service.
        ''' </summary>
        Public Function _Echo(ByVal msg As String) As String Implements welteTix.WCFAtoms.IWCFAtoms._Echo
            Return MyBase.Channel._Echo(msg)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of _Echo, sending the same request.
        ''' </summary>
        Public Function _EchoAsync(ByVal msg As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.WCFAtoms.IWCFAtoms._EchoAsync
            Return MyBase.Channel._EchoAsync(msg)
        End Function
        
        ''' <summary>
        ''' The user name, password and token travel in the request message, and their protection on
        ''' the wire depends only on the binding and security settings of the endpoint. The msToken
        ''' that comes back is deserialized from the reply, so callers must use the return value
        ''' rather than expect the token they passed to be updated in place.
        ''' </summary>
        Public Function _Tokenize(ByVal WebServiceUser As String, ByVal WebServicePassword As String, ByVal token As welteTix.WCFAtoms.msToken) As welteTix.WCFAtoms.msToken Implements welteTix.WCFAtoms.IWCFAtoms._Tokenize
            Return MyBase.Channel._Tokenize(WebServiceUser, WebServicePassword, token)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of _Tokenize, with the same credentials and the same rule of reading
        ''' the result from the completed Task.
        ''' </summary>
        Public Function _TokenizeAsync(ByVal WebServiceUser As String, ByVal WebServicePassword As String, ByVal token As welteTix.WCFAtoms.msToken) As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msToken) Implements welteTix.WCFAtoms.IWCFAtoms._TokenizeAsync
            Return MyBase.Channel._TokenizeAsync(WebServiceUser, WebServicePassword, token)
        End Function
        
        ''' <summary>
        ''' This and each following Stub operation take no arguments and return one instance of a
        ''' contract data type deserialized from the reply, with whatever field values the service
        ''' fills in.
        ''' </summary>
        Public Function StubMSTokenAtoms() As welteTix.WCFAtoms.msTokenAtoms Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenAtoms
            Return MyBase.Channel.StubMSTokenAtoms
        End Function
        
        Public Function StubMSTokenAtomsAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenAtoms) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenAtomsAsync
            Return MyBase.Channel.StubMSTokenAtomsAsync
        End Function
        
        ''' <summary>
        ''' Returns one msTokenClient as built by the service; the client adds no defaults of its
        ''' own.
        ''' </summary>
        Public Function StubMSTokenClient() As welteTix.WCFAtoms.msTokenClient Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenClient
            Return MyBase.Channel.StubMSTokenClient
        End Function
        
        Public Function StubMSTokenClientAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenClient) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenClientAsync
            Return MyBase.Channel.StubMSTokenClientAsync
        End Function
        
        Public Function StubMSTokenMaster() As welteTix.WCFAtoms.msTokenMaster Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenMaster
            Return MyBase.Channel.StubMSTokenMaster
        End Function
        
        Public Function StubMSTokenMasterAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenMaster) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenMasterAsync
            Return MyBase.Channel.StubMSTokenMasterAsync
        End Function
        
        ''' <summary>
        ''' Returns one msTokenStrings instance, with the same no-argument pattern as the other Stub
        ''' operations.
        ''' </summary>
        Public Function StubMSTokenStrings() As welteTix.WCFAtoms.msTokenStrings Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenStrings
            Return MyBase.Channel.StubMSTokenStrings
        End Function
        
        Public Function StubMSTokenStringsAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenStrings) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenStringsAsync
            Return MyBase.Channel.StubMSTokenStringsAsync
        End Function
        
        Public Function StubMSTokenRoles() As welteTix.WCFAtoms.msTokenRoles Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenRoles
            Return MyBase.Channel.StubMSTokenRoles
        End Function
        
        Public Function StubMSTokenRolesAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenRoles) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenRolesAsync
            Return MyBase.Channel.StubMSTokenRolesAsync
        End Function
        
        ''' <summary>
        ''' Returns one msTokenPairs instance from the service.
        ''' </summary>
        Public Function StubMSTokenPairs() As welteTix.WCFAtoms.msTokenPairs Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenPairs
            Return MyBase.Channel.StubMSTokenPairs
        End Function
        
        Public Function StubMSTokenPairsAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenPairs) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenPairsAsync
            Return MyBase.Channel.StubMSTokenPairsAsync
        End Function
        
        Public Function StubMSTokenUILetterRequest() As welteTix.WCFAtoms.msTokenUILetterRequest Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenUILetterRequest
            Return MyBase.Channel.StubMSTokenUILetterRequest
        End Function
        
        Public Function StubMSTokenUILetterRequestAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenUILetterRequest) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenUILetterRequestAsync
            Return MyBase.Channel.StubMSTokenUILetterRequestAsync
        End Function
        
        Public Function StubMSTokenUIField() As welteTix.WCFAtoms.msTokenUIField Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenUIField
            Return MyBase.Channel.StubMSTokenUIField
        End Function
        
        Public Function StubMSTokenUIFieldAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenUIField) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenUIFieldAsync
            Return MyBase.Channel.StubMSTokenUIFieldAsync
        End Function
        
        ''' <summary>
        ''' Returns one ccLettersAndPairs instance; this Stub operation has a cc type rather than an
        ''' msToken type.
        ''' </summary>
        Public Function StubCCLettersAndPairs() As welteTix.WCFAtoms.ccLettersAndPairs Implements welteTix.WCFAtoms.IWCFAtoms.StubCCLettersAndPairs
            Return MyBase.Channel.StubCCLettersAndPairs
        End Function
        
        Public Function StubCCLettersAndPairsAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.ccLettersAndPairs) Implements welteTix.WCFAtoms.IWCFAtoms.StubCCLettersAndPairsAsync
            Return MyBase.Channel.StubCCLettersAndPairsAsync
        End Function
        
        ''' <summary>
        ''' Returns one msTokenJALROVIOJacket instance from the service.
        ''' </summary>
        Public Function StubMSTokenJALROVIOJacket() As welteTix.WCFAtoms.msTokenJALROVIOJacket Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenJALROVIOJacket
            Return MyBase.Channel.StubMSTokenJALROVIOJacket
        End Function
        
        Public Function StubMSTokenJALROVIOJacketAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.msTokenJALROVIOJacket) Implements welteTix.WCFAtoms.IWCFAtoms.StubMSTokenJALROVIOJacketAsync
            Return MyBase.Channel.StubMSTokenJALROVIOJacketAsync
        End Function
        
        ''' <summary>
        ''' The whole RoleNames array is serialized into one request, so a Nothing or empty array is
        ''' passed on as is. The Boolean is the service's verdict, and a False return is separate
        ''' from a thrown communication error.
        ''' </summary>
        Public Function AddRolestoUser(ByVal UserID As String, ByVal RoleNames() As String) As Boolean Implements welteTix.WCFAtoms.IWCFAtoms.AddRolestoUser
            Return MyBase.Channel.AddRolestoUser(UserID, RoleNames)
        End Function
        
        Public Function AddRolestoUserAsync(ByVal UserID As String, ByVal RoleNames() As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.WCFAtoms.IWCFAtoms.AddRolestoUserAsync
            Return MyBase.Channel.AddRolestoUserAsync(UserID, RoleNames)
        End Function
        
        ''' <summary>
        ''' Same request shape as AddRolestoUser; the service decides which of the named roles it
        ''' removes and what the Boolean reports.
        ''' </summary>
        Public Function RemoveRolesFromUser(ByVal UserID As String, ByVal RoleNames() As String) As Boolean Implements welteTix.WCFAtoms.IWCFAtoms.RemoveRolesFromUser
            Return MyBase.Channel.RemoveRolesFromUser(UserID, RoleNames)
        End Function
        
        Public Function RemoveRolesFromUserAsync(ByVal UserID As String, ByVal RoleNames() As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.WCFAtoms.IWCFAtoms.RemoveRolesFromUserAsync
            Return MyBase.Channel.RemoveRolesFromUserAsync(UserID, RoleNames)
        End Function
        
        ''' <summary>
        ''' Sends only the UserID; the role list to clear is worked out on the service side.
        ''' </summary>
        Public Function RemoveAllRolesFromUser(ByVal UserID As String) As Boolean Implements welteTix.WCFAtoms.IWCFAtoms.RemoveAllRolesFromUser
            Return MyBase.Channel.RemoveAllRolesFromUser(UserID)
        End Function
        
        Public Function RemoveAllRolesFromUserAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.WCFAtoms.IWCFAtoms.RemoveAllRolesFromUserAsync
            Return MyBase.Channel.RemoveAllRolesFromUserAsync(UserID)
        End Function
        
        ''' <summary>
        ''' A Sub operation, so success is silent and any failure reaches the caller only as an
        ''' exception.
        ''' </summary>
        Public Sub RemoveUserFromASPNETMembership(ByVal UserID As String) Implements welteTix.WCFAtoms.IWCFAtoms.RemoveUserFromASPNETMembership
            MyBase.Channel.RemoveUserFromASPNETMembership(UserID)
        End Sub
        
        Public Function RemoveUserFromASPNETMembershipAsync(ByVal UserID As String) As System.Threading.Tasks.Task Implements welteTix.WCFAtoms.IWCFAtoms.RemoveUserFromASPNETMembershipAsync
            Return MyBase.Channel.RemoveUserFromASPNETMembershipAsync(UserID)
        End Function
        
        ''' <summary>
        ''' Pwd is sent as given; there is no hashing or checking of it here, and like other Sub
        ''' operations success has no return value to inspect.
        ''' </summary>
        Public Sub UpdatePasswordForASPNETMembership(ByVal UserID As String, ByVal Pwd As String) Implements welteTix.WCFAtoms.IWCFAtoms.UpdatePasswordForASPNETMembership
            MyBase.Channel.UpdatePasswordForASPNETMembership(UserID, Pwd)
        End Sub
        
        ''' <summary>
        ''' The non-generic Task carries no result; awaiting it is the only way to learn whether the
        ''' update failed.
        ''' </summary>
        Public Function UpdatePasswordForASPNETMembershipAsync(ByVal UserID As String, ByVal Pwd As String) As System.Threading.Tasks.Task Implements welteTix.WCFAtoms.IWCFAtoms.UpdatePasswordForASPNETMembershipAsync
            Return MyBase.Channel.UpdatePasswordForASPNETMembershipAsync(UserID, Pwd)
        End Function
        
        ''' <summary>
        ''' Returns an array of aspnet_Roles deserialized from the reply; callers should allow for
        ''' an empty array.
        ''' </summary>
        Public Function GetAllRoles() As welteTix.WCFAtoms.aspnet_Roles() Implements welteTix.WCFAtoms.IWCFAtoms.GetAllRoles
            Return MyBase.Channel.GetAllRoles
        End Function
        
        Public Function GetAllRolesAsync() As System.Threading.Tasks.Task(Of welteTix.WCFAtoms.aspnet_Roles()) Implements welteTix.WCFAtoms.IWCFAtoms.GetAllRolesAsync
            Return MyBase.Channel.GetAllRolesAsync
        End Function
        
        ''' <summary>
        ''' Returns True or False from the service's lookup of UserID; nothing is looked up on the
        ''' client.
        ''' </summary>
        Public Function doesUserExistInUsersInRoles(ByVal UserID As String) As Boolean Implements welteTix.WCFAtoms.IWCFAtoms.doesUserExistInUsersInRoles
            Return MyBase.Channel.doesUserExistInUsersInRoles(UserID)
        End Function
        
        Public Function doesUserExistInUsersInRolesAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.WCFAtoms.IWCFAtoms.doesUserExistInUsersInRolesAsync
            Return MyBase.Channel.doesUserExistInUsersInRolesAsync(UserID)
        End Function
        
        ''' <summary>
        ''' Takes the atom and its parent as a Guid pair and returns a Long, the same type
        ''' DeleteAtom takes as pSequence for the same pair of Guids.
        ''' </summary>
        Public Function getSequenceNumberByAtomID(ByVal atomID As System.Guid, ByVal parentID As System.Guid) As Long Implements welteTix.WCFAtoms.IWCFAtoms.getSequenceNumberByAtomID
            Return MyBase.Channel.getSequenceNumberByAtomID(atomID, parentID)
        End Function
        
        Public Function getSequenceNumberByAtomIDAsync(ByVal atomID As System.Guid, ByVal parentID As System.Guid) As System.Threading.Tasks.Task(Of Long) Implements welteTix.WCFAtoms.IWCFAtoms.getSequenceNumberByAtomIDAsync
            Return MyBase.Channel.getSequenceNumberByAtomIDAsync(atomID, parentID)
        End Function
        
        ''' <summary>
        ''' All three values are sent unchanged and the Boolean is whatever the service reports
        ''' about the delete.
        ''' </summary>
        Public Function DeleteAtom(ByVal AtomID As System.Guid, ByVal ParentId As System.Guid, ByVal pSequence As Long) As Boolean Implements welteTix.WCFAtoms.IWCFAtoms.DeleteAtom
            Return MyBase.Channel.DeleteAtom(AtomID, ParentId, pSequence)
        End Function
        
        Public Function DeleteAtomAsync(ByVal AtomID As System.Guid, ByVal ParentId As System.Guid, ByVal pSequence As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.WCFAtoms.IWCFAtoms.DeleteAtomAsync
            Return MyBase.Channel.DeleteAtomAsync(AtomID, ParentId, pSequence)
        End Function
        
        ''' <summary>
        ''' Unlike DeleteAtom, the VXML operations take AtomID as a String, so a caller holding a
        ''' Guid must convert it with ToString before calling.
        ''' </summary>
        Public Function GetAtomVXML(ByVal AtomID As String) As String Implements welteTix.WCFAtoms.IWCFAtoms.GetAtomVXML
            Return MyBase.Channel.GetAtomVXML(AtomID)
        End Function
        
        Public Function GetAtomVXMLAsync(ByVal AtomID As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.WCFAtoms.IWCFAtoms.GetAtomVXMLAsync
            Return MyBase.Channel.GetAtomVXMLAsync(AtomID)
        End Function
        
        ''' <summary>
        ''' Sends the whole vXML string as one argument; with no reply value, success is known only
        ''' by the absence of an exception.
        ''' </summary>
        Public Sub UpdateAtomVXML(ByVal AtomID As String, ByVal vXML As String) Implements welteTix.WCFAtoms.IWCFAtoms.UpdateAtomVXML
            MyBase.Channel.UpdateAtomVXML(AtomID, vXML)
        End Sub
        
        Public Function UpdateAtomVXMLAsync(ByVal AtomID As String, ByVal vXML As String) As System.Threading.Tasks.Task Implements welteTix.WCFAtoms.IWCFAtoms.UpdateAtomVXMLAsync
            Return MyBase.Channel.UpdateAtomVXMLAsync(AtomID, vXML)
        End Function
        
        ''' <summary>
        ''' action is sent as plain text; which values the service accepts is decided on the service
        ''' side.
        ''' </summary>
        Public Sub UpdateAtomVFloat(ByVal AtomID As String, ByVal action As String) Implements welteTix.WCFAtoms.IWCFAtoms.UpdateAtomVFloat
            MyBase.Channel.UpdateAtomVFloat(AtomID, action)
        End Sub
        
        Public Function UpdateAtomVFloatAsync(ByVal AtomID As String, ByVal action As String) As System.Threading.Tasks.Task Implements welteTix.WCFAtoms.IWCFAtoms.UpdateAtomVFloatAsync
            Return MyBase.Channel.UpdateAtomVFloatAsync(AtomID, action)
        End Function
        
        ''' <summary>
        ''' Returns a String array for the atom, not the single string that GetAtomVXML returns, so
        ''' callers must index into the result.
        ''' </summary>
        Public Function GetAtomVXMLForCCLink(ByVal AtomID As String) As String() Implements welteTix.WCFAtoms.IWCFAtoms.GetAtomVXMLForCCLink
            Return MyBase.Channel.GetAtomVXMLForCCLink(AtomID)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetAtomVXMLForCCLink, with the array delivered in the completed
        ''' Task.
        ''' </summary>
        Public Function GetAtomVXMLForCCLinkAsync(ByVal AtomID As String) As System.Threading.Tasks.Task(Of String()) Implements welteTix.WCFAtoms.IWCFAtoms.GetAtomVXMLForCCLinkAsync
            Return MyBase.Channel.GetAtomVXMLForCCLinkAsync(AtomID)
        End Function
    End Class
End Namespace
