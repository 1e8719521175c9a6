' Declares the WCF service contract for the atoms service. Every operation is request-reply: the
' Action and ReplyAction strings on its attribute match each request to its reply. Each operation
' is declared twice, once blocking and once returning a Task, and the pair shares one Action, so
' it is a single operation on the wire and a caller may use either form. The operations fall into
' these groups: test calls, token exchange, parameterless Stub calls, role and membership
' maintenance keyed by a user ID string, and reads and writes on atoms keyed by ID. Option Strict
' Off lets this file compile with implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace WCFAtoms
    
    ''' <summary>
    ''' ConfigurationName is the name an endpoint's contract setting in configuration must use to
    ''' find this interface, so renaming it without also changing the configuration leaves that
    ''' endpoint unbound. The attribute gives no Namespace, so the action strings below all sit
    ''' under the WCF default namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WCFAtoms.IWCFAtoms")>  _
    Public Interface IWCFAtoms
        
        ''' <summary>
        ''' Takes no input and returns a string, so a call exercises the whole request-reply path
        ''' with nothing to serialize on the way in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/stubber", ReplyAction:="http://tempuri.org/IWCFAtoms/stubberResponse")>  _
        Function stubber() As String
        
        ''' <summary>
        ''' The Task-returning form repeats the blocking form's Action and ReplyAction exactly. WCF
        ''' drops the Async suffix and treats the two methods as one operation, so their attributes
        ''' must stay identical or the contract is rejected when the channel is built.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/stubber", ReplyAction:="http://tempuri.org/IWCFAtoms/stubberResponse")>  _
        Function stubberAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The Action must match the one the service dispatches on character for character,
        ''' including the leading underscore that is also part of the method name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_VersionGet", ReplyAction:="http://tempuri.org/IWCFAtoms/_VersionGetResponse")>  _
        Function _VersionGet() As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_VersionGet", ReplyAction:="http://tempuri.org/IWCFAtoms/_VersionGetResponse")>  _
        Function _VersionGetAsync() As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Sends msg and gets one string back; a Nothing msg is sent as a nil element, so the
        ''' service sees a null string, not an empty one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_Echo", ReplyAction:="http://tempuri.org/IWCFAtoms/_EchoResponse")>  _
        Function _Echo(ByVal msg As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_Echo", ReplyAction:="http://tempuri.org/IWCFAtoms/_EchoResponse")>  _
        Function _EchoAsync(ByVal msg As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' The user name and password travel as ordinary body parameters beside the msToken, so
        ''' whatever protects them in transit is set by the binding, not by this contract. The
        ''' returned msToken is a new object deserialized from the reply, so any change the service
        ''' makes is visible only on the return value, never on the token the caller passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_Tokenize", ReplyAction:="http://tempuri.org/IWCFAtoms/_TokenizeResponse")>  _
        Function _Tokenize(ByVal WebServiceUser As String, ByVal WebServicePassword As String, ByVal token As msToken) As msToken
        
        ''' <summary>
        ''' Awaiting this Task yields that same freshly deserialized msToken; the argument object is
        ''' still left as it was.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/_Tokenize", ReplyAction:="http://tempuri.org/IWCFAtoms/_TokenizeResponse")>  _
        Function _TokenizeAsync(ByVal WebServiceUser As String, ByVal WebServicePassword As String, ByVal token As msToken) As System.Threading.Tasks.Task(Of msToken)
        
        ''' <summary>
        ''' The parameterless Stub operations each return one data type and take nothing. Naming a
        ''' type as a return value here makes it part of this contract, so the serializer and the
        ''' published metadata know its shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenAtoms", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenAtomsResponse")>  _
        Function StubMSTokenAtoms() As msTokenAtoms
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenAtoms", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenAtomsResponse")>  _
        Function StubMSTokenAtomsAsync() As System.Threading.Tasks.Task(Of msTokenAtoms)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenClient", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenClientResponse")>  _
        Function StubMSTokenClient() As msTokenClient
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenClient", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenClientResponse")>  _
        Function StubMSTokenClientAsync() As System.Threading.Tasks.Task(Of msTokenClient)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenMaster", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenMasterResponse")>  _
        Function StubMSTokenMaster() As msTokenMaster
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenMaster", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenMasterResponse")>  _
        Function StubMSTokenMasterAsync() As System.Threading.Tasks.Task(Of msTokenMaster)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenStrings", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenStringsResponse")>  _
        Function StubMSTokenStrings() As msTokenStrings
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenStrings", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenStringsResponse")>  _
        Function StubMSTokenStringsAsync() As System.Threading.Tasks.Task(Of msTokenStrings)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenRolesResponse")>  _
        Function StubMSTokenRoles() As msTokenRoles
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenRolesResponse")>  _
        Function StubMSTokenRolesAsync() As System.Threading.Tasks.Task(Of msTokenRoles)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenPairs", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenPairsResponse")>  _
        Function StubMSTokenPairs() As msTokenPairs
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenPairs", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenPairsResponse")>  _
        Function StubMSTokenPairsAsync() As System.Threading.Tasks.Task(Of msTokenPairs)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenUILetterRequest", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenUILetterRequestResponse")>  _
        Function StubMSTokenUILetterRequest() As msTokenUILetterRequest
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenUILetterRequest", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenUILetterRequestResponse")>  _
        Function StubMSTokenUILetterRequestAsync() As System.Threading.Tasks.Task(Of msTokenUILetterRequest)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenUIField", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenUIFieldResponse")>  _
        Function StubMSTokenUIField() As msTokenUIField
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenUIField", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenUIFieldResponse")>  _
        Function StubMSTokenUIFieldAsync() As System.Threading.Tasks.Task(Of msTokenUIField)
        
        ''' <summary>
        ''' Like the other Stub calls, this one takes no arguments; its return type is the only one
        ''' in this group whose name does not start with msToken.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubCCLettersAndPairs", ReplyAction:="http://tempuri.org/IWCFAtoms/StubCCLettersAndPairsResponse")>  _
        Function StubCCLettersAndPairs() As ccLettersAndPairs
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubCCLettersAndPairs", ReplyAction:="http://tempuri.org/IWCFAtoms/StubCCLettersAndPairsResponse")>  _
        Function StubCCLettersAndPairsAsync() As System.Threading.Tasks.Task(Of ccLettersAndPairs)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenJALROVIOJacket", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenJALROVIOJacketResponse")>  _
        Function StubMSTokenJALROVIOJacket() As msTokenJALROVIOJacket
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/StubMSTokenJALROVIOJacket", ReplyAction:="http://tempuri.org/IWCFAtoms/StubMSTokenJALROVIOJacketResponse")>  _
        Function StubMSTokenJALROVIOJacketAsync() As System.Threading.Tasks.Task(Of msTokenJALROVIOJacket)
        
        ''' <summary>
        ''' The whole RoleNames array goes in one request, so adding several roles costs one round
        ''' trip. The Boolean reply is the only outcome the caller receives; what True or False
        ''' means is decided by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/AddRolestoUser", ReplyAction:="http://tempuri.org/IWCFAtoms/AddRolestoUserResponse")>  _
        Function AddRolestoUser(ByVal UserID As String, ByVal RoleNames() As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/AddRolestoUser", ReplyAction:="http://tempuri.org/IWCFAtoms/AddRolestoUserResponse")>  _
        Function AddRolestoUserAsync(ByVal UserID As String, ByVal RoleNames() As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes exactly the same arguments as AddRolestoUser, a user ID string and an array of
        ''' role names, and also reports back only a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveRolesFromUser", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveRolesFromUserResponse")>  _
        Function RemoveRolesFromUser(ByVal UserID As String, ByVal RoleNames() As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveRolesFromUser", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveRolesFromUserResponse")>  _
        Function RemoveRolesFromUserAsync(ByVal UserID As String, ByVal RoleNames() As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Needs only the user ID, with no role list; the same kind of user ID string is used by
        ''' the other role and membership operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveAllRolesFromUser", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveAllRolesFromUserResponse")>  _
        Function RemoveAllRolesFromUser(ByVal UserID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveAllRolesFromUser", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveAllRolesFromUserResponse")>  _
        Function RemoveAllRolesFromUserAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Declared as a Sub, but it is not one-way: the attribute carries a ReplyAction and
        ''' IsOneWay is not set. The caller therefore still waits for an empty reply, and a fault
        ''' raised by the service surfaces as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveUserFromASPNETMembership", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveUserFromASPNETMembershipResponse")>  _
        Sub RemoveUserFromASPNETMembership(ByVal UserID As String)
        
        ''' <summary>
        ''' The Task form of a Sub operation is a plain Task with no result; awaiting it waits for
        ''' the empty reply and rethrows any fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/RemoveUserFromASPNETMembership", ReplyAction:="http://tempuri.org/IWCFAtoms/RemoveUserFromASPNETMembershipResponse")>  _
        Function RemoveUserFromASPNETMembershipAsync(ByVal UserID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Like _Tokenize, the new password is an ordinary string in the message body. As a
        ''' request-reply Sub, a normal return only means the service replied; there is no status
        ''' value to check.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdatePasswordForASPNETMembership", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdatePasswordForASPNETMembershipResponse")>  _
        Sub UpdatePasswordForASPNETMembership(ByVal UserID As String, ByVal Pwd As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdatePasswordForASPNETMembership", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdatePasswordForASPNETMembershipResponse")>  _
        Function UpdatePasswordForASPNETMembershipAsync(ByVal UserID As String, ByVal Pwd As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Returns an array of aspnet_Roles; when there are no roles the reply may arrive as a
        ''' zero-length array or as Nothing, depending on what the service sends, so callers should
        ''' handle both.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAllRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAllRolesResponse")>  _
        Function GetAllRoles() As aspnet_Roles()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAllRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAllRolesResponse")>  _
        Function GetAllRolesAsync() As System.Threading.Tasks.Task(Of aspnet_Roles())
        
        ''' <summary>
        ''' Takes only the user ID string and answers with a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/doesUserExistInUsersInRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/doesUserExistInUsersInRolesResponse")>  _
        Function doesUserExistInUsersInRoles(ByVal UserID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/doesUserExistInUsersInRoles", ReplyAction:="http://tempuri.org/IWCFAtoms/doesUserExistInUsersInRolesResponse")>  _
        Function doesUserExistInUsersInRolesAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Takes an atom ID and its parent ID as Guids and returns a Long. Those inputs and that
        ''' output have the same types as the first three parameters of DeleteAtom, so this result
        ''' can be passed straight in as pSequence.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/getSequenceNumberByAtomID", ReplyAction:="http://tempuri.org/IWCFAtoms/getSequenceNumberByAtomIDResponse")>  _
        Function getSequenceNumberByAtomID(ByVal atomID As System.Guid, ByVal parentID As System.Guid) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/getSequenceNumberByAtomID", ReplyAction:="http://tempuri.org/IWCFAtoms/getSequenceNumberByAtomIDResponse")>  _
        Function getSequenceNumberByAtomIDAsync(ByVal atomID As System.Guid, ByVal parentID As System.Guid) As System.Threading.Tasks.Task(Of Long)
        
        ''' <summary>
        ''' The atom is named by three values together: the atom ID, the parent ID and the sequence
        ''' number. The Boolean reply is the only report of the outcome.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/DeleteAtom", ReplyAction:="http://tempuri.org/IWCFAtoms/DeleteAtomResponse")>  _
        Function DeleteAtom(ByVal AtomID As System.Guid, ByVal ParentId As System.Guid, ByVal pSequence As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/DeleteAtom", ReplyAction:="http://tempuri.org/IWCFAtoms/DeleteAtomResponse")>  _
        Function DeleteAtomAsync(ByVal AtomID As System.Guid, ByVal ParentId As System.Guid, ByVal pSequence As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        ''' <summary>
        ''' Unlike DeleteAtom, this operation identifies the atom by a string, not a Guid. A caller
        ''' holding a Guid must turn it into text in a form the service can parse. The XML comes
        ''' back as one string, not a parsed document.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAtomVXML", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAtomVXMLResponse")>  _
        Function GetAtomVXML(ByVal AtomID As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAtomVXML", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAtomVXMLResponse")>  _
        Function GetAtomVXMLAsync(ByVal AtomID As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Uses the same string key as GetAtomVXML, and the XML is sent as a string, so the caller
        ''' must serialize it before the call. It is request-reply with no return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdateAtomVXML", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdateAtomVXMLResponse")>  _
        Sub UpdateAtomVXML(ByVal AtomID As String, ByVal vXML As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdateAtomVXML", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdateAtomVXMLResponse")>  _
        Function UpdateAtomVXMLAsync(ByVal AtomID As String, ByVal vXML As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Takes a string named action rather than a numeric value. The contract does not say which
        ''' strings are accepted; that rule lives in the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdateAtomVFloat", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdateAtomVFloatResponse")>  _
        Sub UpdateAtomVFloat(ByVal AtomID As String, ByVal action As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/UpdateAtomVFloat", ReplyAction:="http://tempuri.org/IWCFAtoms/UpdateAtomVFloatResponse")>  _
        Function UpdateAtomVFloatAsync(ByVal AtomID As String, ByVal action As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Uses the same kind of string key as GetAtomVXML but returns an array of strings rather
        ''' than a single one. The number and order of the elements are set by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAtomVXMLForCCLink", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAtomVXMLForCCLinkResponse")>  _
        Function GetAtomVXMLForCCLink(ByVal AtomID As String) As String()
        
        ''' <summary>
        ''' The Task form yields the same string array once the reply arrives; an empty or Nothing
        ''' array has to be handled here just as in the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IWCFAtoms/GetAtomVXMLForCCLink", ReplyAction:="http://tempuri.org/IWCFAtoms/GetAtomVXMLForCCLinkResponse")>  _
        Function GetAtomVXMLForCCLinkAsync(ByVal AtomID As String) As System.Threading.Tasks.Task(Of String())
    End Interface
    
End Namespace
