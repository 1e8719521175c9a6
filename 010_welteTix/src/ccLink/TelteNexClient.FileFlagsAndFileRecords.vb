Option Strict On
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' Every member of this client forwards its arguments unchanged to ClientBase.Channel.
        ''' Nothing is validated, trimmed, parsed or defaulted on this side, so empty strings,
        ''' Nothing, zero or negative ids all reach the service exactly as given. needByDate in
        ''' particular stays text, so its format is whatever the caller supplies. Async members
        ''' return the channel's Task as is. If a call faults, the ClientBase channel enters the
        ''' Faulted state, and this instance cannot make further calls until it is aborted and
        ''' replaced.
        ''' </summary>
        Public Function SaveSurveyOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean, ByVal propAddress As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SaveSurveyOrderWithPropertyAddressForACCMasterIDAsync
            ' Twelve of the fourteen arguments are Strings, and nine of them sit side by side from
            ' orderID to surveyRequestContent, so any two can be swapped and still compile;
            ' putting userEmail where partner belongs, for example, sends the address as the
            ' partner name. propAddress is the one argument the payment-tracking calls below do
            ' not have.
            Return MyBase.Channel.SaveSurveyOrderWithPropertyAddressForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote, propAddress)
        End Function
        
        ''' <summary>
        ''' The synchronous form blocks the calling thread until the reply arrives or the binding's
        ''' send timeout expires. The parameter list matches the survey order call position for
        ''' position, including surveyRequestContent and isQuote.
        ''' </summary>
        Public Function SavePaymentTrackingOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.SavePaymentTrackingOrderForACCMasterID
            ' The Boolean is the service's reply; when the call itself cannot complete, for
            ' example on a send timeout or a broken connection, the channel throws instead, so
            ' False and an exception reach the caller by different routes and need separate
            ' handling.
            Return MyBase.Channel.SavePaymentTrackingOrderForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote)
        End Function
        
        ''' <summary>
        ''' This asynchronous form takes the same thirteen arguments as the blocking one and yields
        ''' the same Boolean once awaited.
        ''' </summary>
        Public Function SavePaymentTrackingOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SavePaymentTrackingOrderForACCMasterIDAsync
            ' Calling both this and the blocking form for one order sends two separate requests;
            ' nothing here joins or deduplicates them.
            Return MyBase.Channel.SavePaymentTrackingOrderForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, surveyRequestContent, isQuote)
        End Function
        
        ''' <summary>
        ''' Both counts go out in one call, and this side puts no range check on either.
        ''' </summary>
        Public Function addNumberOfDeedMortgageDefaultPagesByClientID(ByVal ClientID As Integer, ByVal numOfDeeds As Integer, ByVal numOfMortgages As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.addNumberOfDeedMortgageDefaultPagesByClientID
            ' numOfDeeds and numOfMortgages are adjacent Integers, so a wrong order compiles: (7,
            ' 2, 5) sends 2 deeds and 5 mortgages for client 7, while (7, 5, 2) sends the reverse
            ' with no warning.
            Return MyBase.Channel.addNumberOfDeedMortgageDefaultPagesByClientID(ClientID, numOfDeeds, numOfMortgages)
        End Function
        
        ''' <summary>
        ''' Same three Integers as the blocking form; awaiting the Task yields the service's
        ''' Boolean.
        ''' </summary>
        Public Function addNumberOfDeedMortgageDefaultPagesByClientIDAsync(ByVal ClientID As Integer, ByVal numOfDeeds As Integer, ByVal numOfMortgages As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.addNumberOfDeedMortgageDefaultPagesByClientIDAsync
            Return MyBase.Channel.addNumberOfDeedMortgageDefaultPagesByClientIDAsync(ClientID, numOfDeeds, numOfMortgages)
        End Function
        
        ''' <summary>
        ''' Deeds and mortgages are set together in one call above but read back through two
        ''' separate calls, each costing its own round trip.
        ''' </summary>
        Public Function GetNumberOfDeedDefaultPagesByClientID(ByVal ClientID As Integer) As Integer Implements welteTix.ccLink.ITelteNex.GetNumberOfDeedDefaultPagesByClientID
            ' The result is a plain Integer, so there is no Nothing case to test; whatever the
            ' service reports for a client with no setting arrives as a number.
            Return MyBase.Channel.GetNumberOfDeedDefaultPagesByClientID(ClientID)
        End Function
        
        ''' <summary>
        ''' The Task yields the same Integer the blocking call returns.
        ''' </summary>
        Public Function GetNumberOfDeedDefaultPagesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetNumberOfDeedDefaultPagesByClientIDAsync
            Return MyBase.Channel.GetNumberOfDeedDefaultPagesByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Mortgage counterpart to the deed read, keyed by the same ClientID alone; reading both
        ''' counts therefore takes two requests.
        ''' </summary>
        Public Function GetNumberOfMortgageDefaultPagesByClientID(ByVal ClientID As Integer) As Integer Implements welteTix.ccLink.ITelteNex.GetNumberOfMortgageDefaultPagesByClientID
            Return MyBase.Channel.GetNumberOfMortgageDefaultPagesByClientID(ClientID)
        End Function
        
        ''' <summary>
        ''' Awaiting this Task gives the same Integer as the blocking mortgage read.
        ''' </summary>
        Public Function GetNumberOfMortgageDefaultPagesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer) Implements welteTix.ccLink.ITelteNex.GetNumberOfMortgageDefaultPagesByClientIDAsync
            Return MyBase.Channel.GetNumberOfMortgageDefaultPagesByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Make and Remove for each of the three file kinds here (informant, informant lite, base)
        ''' all take ccMasterID then ClientID, so a set and its undo use identical arguments.
        ''' </summary>
        Public Function MakeAFileAsInformantFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.MakeAFileAsInformantFile
            ' The Boolean reply is the only outcome reported; the proxy does not read the flag
            ' back to confirm it.
            Return MyBase.Channel.MakeAFileAsInformantFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Awaiting the Task gives the same Boolean as the blocking call.
        ''' </summary>
        Public Function MakeAFileAsInformantFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.MakeAFileAsInformantFileAsync
            Return MyBase.Channel.MakeAFileAsInformantFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Lite variant with the same ccMasterID, ClientID pair as the full informant call; the two
        ''' are separate operations, so calling one sends nothing for the other.
        ''' </summary>
        Public Function MakeAFileAsInformantLiteFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.MakeAFileAsInformantLiteFile
            Return MyBase.Channel.MakeAFileAsInformantLiteFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the lite call, with the same two arguments.
        ''' </summary>
        Public Function MakeAFileAsInformantLiteFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.MakeAFileAsInformantLiteFileAsync
            Return MyBase.Channel.MakeAFileAsInformantLiteFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Undo of MakeAFileAsInformantFile, with the same argument order, so a value pair kept
        ''' from the set call can be reused as is.
        ''' </summary>
        Public Function RemoveAFileAsInformantFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.RemoveAFileAsInformantFile
            Return MyBase.Channel.RemoveAFileAsInformantFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous undo of the informant flag; the Task yields the reply Boolean.
        ''' </summary>
        Public Function RemoveAFileAsInformantFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.RemoveAFileAsInformantFileAsync
            Return MyBase.Channel.RemoveAFileAsInformantFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Undo of MakeAFileAsInformantLiteFile, with the same ccMasterID, ClientID order.
        ''' </summary>
        Public Function RemoveAFileAsInformantLiteFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.RemoveAFileAsInformantLiteFile
            Return MyBase.Channel.RemoveAFileAsInformantLiteFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous undo of the lite flag, same arguments.
        ''' </summary>
        Public Function RemoveAFileAsInformantLiteFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.RemoveAFileAsInformantLiteFileAsync
            Return MyBase.Channel.RemoveAFileAsInformantLiteFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Base-file flag set, keyed the same way as the informant calls.
        ''' </summary>
        Public Function MakeAFileAsBaseFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.MakeAFileAsBaseFile
            Return MyBase.Channel.MakeAFileAsBaseFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Asynchronous base-file set; awaiting yields the reply Boolean.
        ''' </summary>
        Public Function MakeAFileAsBaseFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.MakeAFileAsBaseFileAsync
            Return MyBase.Channel.MakeAFileAsBaseFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Undo of MakeAFileAsBaseFile with the same two arguments.
        ''' </summary>
        Public Function RemoveAFileAsBaseFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.RemoveAFileAsBaseFile
            Return MyBase.Channel.RemoveAFileAsBaseFile(ccMasterID, ClientID)
        End Function
        
        Public Function RemoveAFileAsBaseFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.RemoveAFileAsBaseFileAsync
            Return MyBase.Channel.RemoveAFileAsBaseFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' The key is an Integer id plus a type string, not the Long ccMasterID used by most calls.
        ''' Under Option Strict On a Long will not narrow to this parameter implicitly, so a
        ''' ccMasterID needs an explicit conversion to be passed here.
        ''' </summary>
        Public Function ToggleFileHasBeenBilled(ByVal id As Integer, ByVal type As String) As Boolean Implements welteTix.ccLink.ITelteNex.ToggleFileHasBeenBilled
            ' No target state is sent, only id and type, so the caller cannot say which billed
            ' value it wants; a call retried after an uncertain failure goes out as a second
            ' request carrying the same two values.
            Return MyBase.Channel.ToggleFileHasBeenBilled(id, type)
        End Function
        
        ''' <summary>
        ''' The async form sends the same id and type; awaiting yields the reply Boolean.
        ''' </summary>
        Public Function ToggleFileHasBeenBilledAsync(ByVal id As Integer, ByVal type As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.ToggleFileHasBeenBilledAsync
            Return MyBase.Channel.ToggleFileHasBeenBilledAsync(id, type)
        End Function
        
        ''' <summary>
        ''' id and clientID are both Integer, so swapping them compiles without complaint.
        ''' </summary>
        Public Function ToggleInformantFileAsBilledByIDandClientID(ByVal id As Integer, ByVal clientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.ToggleInformantFileAsBilledByIDandClientID
            ' A worked swap: meaning id 15 for client 8 but calling (8, 15) sends id 8 for client
            ' 15, and nothing on this side can notice.
            Return MyBase.Channel.ToggleInformantFileAsBilledByIDandClientID(id, clientID)
        End Function
        
        ''' <summary>
        ''' Same two Integers as the blocking form, so the same swap risk applies.
        ''' </summary>
        Public Function ToggleInformantFileAsBilledByIDandClientIDAsync(ByVal id As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.ToggleInformantFileAsBilledByIDandClientIDAsync
            Return MyBase.Channel.ToggleInformantFileAsBilledByIDandClientIDAsync(id, clientID)
        End Function
        
        ''' <summary>
        ''' Only the Long ccMasterID is sent; unlike the neighbouring billing calls, there is no
        ''' ClientID.
        ''' </summary>
        Public Function ToggleFileIsBilledToClient(ByVal ccmasterID As Long) As Boolean Implements welteTix.ccLink.ITelteNex.ToggleFileIsBilledToClient
            ' A Long ccmasterID obtained from another call passes straight through here with no
            ' conversion.
            Return MyBase.Channel.ToggleFileIsBilledToClient(ccmasterID)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the single Long argument.
        ''' </summary>
        Public Function ToggleFileIsBilledToClientAsync(ByVal ccmasterID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.ToggleFileIsBilledToClientAsync
            Return MyBase.Channel.ToggleFileIsBilledToClientAsync(ccmasterID)
        End Function
        
        ''' <summary>
        ''' status is a Boolean sent as given, so the same method is used for both values of the
        ''' flag.
        ''' </summary>
        Public Function MakeFileReadyForInformantBilling(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal status As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.MakeFileReadyForInformantBilling
            ' For example, (3400, 12, True) and (3400, 12, False) send the same file and client
            ' with opposite flag values, whereas the Toggle calls above carry no value at all.
            Return MyBase.Channel.MakeFileReadyForInformantBilling(ccMasterID, ClientID, status)
        End Function
        
        ''' <summary>
        ''' Same three arguments; the Boolean status is sent exactly as passed.
        ''' </summary>
        Public Function MakeFileReadyForInformantBillingAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.MakeFileReadyForInformantBillingAsync
            Return MyBase.Channel.MakeFileReadyForInformantBillingAsync(ccMasterID, ClientID, status)
        End Function
        
        ''' <summary>
        ''' informantType and userEmail are plain strings that pass through unchecked.
        ''' </summary>
        Public Function RecordFileReadyForInformantBilling(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal informantType As String, ByVal userEmail As String) As Boolean Implements welteTix.ccLink.ITelteNex.RecordFileReadyForInformantBilling
            ' Same ccMasterID, ClientID order as MakeFileReadyForInformantBilling, but with two
            ' Strings instead of a Boolean; informantType and userEmail are adjacent Strings and
            ' swap without a compile error.
            Return MyBase.Channel.RecordFileReadyForInformantBilling(ccMasterID, ClientID, informantType, userEmail)
        End Function
        
        ''' <summary>
        ''' Asynchronous form; both Strings go out exactly as given.
        ''' </summary>
        Public Function RecordFileReadyForInformantBillingAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal informantType As String, ByVal userEmail As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.RecordFileReadyForInformantBillingAsync
            Return MyBase.Channel.RecordFileReadyForInformantBillingAsync(ccMasterID, ClientID, informantType, userEmail)
        End Function
        
        ''' <summary>
        ''' The argument order here is ClientID then CCMasterID, the reverse of the informant and
        ''' billing calls above. An Integer placed in the Long slot widens silently under Option
        ''' Strict On. So a swapped call only fails to compile when a Long lands in the Integer
        ''' slot, and two Integer variables can be swapped with no error.
        ''' </summary>
        Public Function SetDatafileCallstatus(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal dataFileCallStatus As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.SetDatafileCallstatus
            ' A worked case: with Integer variables clientId = 12 and fileId = 3400, calling
            ' (fileId, clientId, True) compiles and sends ClientID 3400 and CCMasterID 12.
            Return MyBase.Channel.SetDatafileCallstatus(ClientID, CCMasterID, dataFileCallStatus)
        End Function
        
        ''' <summary>
        ''' Same three arguments in the same ClientID-first order.
        ''' </summary>
        Public Function SetDatafileCallstatusAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal dataFileCallStatus As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SetDatafileCallstatusAsync
            Return MyBase.Channel.SetDatafileCallstatusAsync(ClientID, CCMasterID, dataFileCallStatus)
        End Function
        
        Public Function GetDatafileCallstatus(ByVal ClientID As Integer, ByVal CCMasterID As Long) As Boolean Implements welteTix.ccLink.ITelteNex.GetDatafileCallstatus
            ' Reads with the same ClientID, CCMasterID order as SetDatafileCallstatus, so one
            ' argument pair serves both; the result is a plain Boolean with no unset case.
            Return MyBase.Channel.GetDatafileCallstatus(ClientID, CCMasterID)
        End Function
        
        ''' <summary>
        ''' Awaiting yields the same Boolean as the blocking read.
        ''' </summary>
        Public Function GetDatafileCallstatusAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.GetDatafileCallstatusAsync
            Return MyBase.Channel.GetDatafileCallstatusAsync(ClientID, CCMasterID)
        End Function
        
        ''' <summary>
        ''' This overload has no response id. SetTblTitlePartnerResponseStatusForThatResponse below
        ''' adds a Long responseId to narrow the update.
        ''' </summary>
        Public Function SetTblTitlePartnerResponseStatus(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean) As Boolean Implements welteTix.ccLink.ITelteNex.SetTblTitlePartnerResponseStatus
            ' orderID and partner are both Strings with the two ids between them, and status is a
            ' Boolean; the first four parameters match InsertTitlePartnerResponse further down in
            ' order and type.
            Return MyBase.Channel.SetTblTitlePartnerResponseStatus(orderID, ccmasterid, clientid, partner, status)
        End Function
        
        ''' <summary>
        ''' Same five arguments; awaiting gives the reply Boolean.
        ''' </summary>
        Public Function SetTblTitlePartnerResponseStatusAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SetTblTitlePartnerResponseStatusAsync
            Return MyBase.Channel.SetTblTitlePartnerResponseStatusAsync(orderID, ccmasterid, clientid, partner, status)
        End Function
        
        ''' <summary>
        ''' This takes the same arguments as SetTblTitlePartnerResponseStatus plus a Long responseId
        ''' in the last position.
        ''' </summary>
        Public Function SetTblTitlePartnerResponseStatusForThatResponse(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean, ByVal responseId As Long) As Boolean Implements welteTix.ccLink.ITelteNex.SetTblTitlePartnerResponseStatusForThatResponse
            ' ccmasterid and responseId are both Long, so swapping them compiles; meaning file
            ' 3400 and response 51 but passing them the other way sends file 51 and response 3400.
            Return MyBase.Channel.SetTblTitlePartnerResponseStatusForThatResponse(orderID, ccmasterid, clientid, partner, status, responseId)
        End Function
        
        ''' <summary>
        ''' Same six arguments as the blocking form.
        ''' </summary>
        Public Function SetTblTitlePartnerResponseStatusForThatResponseAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean, ByVal responseId As Long) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.SetTblTitlePartnerResponseStatusForThatResponseAsync
            Return MyBase.Channel.SetTblTitlePartnerResponseStatusForThatResponseAsync(orderID, ccmasterid, clientid, partner, status, responseId)
        End Function
        
        Public Function UpdateLienSearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateLienSearchOrderForACCMasterIDAndOrderID
            ' Lien, survey and title updates keyed by ccMasterID and orderID share this exact
            ' five-parameter list; only the operation name separates them, so a call copied from
            ' one to another compiles unchanged and targets a different kind of order.
            Return MyBase.Channel.UpdateLienSearchOrderForACCMasterIDAndOrderID(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        Public Function UpdateLienSearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateLienSearchOrderForACCMasterIDAndOrderIDAsync
            ' Asynchronous lien update with the same five arguments.
            Return MyBase.Channel.UpdateLienSearchOrderForACCMasterIDAndOrderIDAsync(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        Public Function UpdateSurveySearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateSurveySearchOrderForACCMasterIDAndOrderID
            ' Survey variant of the same five-argument update; status is free text, so any
            ' spelling the service expects has to come from the caller.
            Return MyBase.Channel.UpdateSurveySearchOrderForACCMasterIDAndOrderID(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        Public Function UpdateSurveySearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateSurveySearchOrderForACCMasterIDAndOrderIDAsync
            ' Asynchronous survey update with the same five arguments.
            Return MyBase.Channel.UpdateSurveySearchOrderForACCMasterIDAndOrderIDAsync(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        ''' <summary>
        ''' This message-contract overload is the one that implements the interface. EditorBrowsable
        ''' Advanced hides it from IntelliSense, so callers normally see only the four-argument
        ''' overload below, which builds the same request and sends it through here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateCriticalItemsByCCMasterIDwithOrderID(ByVal request As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest) As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemsByCCMasterIDwithOrderID
            ' The request object is handed to the channel unchanged; in this blocking form the
            ' message has been sent by the time the call returns, so changing the object
            ' afterwards does not alter what went out.
            Return MyBase.Channel.UpdateCriticalItemsByCCMasterIDwithOrderID(request)
        End Function
        
        ''' <summary>
        ''' This overload is not an interface member. It copies its four arguments into a new
        ''' request object and unwraps the Boolean result. If a property is added to the request
        ''' type, it must also be set here, or it goes out with whatever a freshly constructed
        ''' request holds.
        ''' </summary>
        Public Function UpdateCriticalItemsByCCMasterIDwithOrderID(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal UpdatedInCC As Boolean, ByVal critItemsID As Long) As Boolean
            ' A fresh request each call, so no property values carry over between calls that reuse
            ' this client.
            Dim inValue As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest = New welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest()
            ' Worked example: (12, 3400, True, 77) produces ClientID 12, CCMasterID 3400,
            ' UpdatedInCC True and critItemsID 77 in the request.
            inValue.ClientID = ClientID
            ' CCMasterID and critItemsID are both Long, so swapping them compiles: (12, 77, True,
            ' 3400) would send CCMasterID 77 and critItemsID 3400.
            inValue.CCMasterID = CCMasterID
            ' UpdatedInCC is copied as given, False included, so this one method covers both
            ' values of the flag.
            inValue.UpdatedInCC = UpdatedInCC
            inValue.critItemsID = critItemsID
            ' The call goes through the interface cast rather than straight to MyBase.Channel.
            ' That way both overloads share the one interface-implementing path to the channel.
            Dim retVal As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse = CType(Me,welteTix.ccLink.ITelteNex).UpdateCriticalItemsByCCMasterIDwithOrderID(inValue)
            ' Only the Boolean result leaves this method; the rest of the response message is
            ' discarded.
            Return retVal.UpdateCriticalItemsByCCMasterIDwithOrderIDResult
        End Function
        
        ''' <summary>
        ''' This is the async twin of the hidden message-contract overload. It hands the task
        ''' straight back from the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateCriticalItemsByCCMasterIDwithOrderIDAsync(ByVal request As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse) Implements welteTix.ccLink.ITelteNex.UpdateCriticalItemsByCCMasterIDwithOrderIDAsync
            ' Unlike the blocking convenience overload, this returns the response message itself
            ' rather than unwrapping it.
            Return MyBase.Channel.UpdateCriticalItemsByCCMasterIDwithOrderIDAsync(request)
        End Function
        
        ''' <summary>
        ''' Unlike the synchronous overload, which returns a Boolean, this task yields the whole
        ''' response message. After awaiting, read UpdateCriticalItemsByCCMasterIDwithOrderIDResult
        ''' from it to get the Boolean.
        ''' </summary>
        Public Function UpdateCriticalItemsByCCMasterIDwithOrderIDAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal UpdatedInCC As Boolean, ByVal critItemsID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse)
            ' Same four-property request as the blocking convenience overload, built fresh for
            ' this call.
            Dim inValue As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest = New welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest()
            ' With (12, 3400, True, 77) the request holds the same values as in the blocking path;
            ' only the shape of the result differs.
            inValue.ClientID = ClientID
            inValue.CCMasterID = CCMasterID
            inValue.UpdatedInCC = UpdatedInCC
            inValue.critItemsID = critItemsID
            ' The channel's task is returned without awaiting it, so a fault from the call
            ' surfaces wherever the caller awaits the task.
            Return CType(Me,welteTix.ccLink.ITelteNex).UpdateCriticalItemsByCCMasterIDwithOrderIDAsync(inValue)
        End Function
        
        ''' <summary>
        ''' Only orderID and status are sent, with no ccMasterID or ClientID to scope the update.
        ''' </summary>
        Public Function updateTitleSearchOrderStatusByOrderID(ByVal orderID As String, ByVal status As String) As Boolean Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderStatusByOrderID
            ' Both arguments are Strings, so ("Complete", "A-100") compiles and sends "Complete"
            ' as the order id and "A-100" as the status.
            Return MyBase.Channel.updateTitleSearchOrderStatusByOrderID(orderID, status)
        End Function
        
        Public Function updateTitleSearchOrderStatusByOrderIDAsync(ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderStatusByOrderIDAsync
            ' Asynchronous form with the same two Strings.
            Return MyBase.Channel.updateTitleSearchOrderStatusByOrderIDAsync(orderID, status)
        End Function
        
        ''' <summary>
        ''' FileNo and ClientNo are strings here, alongside the Long ccMasterID. Their meaning and
        ''' format are left to the caller.
        ''' </summary>
        Public Function UpdateTitleSearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean Implements welteTix.ccLink.ITelteNex.UpdateTitleSearchOrderForACCMasterIDAndOrderID
            ' Title member of the five-argument update family shared with lien and survey;
            ' updateTitleSearchOrderByCCMasterIDAndOrderID below drops FileNo and ClientNo and
            ' adds partnerName and a document dictionary instead.
            Return MyBase.Channel.UpdateTitleSearchOrderForACCMasterIDAndOrderID(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        Public Function UpdateTitleSearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.UpdateTitleSearchOrderForACCMasterIDAndOrderIDAsync
            ' Asynchronous title update with the same five arguments.
            Return MyBase.Channel.UpdateTitleSearchOrderForACCMasterIDAndOrderIDAsync(FileNo, ClientNo, ccMasterID, orderID, status)
        End Function
        
        ''' <summary>
        ''' cloudstorageID has the same Dictionary(Of Long, String) type that
        ''' getTitleSearchDocumentsByOrderID returns. It is serialized with the call, and no check
        ''' for Nothing or an empty dictionary happens on this side.
        ''' </summary>
        Public Function updateTitleSearchOrderByCCMasterIDAndOrderID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As Boolean Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderByCCMasterIDAndOrderID
            ' orderID, status and partnerName are three adjacent Strings, so any two can be
            ' swapped and still compile; ccMasterID comes first and ClientID second, the opposite
            ' of GetPropertyByCCMasterID.
            Return MyBase.Channel.updateTitleSearchOrderByCCMasterIDAndOrderID(ccMasterID, ClientID, orderID, status, partnerName, cloudstorageID)
        End Function
        
        Public Function updateTitleSearchOrderByCCMasterIDAndOrderIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderByCCMasterIDAndOrderIDAsync
            ' Same six arguments; awaiting gives the Boolean the blocking form returns.
            Return MyBase.Channel.updateTitleSearchOrderByCCMasterIDAndOrderIDAsync(ccMasterID, ClientID, orderID, status, partnerName, cloudstorageID)
        End Function
        
        ''' <summary>
        ''' The order is identified by an Integer TitleSearchID instead of the string orderID used
        ''' by the overload above. A Long id will not convert implicitly under Option Strict On.
        ''' </summary>
        Public Function updateTitleSearchOrderByCCMasterIDAndID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As Boolean Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderByCCMasterIDAndID
            ' Example: a TitleSearchID held in a Long with value 3000000000 needs CInt to compile,
            ' and CInt throws OverflowException there because the value is above Integer.MaxValue,
            ' 2147483647; values within range convert exactly.
            Return MyBase.Channel.updateTitleSearchOrderByCCMasterIDAndID(ccMasterID, ClientID, TitleSearchID, status, partnerName, cloudstorageID)
        End Function
        
        Public Function updateTitleSearchOrderByCCMasterIDAndIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.updateTitleSearchOrderByCCMasterIDAndIDAsync
            ' Same six arguments as the blocking form, including the Integer TitleSearchID.
            Return MyBase.Channel.updateTitleSearchOrderByCCMasterIDAndIDAsync(ccMasterID, ClientID, TitleSearchID, status, partnerName, cloudstorageID)
        End Function
        
        ''' <summary>
        ''' The result is keyed by Long, matching the cloudstorageID parameter of the update calls
        ''' above.
        ''' </summary>
        Public Function getTitleSearchDocumentsByOrderID(ByVal TitleSearchOrderID As String, ByVal ClientID As Integer, ByVal partnerName As String) As System.Collections.Generic.Dictionary(Of Long, String) Implements welteTix.ccLink.ITelteNex.getTitleSearchDocumentsByOrderID
            ' As a Dictionary, the result holds at most one String per Long key.
            ' TitleSearchOrderID is a String here, whereas updateTitleSearchOrderByCCMasterIDAndID
            ' identifies an order by an Integer.
            Return MyBase.Channel.getTitleSearchDocumentsByOrderID(TitleSearchOrderID, ClientID, partnerName)
        End Function
        
        ''' <summary>
        ''' The Task yields the same Dictionary type the blocking call returns.
        ''' </summary>
        Public Function getTitleSearchDocumentsByOrderIDAsync(ByVal TitleSearchOrderID As String, ByVal ClientID As Integer, ByVal partnerName As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Long, String)) Implements welteTix.ccLink.ITelteNex.getTitleSearchDocumentsByOrderIDAsync
            Return MyBase.Channel.getTitleSearchDocumentsByOrderIDAsync(TitleSearchOrderID, ClientID, partnerName)
        End Function
        
        ''' <summary>
        ''' The result maps Integer keys to Integer values. The year-count methods below share this
        ''' shape.
        ''' </summary>
        Public Function GetLienSearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer) Implements welteTix.ccLink.ITelteNex.GetLienSearchCountByYearForClientByClientID
            ' A key missing from the result has no entry; reading it through the indexer throws
            ' KeyNotFoundException, so TryGetValue is the way to treat an absent key as zero.
            Return MyBase.Channel.GetLienSearchCountByYearForClientByClientID(ClientID)
        End Function
        
        Public Function GetLienSearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer)) Implements welteTix.ccLink.ITelteNex.GetLienSearchCountByYearForClientByClientIDAsync
            Return MyBase.Channel.GetLienSearchCountByYearForClientByClientIDAsync(ClientID)
        End Function
        
        Public Function GetTitleSearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer) Implements welteTix.ccLink.ITelteNex.GetTitleSearchCountByYearForClientByClientID
            ' Same Integer-to-Integer shape as the lien counts, so the results can be combined key
            ' by key: lien {2021: 4} and title {2021: 6} sum to 10 for key 2021.
            Return MyBase.Channel.GetTitleSearchCountByYearForClientByClientID(ClientID)
        End Function
        
        Public Function GetTitleSearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer)) Implements welteTix.ccLink.ITelteNex.GetTitleSearchCountByYearForClientByClientIDAsync
            Return MyBase.Channel.GetTitleSearchCountByYearForClientByClientIDAsync(ClientID)
        End Function
        
        Public Function GetSurveySearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer) Implements welteTix.ccLink.ITelteNex.GetSurveySearchCountByYearForClientByClientID
            ' Survey counts share the shape; a key present in one result and absent from another
            ' counts as 0 when summing, so survey {2020: 3} with no 2020 in the title result gives
            ' 3 + 0 = 3.
            Return MyBase.Channel.GetSurveySearchCountByYearForClientByClientID(ClientID)
        End Function
        
        Public Function GetSurveySearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer)) Implements welteTix.ccLink.ITelteNex.GetSurveySearchCountByYearForClientByClientIDAsync
            Return MyBase.Channel.GetSurveySearchCountByYearForClientByClientIDAsync(ClientID)
        End Function
        
        Public Function GetERecordingCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer) Implements welteTix.ccLink.ITelteNex.GetERecordingCountByYearForClientByClientID
            ' eRecording counts, the fourth Dictionary(Of Integer, Integer) in this group, keyed
            ' by ClientID alone like the others.
            Return MyBase.Channel.GetERecordingCountByYearForClientByClientID(ClientID)
        End Function
        
        Public Function GetERecordingCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer)) Implements welteTix.ccLink.ITelteNex.GetERecordingCountByYearForClientByClientIDAsync
            Return MyBase.Channel.GetERecordingCountByYearForClientByClientIDAsync(ClientID)
        End Function
        
        Public Function DoesClientWantTheFundAsUnderWriter(ByVal ClientID As Integer) As Boolean Implements welteTix.ccLink.ITelteNex.DoesClientWantTheFundAsUnderWriter
            ' A plain Boolean reply: short of an exception, the caller gets True or False, with no
            ' third value for a client the service does not know.
            Return MyBase.Channel.DoesClientWantTheFundAsUnderWriter(ClientID)
        End Function
        
        Public Function DoesClientWantTheFundAsUnderWriterAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.DoesClientWantTheFundAsUnderWriterAsync
            Return MyBase.Channel.DoesClientWantTheFundAsUnderWriterAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' The email is sent as given, with no trimming or case folding on this side.
        ''' </summary>
        Public Function GetPandoIDForUserByUserEmail(ByVal UserEmail As String) As String Implements welteTix.ccLink.ITelteNex.GetPandoIDForUserByUserEmail
            ' A String result can be Nothing as well as empty, so String.IsNullOrEmpty covers both
            ' before the value is used.
            Return MyBase.Channel.GetPandoIDForUserByUserEmail(UserEmail)
        End Function
        
        Public Function GetPandoIDForUserByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetPandoIDForUserByUserEmailAsync
            Return MyBase.Channel.GetPandoIDForUserByUserEmailAsync(UserEmail)
        End Function
        
        ''' <summary>
        ''' The email and pandoID are sent as given. The Boolean result is the only success signal
        ''' returned to the caller.
        ''' </summary>
        Public Function InsertPandoIDForUserByUserEmail(ByVal UserEmail As String, ByVal pandoID As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertPandoIDForUserByUserEmail
            ' UserEmail and pandoID are adjacent Strings, so a swapped call compiles and sends the
            ' id as the email.
            Return MyBase.Channel.InsertPandoIDForUserByUserEmail(UserEmail, pandoID)
        End Function
        
        Public Function InsertPandoIDForUserByUserEmailAsync(ByVal UserEmail As String, ByVal pandoID As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertPandoIDForUserByUserEmailAsync
            ' Asynchronous insert with the same two Strings.
            Return MyBase.Channel.InsertPandoIDForUserByUserEmailAsync(UserEmail, pandoID)
        End Function
        
        ''' <summary>
        ''' This shares its signature and return type with GetSinglePropertyByCCMasterID.
        ''' GetPropertyListByCCMasterID is the variant that returns an array.
        ''' </summary>
        Public Function GetPropertyByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY Implements welteTix.ccLink.ITelteNex.GetPropertyByCCMasterID
            ' ClientID then ccMasterID, the same order as GetSinglePropertyByCCMasterID and
            ' GetPropertyListByCCMasterID, so one argument pair feeds all three; they are still
            ' separate service operations despite matching signatures.
            Return MyBase.Channel.GetPropertyByCCMasterID(ClientID, ccMasterID)
        End Function
        
        Public Function GetPropertyByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY) Implements welteTix.ccLink.ITelteNex.GetPropertyByCCMasterIDAsync
            Return MyBase.Channel.GetPropertyByCCMasterIDAsync(ClientID, ccMasterID)
        End Function
        
        Public Function GetSinglePropertyByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY Implements welteTix.ccLink.ITelteNex.GetSinglePropertyByCCMasterID
            Return MyBase.Channel.GetSinglePropertyByCCMasterID(ClientID, ccMasterID)
        End Function
        
        Public Function GetSinglePropertyByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY) Implements welteTix.ccLink.ITelteNex.GetSinglePropertyByCCMasterIDAsync
            Return MyBase.Channel.GetSinglePropertyByCCMasterIDAsync(ClientID, ccMasterID)
        End Function
        
        Public Function GetPropertyListByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY() Implements welteTix.ccLink.ITelteNex.GetPropertyListByCCMasterID
            ' As an array reference, the result may be Nothing as well as empty, so test for
            ' Nothing before reading Length or looping.
            Return MyBase.Channel.GetPropertyListByCCMasterID(ClientID, ccMasterID)
        End Function
        
        Public Function GetPropertyListByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY()) Implements welteTix.ccLink.ITelteNex.GetPropertyListByCCMasterIDAsync
            Return MyBase.Channel.GetPropertyListByCCMasterIDAsync(ClientID, ccMasterID)
        End Function
        
        ''' <summary>
        ''' This returns an array rather than a single PROPERTY, so callers must be ready for more
        ''' than one match. The street and zip strings go through unnormalized.
        ''' </summary>
        Public Function GetPropertyByPropStreetPropZip(ByVal ClientID As Integer, ByVal propStreet As String, ByVal propZip As String) As welteTix.ccLink.PROPERTY() Implements welteTix.ccLink.ITelteNex.GetPropertyByPropStreetPropZip
            ' propStreet and propZip are adjacent Strings, so (12, "02139", "1 Main St") compiles
            ' and sends the zip as the street.
            Return MyBase.Channel.GetPropertyByPropStreetPropZip(ClientID, propStreet, propZip)
        End Function
        
        Public Function GetPropertyByPropStreetPropZipAsync(ByVal ClientID As Integer, ByVal propStreet As String, ByVal propZip As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY()) Implements welteTix.ccLink.ITelteNex.GetPropertyByPropStreetPropZipAsync
            Return MyBase.Channel.GetPropertyByPropStreetPropZipAsync(ClientID, propStreet, propZip)
        End Function
        
        Public Function GetBSInfoByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.BSINFO() Implements welteTix.ccLink.ITelteNex.GetBSInfoByCCMasterID
            ' ClientID first, then ccMasterID, like the property lookups; the reply is an array of
            ' BSINFO.
            Return MyBase.Channel.GetBSInfoByCCMasterID(ClientID, ccMasterID)
        End Function
        
        Public Function GetBSInfoByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.BSINFO()) Implements welteTix.ccLink.ITelteNex.GetBSInfoByCCMasterIDAsync
            Return MyBase.Channel.GetBSInfoByCCMasterIDAsync(ClientID, ccMasterID)
        End Function
        
        Public Function GetBSCorpByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.BSCORP() Implements welteTix.ccLink.ITelteNex.GetBSCorpByCCMasterID
            ' Same argument order as GetBSInfoByCCMasterID, returning BSCORP rows instead.
            Return MyBase.Channel.GetBSCorpByCCMasterID(ClientID, ccMasterID)
        End Function
        
        Public Function GetBSCorpByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.BSCORP()) Implements welteTix.ccLink.ITelteNex.GetBSCorpByCCMasterIDAsync
            Return MyBase.Channel.GetBSCorpByCCMasterIDAsync(ClientID, ccMasterID)
        End Function
        
        Public Function GetShippingLabelsByCCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As welteTix.ccLink.tblShippingLabel() Implements welteTix.ccLink.ITelteNex.GetShippingLabelsByCCMasterID
            ' FileNo and ClientNo are adjacent Strings ahead of the Long id, so swapping them
            ' compiles; the reply is an array of tblShippingLabel.
            Return MyBase.Channel.GetShippingLabelsByCCMasterID(FileNo, ClientNo, ccMasterID)
        End Function
        
        Public Function GetShippingLabelsByCCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblShippingLabel()) Implements welteTix.ccLink.ITelteNex.GetShippingLabelsByCCMasterIDAsync
            Return MyBase.Channel.GetShippingLabelsByCCMasterIDAsync(FileNo, ClientNo, ccMasterID)
        End Function
        
        ''' <summary>
        ''' This lookup is keyed by FileNo and ClientNo strings plus ccMasterID, and returns one
        ''' DEED. GetDeedsByCCMasterID takes the Long and Integer pair and returns an array.
        ''' </summary>
        Public Function GetDeedByCCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As welteTix.ccLink.DEED Implements welteTix.ccLink.ITelteNex.GetDeedByCCMasterID
            ' Same three-argument key as GetShippingLabelsByCCMasterID, so one FileNo, ClientNo,
            ' ccMasterID triple serves both.
            Return MyBase.Channel.GetDeedByCCMasterID(FileNo, ClientNo, ccMasterID)
        End Function
        
        Public Function GetDeedByCCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.DEED) Implements welteTix.ccLink.ITelteNex.GetDeedByCCMasterIDAsync
            Return MyBase.Channel.GetDeedByCCMasterIDAsync(FileNo, ClientNo, ccMasterID)
        End Function
        
        ''' <summary>
        ''' The order is ccMasterID then ClientID, the reverse of the property and BS lookups above.
        ''' As with every Long/Integer pair in this class, passing Integer variables in the wrong
        ''' order still compiles.
        ''' </summary>
        Public Function GetDeedsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.DEED() Implements welteTix.ccLink.ITelteNex.GetDeedsByCCMasterID
            ' Returns DEED(), the array form, where GetDeedByCCMasterID returns a single DEED.
            Return MyBase.Channel.GetDeedsByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetDeedsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.DEED()) Implements welteTix.ccLink.ITelteNex.GetDeedsByCCMasterIDAsync
            Return MyBase.Channel.GetDeedsByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Function GetExistingMortgagesByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.EXISTMTG() Implements welteTix.ccLink.ITelteNex.GetExistingMortgagesByCCMasterID
            ' Same ccMasterID, ClientID order as GetDeedsByCCMasterID, returning EXISTMTG rows.
            Return MyBase.Channel.GetExistingMortgagesByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetExistingMortgagesByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.EXISTMTG()) Implements welteTix.ccLink.ITelteNex.GetExistingMortgagesByCCMasterIDAsync
            Return MyBase.Channel.GetExistingMortgagesByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' ClientID comes first here, while GetCritItemsByCCMasterID below takes ccMasterID first.
        ''' Both return CRITITEM(), so a swapped call is easy to miss.
        ''' </summary>
        Public Function GetCriticalItemsByCCMasterIDwithOrderID(ByVal ClientID As Integer, ByVal CCMasterID As Long) As welteTix.ccLink.CRITITEM() Implements welteTix.ccLink.ITelteNex.GetCriticalItemsByCCMasterIDwithOrderID
            ' The reply is an array, so several critical items can come back for one file, while
            ' UpdateCriticalItemsByCCMasterIDwithOrderID above takes one critItemsID per call.
            Return MyBase.Channel.GetCriticalItemsByCCMasterIDwithOrderID(ClientID, CCMasterID)
        End Function
        
        Public Function GetCriticalItemsByCCMasterIDwithOrderIDAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.CRITITEM()) Implements welteTix.ccLink.ITelteNex.GetCriticalItemsByCCMasterIDwithOrderIDAsync
            Return MyBase.Channel.GetCriticalItemsByCCMasterIDwithOrderIDAsync(ClientID, CCMasterID)
        End Function
        
        ''' <summary>
        ''' The order is ccMasterID then ClientID, opposite to
        ''' GetCriticalItemsByCCMasterIDwithOrderID above.
        ''' </summary>
        Public Function GetCritItemsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.CRITITEM() Implements welteTix.ccLink.ITelteNex.GetCritItemsByCCMasterID
            ' Both critical-item reads share the CRITITEM element type, so one piece of code can
            ' handle either result.
            Return MyBase.Channel.GetCritItemsByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetCritItemsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CRITITEM()) Implements welteTix.ccLink.ITelteNex.GetCritItemsByCCMasterIDAsync
            Return MyBase.Channel.GetCritItemsByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Function GetSettlementAgentEmailByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetSettlementAgentEmailByCCMasterIDAndClientID
            ' ccMasterID then ClientID; the String result can be Nothing as well as empty, so test
            ' both before using it as an address.
            Return MyBase.Channel.GetSettlementAgentEmailByCCMasterIDAndClientID(ccMasterID, ClientID)
        End Function
        
        Public Function GetSettlementAgentEmailByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetSettlementAgentEmailByCCMasterIDAndClientIDAsync
            Return MyBase.Channel.GetSettlementAgentEmailByCCMasterIDAndClientIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Function GetTrackingItemsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.uspGetTrackingItemsByCCMasterID_Result() Implements welteTix.ccLink.ITelteNex.GetTrackingItemsByCCMasterID
            ' Returns rows of uspGetTrackingItemsByCCMasterID_Result, keyed in the same
            ' ccMasterID-first order as the deed and mortgage reads.
            Return MyBase.Channel.GetTrackingItemsByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetTrackingItemsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.uspGetTrackingItemsByCCMasterID_Result()) Implements welteTix.ccLink.ITelteNex.GetTrackingItemsByCCMasterIDAsync
            Return MyBase.Channel.GetTrackingItemsByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Function GetTitleSearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblTitleSearch() Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByCCMasterID
            ' Title, lien and survey row reads all take CCMasterID then ClientID, and each returns
            ' its own row type.
            Return MyBase.Channel.GetTitleSearchesByCCMasterID(CCMasterID, ClientID)
        End Function
        
        Public Function GetTitleSearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch()) Implements welteTix.ccLink.ITelteNex.GetTitleSearchesByCCMasterIDAsync
            Return MyBase.Channel.GetTitleSearchesByCCMasterIDAsync(CCMasterID, ClientID)
        End Function
        
        Public Function GetLienSearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblLienSearch() Implements welteTix.ccLink.ITelteNex.GetLienSearchesByCCMasterID
            ' Lien counterpart, returning tblLienSearch rows.
            Return MyBase.Channel.GetLienSearchesByCCMasterID(CCMasterID, ClientID)
        End Function
        
        Public Function GetLienSearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch()) Implements welteTix.ccLink.ITelteNex.GetLienSearchesByCCMasterIDAsync
            Return MyBase.Channel.GetLienSearchesByCCMasterIDAsync(CCMasterID, ClientID)
        End Function
        
        Public Function GetSurveySearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblSurvey() Implements welteTix.ccLink.ITelteNex.GetSurveySearchesByCCMasterID
            ' Survey counterpart, returning tblSurvey rows.
            Return MyBase.Channel.GetSurveySearchesByCCMasterID(CCMasterID, ClientID)
        End Function
        
        Public Function GetSurveySearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey()) Implements welteTix.ccLink.ITelteNex.GetSurveySearchesByCCMasterIDAsync
            Return MyBase.Channel.GetSurveySearchesByCCMasterIDAsync(CCMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' XML is passed as a plain String; it is not parsed or checked for well-formedness here.
        ''' </summary>
        Public Function InsertTitlePartnerResponse(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal XML As String) As Boolean Implements welteTix.ccLink.ITelteNex.InsertTitlePartnerResponse
            ' The first four arguments match SetTblTitlePartnerResponseStatus in order and type;
            ' partner and XML are adjacent Strings, so swapping them compiles and sends the
            ' partner name as the response text.
            Return MyBase.Channel.InsertTitlePartnerResponse(orderID, ccmasterid, clientid, partner, XML)
        End Function
        
        Public Function InsertTitlePartnerResponseAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal XML As String) As System.Threading.Tasks.Task(Of Boolean) Implements welteTix.ccLink.ITelteNex.InsertTitlePartnerResponseAsync
            Return MyBase.Channel.InsertTitlePartnerResponseAsync(orderID, ccmasterid, clientid, partner, XML)
        End Function
        
        ''' <summary>
        ''' zip is a String, so it travels exactly as typed, with no format check on this side.
        ''' </summary>
        Public Function GetProviderNamesByZipCodeServiceType(ByVal zip As String, ByVal ServiceType As String) As String() Implements welteTix.ccLink.ITelteNex.GetProviderNamesByZipCodeServiceType
            ' zip and ServiceType are adjacent Strings, so a swapped call compiles; the reply is a
            ' String array.
            Return MyBase.Channel.GetProviderNamesByZipCodeServiceType(zip, ServiceType)
        End Function
        
        Public Function GetProviderNamesByZipCodeServiceTypeAsync(ByVal zip As String, ByVal ServiceType As String) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetProviderNamesByZipCodeServiceTypeAsync
            Return MyBase.Channel.GetProviderNamesByZipCodeServiceTypeAsync(zip, ServiceType)
        End Function
        
        Public Function GetDocumentTypesForACCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As String() Implements welteTix.ccLink.ITelteNex.GetDocumentTypesForACCMasterID
            ' CCMasterID then ClientID, and the reply is a String array that may be Nothing as
            ' well as empty.
            Return MyBase.Channel.GetDocumentTypesForACCMasterID(CCMasterID, ClientID)
        End Function
        
        Public Function GetDocumentTypesForACCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetDocumentTypesForACCMasterIDAsync
            Return MyBase.Channel.GetDocumentTypesForACCMasterIDAsync(CCMasterID, ClientID)
        End Function
        
        Public Function GetGroupNames(ByVal ClientID As Integer) As String() Implements welteTix.ccLink.ITelteNex.GetGroupNames
            ' GetGroupNames returns String() and GetVariablesByGroupName takes a String groupName,
            ' so an element of the first can be passed straight to the second along with the same
            ' ClientID.
            Return MyBase.Channel.GetGroupNames(ClientID)
        End Function
        
        Public Function GetGroupNamesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetGroupNamesAsync
            Return MyBase.Channel.GetGroupNamesAsync(ClientID)
        End Function
        
        Public Function GetClientStateByClientID(ByVal ClientID As Integer) As String Implements welteTix.ccLink.ITelteNex.GetClientStateByClientID
            ' A single String result; it can be Nothing as well as empty.
            Return MyBase.Channel.GetClientStateByClientID(ClientID)
        End Function
        
        Public Function GetClientStateByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements welteTix.ccLink.ITelteNex.GetClientStateByClientIDAsync
            Return MyBase.Channel.GetClientStateByClientIDAsync(ClientID)
        End Function
        
        Public Function GetVariablesByGroupName(ByVal ClientID As Integer, ByVal groupName As String) As String() Implements welteTix.ccLink.ITelteNex.GetVariablesByGroupName
            ' Each group lookup is its own round trip, so fetching variables for n groups costs n
            ' calls: 5 groups mean 5 requests.
            Return MyBase.Channel.GetVariablesByGroupName(ClientID, groupName)
        End Function
        
        Public Function GetVariablesByGroupNameAsync(ByVal ClientID As Integer, ByVal groupName As String) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetVariablesByGroupNameAsync
            Return MyBase.Channel.GetVariablesByGroupNameAsync(ClientID, groupName)
        End Function
        
        ''' <summary>
        ''' Takes no ClientID, unlike GetAllTitleSearchPartnersByClientID, so nothing in the request
        ''' varies by client.
        ''' </summary>
        Public Function GetAllTitleSearchPartners() As String() Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartners
            ' Parameterless operations are invoked without parentheses. VB still performs a full
            ' service call each time.
            Return MyBase.Channel.GetAllTitleSearchPartners
        End Function
        
        Public Function GetAllTitleSearchPartnersAsync() As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartnersAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersAsync
        End Function
        
        ''' <summary>
        ''' Same signature and result type as GetAllTitleSearchPartnersByClient below; the two are
        ''' distinct service operations, so the method chosen decides which one runs.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByClientID(ByVal ClientID As Integer) As String() Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartnersByClientID
            Return MyBase.Channel.GetAllTitleSearchPartnersByClientID(ClientID)
        End Function
        
        Public Function GetAllTitleSearchPartnersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartnersByClientIDAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Separate operation from the ByClientID form above despite the identical ClientID
        ''' parameter.
        ''' </summary>
        Public Function GetAllTitleSearchPartnersByClient(ByVal ClientID As Integer) As String() Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartnersByClient
            Return MyBase.Channel.GetAllTitleSearchPartnersByClient(ClientID)
        End Function
        
        Public Function GetAllTitleSearchPartnersByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllTitleSearchPartnersByClientAsync
            Return MyBase.Channel.GetAllTitleSearchPartnersByClientAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Lien partner list; like the title list, it takes no arguments.
        ''' </summary>
        Public Function GetAllLienSearchPartners() As String() Implements welteTix.ccLink.ITelteNex.GetAllLienSearchPartners
            Return MyBase.Channel.GetAllLienSearchPartners
        End Function
        
        Public Function GetAllLienSearchPartnersAsync() As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllLienSearchPartnersAsync
            Return MyBase.Channel.GetAllLienSearchPartnersAsync
        End Function
        
        ''' <summary>
        ''' Survey partner list, also parameterless.
        ''' </summary>
        Public Function GetAllSurveySearchPartners() As String() Implements welteTix.ccLink.ITelteNex.GetAllSurveySearchPartners
            Return MyBase.Channel.GetAllSurveySearchPartners
        End Function
        
        Public Function GetAllSurveySearchPartnersAsync() As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllSurveySearchPartnersAsync
            Return MyBase.Channel.GetAllSurveySearchPartnersAsync
        End Function
        
        ''' <summary>
        ''' eRecording partner list, also parameterless.
        ''' </summary>
        Public Function GetAllERecordingPartners() As String() Implements welteTix.ccLink.ITelteNex.GetAllERecordingPartners
            Return MyBase.Channel.GetAllERecordingPartners
        End Function
        
        Public Function GetAllERecordingPartnersAsync() As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllERecordingPartnersAsync
            Return MyBase.Channel.GetAllERecordingPartnersAsync
        End Function
        
        ''' <summary>
        ''' Payment-tracking partner list, also parameterless.
        ''' </summary>
        Public Function GetAllPaymentTrackingPartners() As String() Implements welteTix.ccLink.ITelteNex.GetAllPaymentTrackingPartners
            Return MyBase.Channel.GetAllPaymentTrackingPartners
        End Function
        
        Public Function GetAllPaymentTrackingPartnersAsync() As System.Threading.Tasks.Task(Of String()) Implements welteTix.ccLink.ITelteNex.GetAllPaymentTrackingPartnersAsync
            Return MyBase.Channel.GetAllPaymentTrackingPartnersAsync
        End Function
        
        ''' <summary>
        ''' Each call fetches tblCloudAccountInfo from the service again, since nothing here caches
        ''' the result.
        ''' </summary>
        Public Function GetAzureAccountInfo() As welteTix.ccLink.tblCloudAccountInfo Implements welteTix.ccLink.ITelteNex.GetAzureAccountInfo
            ' The tblCloudAccountInfo returned is a new object per call; keeping it gives a
            ' snapshot that later calls do not update.
            Return MyBase.Channel.GetAzureAccountInfo
        End Function
        
        Public Function GetAzureAccountInfoAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tblCloudAccountInfo) Implements welteTix.ccLink.ITelteNex.GetAzureAccountInfoAsync
            ' The Task yields the same tblCloudAccountInfo type as the blocking call.
            Return MyBase.Channel.GetAzureAccountInfoAsync
        End Function
        
    End Class
    
    
End Namespace
