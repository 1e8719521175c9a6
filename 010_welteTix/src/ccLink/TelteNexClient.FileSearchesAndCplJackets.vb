' Serves as a client-side proxy for the ITelteNex service contract. Each public member passes its
' arguments, unchanged and in the same order, to the channel that System.ServiceModel.ClientBase
' exposes as MyBase.Channel, and returns what that channel returns. Most operations come in pairs:
' a blocking form that waits for the reply, and an Async form that hands back the channel's Task
' without awaiting it. Every member shares the base class's single channel, so one endpoint and
' binding serve all calls, and a failure that faults the channel affects later calls on the
' instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.Threading.Tasks
Imports System.ComponentModel
Imports System.ServiceModel


Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' Hands back the channel's Task as is, so this method never blocks. The PerFileRates array
        ''' is available only once the Task completes, and the caller decides when to wait for it.
        ''' </summary>
        Public Function GetPerFileRateTotalsBetweenDatesAsync(ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of PerFileRates()) Implements ITelteNex.GetPerFileRateTotalsBetweenDatesAsync
            Return MyBase.Channel.GetPerFileRateTotalsBetweenDatesAsync(startDate, endDate)
        End Function
    
        ''' <summary>
        ''' Blocks the calling thread until the service replies or the channel throws. What the
        ''' startDate and endDate range includes, and what happens if endDate precedes startDate, is
        ''' decided by the service, because nothing here checks or adjusts the two Date values.
        ''' </summary>
        Public Function GetPerFileMaintenanceRateTotalsBetweenDates(ByVal startDate As Date, ByVal endDate As Date) As PerFileRates() Implements ITelteNex.GetPerFileMaintenanceRateTotalsBetweenDates
            Return MyBase.Channel.GetPerFileMaintenanceRateTotalsBetweenDates(startDate, endDate)
        End Function
        
        ''' <summary>
        ''' The non-blocking twin of the maintenance-rate call above. It forwards the same two dates
        ''' and yields the same PerFileRates array type through a Task.
        ''' </summary>
        Public Function GetPerFileMaintenanceRateTotalsBetweenDatesAsync(ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of PerFileRates()) Implements ITelteNex.GetPerFileMaintenanceRateTotalsBetweenDatesAsync
            Return MyBase.Channel.GetPerFileMaintenanceRateTotalsBetweenDatesAsync(startDate, endDate)
        End Function
    
        ''' <summary>
        ''' Five positional arguments are forwarded. partner and orderStatus are both String, so
        ''' swapping them still compiles but sends the wrong filter. For example, ClientID 12,
        ''' partner "P", orderStatus "S" arrive at the service in exactly that order, followed by
        ''' startDate and endDate.
        ''' </summary>
        Public Function GetTitleSearchesBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As TitleSearch() Implements ITelteNex.GetTitleSearchesBetweenDatesByClientIDAndPartner
            Return MyBase.Channel.GetTitleSearchesBetweenDatesByClientIDAndPartner(ClientID, partner, orderStatus, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Same argument order as the blocking form (ClientID, partner, orderStatus, startDate,
        ''' endDate). The TitleSearch array is read from the returned Task.
        ''' </summary>
        Public Function GetTitleSearchesBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of TitleSearch()) Implements ITelteNex.GetTitleSearchesBetweenDatesByClientIDAndPartnerAsync
            Return MyBase.Channel.GetTitleSearchesBetweenDatesByClientIDAndPartnerAsync(ClientID, partner, orderStatus, startDate, endDate)
        End Function
    
        ''' <summary>
        ''' The dictionary's values are Nullable(Of Integer), so the service can send a key with no
        ''' number. A caller must test HasValue before reading Value, because Value throws
        ''' InvalidOperationException on an empty entry.
        ''' </summary>
        Public Function GetClientsThatOrderedLienSearch(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)) Implements ITelteNex.GetClientsThatOrderedLienSearch
            Return MyBase.Channel.GetClientsThatOrderedLienSearch(partner)
        End Function
        
        ''' <summary>
        ''' Returns the Task of the same String-to-Nullable(Of Integer) dictionary as the blocking
        ''' form. Entries still need a HasValue check after the Task completes.
        ''' </summary>
        Public Function GetClientsThatOrderedLienSearchAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))) Implements ITelteNex.GetClientsThatOrderedLienSearchAsync
            Return MyBase.Channel.GetClientsThatOrderedLienSearchAsync(partner)
        End Function
        
        ''' <summary>
        ''' Shares its signature and result shape with the lien-search and survey queries. Only the
        ''' service operation differs, so code that consumes one of these dictionaries can consume
        ''' the others.
        ''' </summary>
        Public Function GetClientsThatOrderedTitleSearch(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)) Implements ITelteNex.GetClientsThatOrderedTitleSearch
            Return MyBase.Channel.GetClientsThatOrderedTitleSearch(partner)
        End Function
        
        Public Function GetClientsThatOrderedTitleSearchAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))) Implements ITelteNex.GetClientsThatOrderedTitleSearchAsync
            Return MyBase.Channel.GetClientsThatOrderedTitleSearchAsync(partner)
        End Function
    
        ''' <summary>
        ''' Same partner-only input and nullable-valued dictionary as the other client-list queries.
        ''' A partner value the service does not know simply produces whatever the service returns;
        ''' this method does not check it.
        ''' </summary>
        Public Function GetClientsThatOrderedSurvey(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)) Implements ITelteNex.GetClientsThatOrderedSurvey
            Return MyBase.Channel.GetClientsThatOrderedSurvey(partner)
        End Function
        
        Public Function GetClientsThatOrderedSurveyAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))) Implements ITelteNex.GetClientsThatOrderedSurveyAsync
            Return MyBase.Channel.GetClientsThatOrderedSurveyAsync(partner)
        End Function
    
        ''' <summary>
        ''' Another of the parallel client-list queries keyed by partner. The result dictionary may
        ''' contain keys whose values are Nothing.
        ''' </summary>
        Public Function GetClientsThatOrderedERecording(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)) Implements ITelteNex.GetClientsThatOrderedERecording
            Return MyBase.Channel.GetClientsThatOrderedERecording(partner)
        End Function
        
        Public Function GetClientsThatOrderedERecordingAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))) Implements ITelteNex.GetClientsThatOrderedERecordingAsync
            Return MyBase.Channel.GetClientsThatOrderedERecordingAsync(partner)
        End Function
    
        ''' <summary>
        ''' Returns the same nullable-valued dictionary shape as the clients-that-ordered queries,
        ''' so the HasValue rule applies here too.
        ''' </summary>
        Public Function GetClientsWithPaymentTracking(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)) Implements ITelteNex.GetClientsWithPaymentTracking
            Return MyBase.Channel.GetClientsWithPaymentTracking(partner)
        End Function
        
        Public Function GetClientsWithPaymentTrackingAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))) Implements ITelteNex.GetClientsWithPaymentTrackingAsync
            Return MyBase.Channel.GetClientsWithPaymentTrackingAsync(partner)
        End Function
        
        ''' <summary>
        ''' Returns an array of PAYOFFSREQD for one ClientID. The array is exactly what the service
        ''' sends; this method neither filters nor sorts it.
        ''' </summary>
        Public Function GetCriticalItemsRequiredByClientID(ByVal ClientID As Integer) As PAYOFFSREQD() Implements ITelteNex.GetCriticalItemsRequiredByClientID
            Return MyBase.Channel.GetCriticalItemsRequiredByClientID(ClientID)
        End Function
        
        Public Function GetCriticalItemsRequiredByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of PAYOFFSREQD()) Implements ITelteNex.GetCriticalItemsRequiredByClientIDAsync
            Return MyBase.Channel.GetCriticalItemsRequiredByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' The setting comes back as a String rather than a Boolean or enumeration. Callers compare
        ''' the text themselves and must allow for values they do not expect.
        ''' </summary>
        Public Function GetUseCurrentOrClosingDateInOfficeSettings(ByVal ClientID As Integer) As String Implements ITelteNex.GetUseCurrentOrClosingDateInOfficeSettings
            Return MyBase.Channel.GetUseCurrentOrClosingDateInOfficeSettings(ClientID)
        End Function
        
        Public Function GetUseCurrentOrClosingDateInOfficeSettingsAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetUseCurrentOrClosingDateInOfficeSettingsAsync
            Return MyBase.Channel.GetUseCurrentOrClosingDateInOfficeSettingsAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' critItemID is a Long while ClientID is an Integer, matching the wider ID type used for
        ''' item and file keys throughout this proxy. Both values are sent as given.
        ''' </summary>
        Public Function GetCriticalItemByCriticalItemID(ByVal ClientID As Integer, ByVal critItemID As Long) As CRITITEM Implements ITelteNex.GetCriticalItemByCriticalItemID
            Return MyBase.Channel.GetCriticalItemByCriticalItemID(ClientID, critItemID)
        End Function
        
        Public Function GetCriticalItemByCriticalItemIDAsync(ByVal ClientID As Integer, ByVal critItemID As Long) As System.Threading.Tasks.Task(Of CRITITEM) Implements ITelteNex.GetCriticalItemByCriticalItemIDAsync
            Return MyBase.Channel.GetCriticalItemByCriticalItemIDAsync(ClientID, critItemID)
        End Function
    
        ''' <summary>
        ''' Same ClientID plus Long-ID pattern as the critical-item lookup, but it returns a single
        ''' TRACKACT. A lookup that finds nothing yields whatever the service sends back for that
        ''' case.
        ''' </summary>
        Public Function GetTrackActivityByTrackActID(ByVal ClientID As Integer, ByVal trackActID As Long) As TRACKACT Implements ITelteNex.GetTrackActivityByTrackActID
            Return MyBase.Channel.GetTrackActivityByTrackActID(ClientID, trackActID)
        End Function
        
        Public Function GetTrackActivityByTrackActIDAsync(ByVal ClientID As Integer, ByVal trackActID As Long) As System.Threading.Tasks.Task(Of TRACKACT) Implements ITelteNex.GetTrackActivityByTrackActIDAsync
            Return MyBase.Channel.GetTrackActivityByTrackActIDAsync(ClientID, trackActID)
        End Function
        
        ''' <summary>
        ''' The result is a String, not a number, so a caller that needs arithmetic must parse it
        ''' and handle text that does not parse. POREQDITEM is forwarded unchanged as the second
        ''' argument.
        ''' </summary>
        Public Function GetCriticalItemNumberOfDaysForCriticalByClientID(ByVal ClientID As Integer, ByVal POREQDITEM As String) As String Implements ITelteNex.GetCriticalItemNumberOfDaysForCriticalByClientID
            Return MyBase.Channel.GetCriticalItemNumberOfDaysForCriticalByClientID(ClientID, POREQDITEM)
        End Function
        
        Public Function GetCriticalItemNumberOfDaysForCriticalByClientIDAsync(ByVal ClientID As Integer, ByVal POREQDITEM As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetCriticalItemNumberOfDaysForCriticalByClientIDAsync
            Return MyBase.Channel.GetCriticalItemNumberOfDaysForCriticalByClientIDAsync(ClientID, POREQDITEM)
        End Function
    
        ''' <summary>
        ''' Returns full CCMASTER records for every file under the client. The limited-info variant
        ''' below carries less per file, which makes it the lighter choice when only summary fields
        ''' are needed.
        ''' </summary>
        Public Function GetAllFilesByClientID(ByVal ClientID As Integer) As CCMASTER() Implements ITelteNex.GetAllFilesByClientID
            Return MyBase.Channel.GetAllFilesByClientID(ClientID)
        End Function
        
        Public Function GetAllFilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CCMASTER()) Implements ITelteNex.GetAllFilesByClientIDAsync
            Return MyBase.Channel.GetAllFilesByClientIDAsync(ClientID)
        End Function
    
        ''' <summary>
        ''' Returns CCMasterWithLimitedInfo records for the same ClientID scope as
        ''' GetAllFilesByClientID. Only the element type differs; the input does not.
        ''' </summary>
        Public Function GetAllfilesWithLimitedinfoByClientID(ByVal ClientID As Integer) As CCMasterWithLimitedInfo() Implements ITelteNex.GetAllfilesWithLimitedinfoByClientID
            Return MyBase.Channel.GetAllfilesWithLimitedinfoByClientID(ClientID)
        End Function
        
        Public Function GetAllfilesWithLimitedinfoByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CCMasterWithLimitedInfo()) Implements ITelteNex.GetAllfilesWithLimitedinfoByClientIDAsync
            Return MyBase.Channel.GetAllfilesWithLimitedinfoByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Takes no arguments. VB allows the parameterless channel call without parentheses, so the
        ''' Return line invokes the operation rather than referencing a method.
        ''' </summary>
        Public Function GetAllOutsidePartners() As tlkpOutsidePartner() Implements ITelteNex.GetAllOutsidePartners
            Return MyBase.Channel.GetAllOutsidePartners
        End Function
        
        Public Function GetAllOutsidePartnersAsync() As System.Threading.Tasks.Task(Of tlkpOutsidePartner()) Implements ITelteNex.GetAllOutsidePartnersAsync
            Return MyBase.Channel.GetAllOutsidePartnersAsync
        End Function
        
        ''' <summary>
        ''' Only an actual reply can return True. An unreachable endpoint makes the channel throw a
        ''' communication exception instead of returning False, so callers that use this as a health
        ''' check need a Try around it.
        ''' </summary>
        Public Function Ping() As Boolean Implements ITelteNex.Ping
            Return MyBase.Channel.Ping
        End Function
        
        ''' <summary>
        ''' As with Ping, a reachability failure is reported by the channel's error path, not by a
        ''' False result. Here that path runs through the returned Task.
        ''' </summary>
        Public Function PingAsync() As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.PingAsync
            Return MyBase.Channel.PingAsync
        End Function
    
        ''' <summary>
        ''' Argument order is ccmasterID (Long) first, then ClientID (Integer), the reverse of many
        ''' other methods here that put ClientID before the Long key.
        ''' </summary>
        Public Function GetCollaborationAgentDetails(ByVal ccmasterID As Long, ByVal ClientID As Integer) As CollaborationFileDetails Implements ITelteNex.GetCollaborationAgentDetails
            Return MyBase.Channel.GetCollaborationAgentDetails(ccmasterID, ClientID)
        End Function
        
        Public Function GetCollaborationAgentDetailsAsync(ByVal ccmasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CollaborationFileDetails) Implements ITelteNex.GetCollaborationAgentDetailsAsync
            Return MyBase.Channel.GetCollaborationAgentDetailsAsync(ccmasterID, ClientID)
        End Function
    
        ''' <summary>
        ''' This lookup takes FileNo and ClientNo, both Strings, in place of the numeric IDs used by
        ''' GetCollaborationAgentDetails. It returns the same CollaborationFileDetails type.
        ''' </summary>
        Public Function GetColloborationAgentDetailsbyFileNo(ByVal FileNo As String, ByVal ClientNo As String) As CollaborationFileDetails Implements ITelteNex.GetColloborationAgentDetailsbyFileNo
            Return MyBase.Channel.GetColloborationAgentDetailsbyFileNo(FileNo, ClientNo)
        End Function
        
        Public Function GetColloborationAgentDetailsbyFileNoAsync(ByVal FileNo As String, ByVal ClientNo As String) As System.Threading.Tasks.Task(Of CollaborationFileDetails) Implements ITelteNex.GetColloborationAgentDetailsbyFileNoAsync
            Return MyBase.Channel.GetColloborationAgentDetailsbyFileNoAsync(FileNo, ClientNo)
        End Function
        
        ''' <summary>
        ''' CompanyID is a String and goes to the service as is. The String array of file numbers is
        ''' whatever the service returns.
        ''' </summary>
        Public Function GetFileNumbers(ByVal CompanyID As String) As String() Implements ITelteNex.GetFileNumbers
            Return MyBase.Channel.GetFileNumbers(CompanyID)
        End Function
        
        Public Function GetFileNumbersAsync(ByVal CompanyID As String) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.GetFileNumbersAsync
            Return MyBase.Channel.GetFileNumbersAsync(CompanyID)
        End Function
    
        ''' <summary>
        ''' Despite the ByClientNo in its name, its single parameter is named CompanyID. It is
        ''' forwarded unchanged, exactly as in GetFileNumbers; only the service operation called
        ''' differs.
        ''' </summary>
        Public Function GetFileNumbersByClientNo(ByVal CompanyID As String) As String() Implements ITelteNex.GetFileNumbersByClientNo
            Return MyBase.Channel.GetFileNumbersByClientNo(CompanyID)
        End Function
        
        Public Function GetFileNumbersByClientNoAsync(ByVal CompanyID As String) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.GetFileNumbersByClientNoAsync
            Return MyBase.Channel.GetFileNumbersByClientNoAsync(CompanyID)
        End Function
    
        ''' <summary>
        ''' ClientID is an Integer array, so one search can span several clients. The array
        ''' reference, including Nothing or an empty array, goes to the service untouched, and the
        ''' service decides what those cases return.
        ''' </summary>
        Public Function SearchFile(ByVal SearchText As String, ByVal ClientID() As Integer) As uspSearchforFile_Result() Implements ITelteNex.SearchFile
            Return MyBase.Channel.SearchFile(SearchText, ClientID)
        End Function
        
        Public Function SearchFileAsync(ByVal SearchText As String, ByVal ClientID() As Integer) As System.Threading.Tasks.Task(Of uspSearchforFile_Result()) Implements ITelteNex.SearchFileAsync
            Return MyBase.Channel.SearchFileAsync(SearchText, ClientID)
        End Function
    
        ''' <summary>
        ''' Scopes the search by an Email String instead of a ClientID array. The result type
        ''' uspSearchForInformantFile_Result differs from SearchFile's.
        ''' </summary>
        Public Function SearchInformantFile(ByVal SearchText As String, ByVal Email As String) As uspSearchForInformantFile_Result() Implements ITelteNex.SearchInformantFile
            Return MyBase.Channel.SearchInformantFile(SearchText, Email)
        End Function
        
        Public Function SearchInformantFileAsync(ByVal SearchText As String, ByVal Email As String) As System.Threading.Tasks.Task(Of uspSearchForInformantFile_Result()) Implements ITelteNex.SearchInformantFileAsync
            Return MyBase.Channel.SearchInformantFileAsync(SearchText, Email)
        End Function
    
        ''' <summary>
        ''' Same SearchText and ClientID-array inputs as SearchFile, but it calls a separate
        ''' operation with its own result type, uspSearchforClosersDocsFile_Result.
        ''' </summary>
        Public Function SearchClosersDocsFile(ByVal SearchText As String, ByVal ClientID() As Integer) As uspSearchforClosersDocsFile_Result() Implements ITelteNex.SearchClosersDocsFile
            Return MyBase.Channel.SearchClosersDocsFile(SearchText, ClientID)
        End Function
        
        Public Function SearchClosersDocsFileAsync(ByVal SearchText As String, ByVal ClientID() As Integer) As System.Threading.Tasks.Task(Of uspSearchforClosersDocsFile_Result()) Implements ITelteNex.SearchClosersDocsFileAsync
            Return MyBase.Channel.SearchClosersDocsFileAsync(SearchText, ClientID)
        End Function
    
        ''' <summary>
        ''' This overload takes and returns message-contract objects. The EditorBrowsable Advanced
        ''' attribute can hide it from IntelliSense under default editor settings, steering callers
        ''' to the ByRef Sub overload below that wraps it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetFileNobyCCMasterID(ByVal request As GetFileNobyCCMasterIDRequest) As GetFileNobyCCMasterIDResponse Implements ITelteNex.GetFileNobyCCMasterID
            Return MyBase.Channel.GetFileNobyCCMasterID(request)
        End Function
        
        ''' <summary>
        ''' Builds a GetFileNobyCCMasterIDRequest from the four arguments and sends it through the
        ''' message-contract overload. It then overwrites FileNo and ClientNo with the response's
        ''' fields. Whatever the caller held in those variables is both sent to the service and then
        ''' replaced. For example, with ccmasterID 5001, ClientID 7 and FileNo holding "A-1", the
        ''' request carries 5001, 7 and "A-1", and afterwards FileNo holds the response's FileNo.
        ''' </summary>
        Public Sub GetFileNobyCCMasterID(ByVal ccmasterID As Long, ByVal ClientID As Integer, ByRef FileNo As String, ByRef ClientNo As String)
            Dim inValue As GetFileNobyCCMasterIDRequest = New GetFileNobyCCMasterIDRequest()
            inValue.ccmasterID = ccmasterID
            inValue.ClientID = ClientID
            inValue.FileNo = FileNo
            inValue.ClientNo = ClientNo
            ' The call goes through the ITelteNex interface, which resolves to the Implements
            ' function above that accepts the request object. Calling by name alone would also be
            ' legal, since the overloads differ in parameters; the cast makes the target explicit.
            Dim retVal As GetFileNobyCCMasterIDResponse = CType(Me,ITelteNex).GetFileNobyCCMasterID(inValue)
            ' If the response carries Nothing in either field, the caller's variable becomes
            ' Nothing. Both fields are copied with no check.
            FileNo = retVal.FileNo
            ClientNo = retVal.ClientNo
        End Sub
        
        ''' <summary>
        ''' The only asynchronous form of this lookup works on the request and response objects
        ''' directly. A caller wanting ByRef-style results must read FileNo and ClientNo from the
        ''' completed response itself.
        ''' </summary>
        Public Function GetFileNobyCCMasterIDAsync(ByVal request As GetFileNobyCCMasterIDRequest) As System.Threading.Tasks.Task(Of GetFileNobyCCMasterIDResponse) Implements ITelteNex.GetFileNobyCCMasterIDAsync
            Return MyBase.Channel.GetFileNobyCCMasterIDAsync(request)
        End Function
    
        ''' <summary>
        ''' All eight parameters are Strings, including LoanAmount, so an argument out of position
        ''' still compiles and is sent to the wrong field. The service receives them in the order
        ''' BorrowerLName, LoanAmount, PropertyAddress, PropertyCity, PropState, PropertyZip,
        ''' lenderLoanNo, FileNo.
        ''' </summary>
        Public Function SearchFiles(ByVal BorrowerLName As String, ByVal LoanAmount As String, ByVal PropertyAddress As String, ByVal PropertyCity As String, ByVal PropState As String, ByVal PropertyZip As String, ByVal lenderLoanNo As String, ByVal FileNo As String) As uspGetFileNoByBorrowerandLoan_Result() Implements ITelteNex.SearchFiles
            Return MyBase.Channel.SearchFiles(BorrowerLName, LoanAmount, PropertyAddress, PropertyCity, PropState, PropertyZip, lenderLoanNo, FileNo)
        End Function
        
        ''' <summary>
        ''' The same eight-String order applies. The uspGetFileNoByBorrowerandLoan_Result array is
        ''' read from the Task.
        ''' </summary>
        Public Function SearchFilesAsync(ByVal BorrowerLName As String, ByVal LoanAmount As String, ByVal PropertyAddress As String, ByVal PropertyCity As String, ByVal PropState As String, ByVal PropertyZip As String, ByVal lenderLoanNo As String, ByVal FileNo As String) As System.Threading.Tasks.Task(Of uspGetFileNoByBorrowerandLoan_Result()) Implements ITelteNex.SearchFilesAsync
            Return MyBase.Channel.SearchFilesAsync(BorrowerLName, LoanAmount, PropertyAddress, PropertyCity, PropState, PropertyZip, lenderLoanNo, FileNo)
        End Function
    
        ''' <summary>
        ''' Although the method name says UserName, the value travels in a parameter named Email and
        ''' is sent unchanged. Each result row pairs the identifiers the service finds for it.
        ''' </summary>
        Public Function GetCCMasterIDAndClientIDBasedOnUserName(ByVal Email As String) As uspGetCCMasterIDAndClientIDByEmail_Result() Implements ITelteNex.GetCCMasterIDAndClientIDBasedOnUserName
            Return MyBase.Channel.GetCCMasterIDAndClientIDBasedOnUserName(Email)
        End Function
        
        Public Function GetCCMasterIDAndClientIDBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDByEmail_Result()) Implements ITelteNex.GetCCMasterIDAndClientIDBasedOnUserNameAsync
            Return MyBase.Channel.GetCCMasterIDAndClientIDBasedOnUserNameAsync(Email)
        End Function
    
        ''' <summary>
        ''' Same Email input as the previous lookup, but the result type,
        ''' uspGetCCMasterIDAndClientIDandFileNoByEmail_Result, also carries a file number. A caller
        ''' needing FileNo can use this instead of a second call.
        ''' </summary>
        Public Function GetCCMasterIDAndClientIDAndFileNoBasedOnUserName(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoByEmail_Result() Implements ITelteNex.GetCCMasterIDAndClientIDAndFileNoBasedOnUserName
            Return MyBase.Channel.GetCCMasterIDAndClientIDAndFileNoBasedOnUserName(Email)
        End Function
        
        Public Function GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoByEmail_Result()) Implements ITelteNex.GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameAsync
            Return MyBase.Channel.GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameAsync(Email)
        End Function
    
        ''' <summary>
        ''' This call and GetInformantLiteFilesBasedOnUserEmail return the same result type from the
        ''' same Email input. Only the service operation they invoke differs, so the returned rows
        ''' can be handled by the same code.
        ''' </summary>
        Public Function GetInformantFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result() Implements ITelteNex.GetInformantFilesBasedOnUserEmail
            Return MyBase.Channel.GetInformantFilesBasedOnUserEmail(Email)
        End Function
        
        Public Function GetInformantFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()) Implements ITelteNex.GetInformantFilesBasedOnUserEmailAsync
            Return MyBase.Channel.GetInformantFilesBasedOnUserEmailAsync(Email)
        End Function
        
        Public Function GetInformantLiteFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result() Implements ITelteNex.GetInformantLiteFilesBasedOnUserEmail
            Return MyBase.Channel.GetInformantLiteFilesBasedOnUserEmail(Email)
        End Function
        
        Public Function GetInformantLiteFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()) Implements ITelteNex.GetInformantLiteFilesBasedOnUserEmailAsync
            Return MyBase.Channel.GetInformantLiteFilesBasedOnUserEmailAsync(Email)
        End Function
    
        ''' <summary>
        ''' Returns a distinct result type, the ForClosersDocs variant, from the same Email input
        ''' used by the informant queries.
        ''' </summary>
        Public Function GetClosersDocsFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result() Implements ITelteNex.GetClosersDocsFilesBasedOnUserEmail
            Return MyBase.Channel.GetClosersDocsFilesBasedOnUserEmail(Email)
        End Function
        
        Public Function GetClosersDocsFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result()) Implements ITelteNex.GetClosersDocsFilesBasedOnUserEmailAsync
            Return MyBase.Channel.GetClosersDocsFilesBasedOnUserEmailAsync(Email)
        End Function
    
        ''' <summary>
        ''' ClientID is declared String here, unlike the Integer ClientID elsewhere in this proxy.
        ''' With Option Strict Off, an Integer argument is converted to its text form implicitly
        ''' before being forwarded.
        ''' </summary>
        Public Function GetAllClosersDocsFilesForClient(ByVal ClientID As String) As uspGetAllClosersDocsFilesForClient_Result() Implements ITelteNex.GetAllClosersDocsFilesForClient
            Return MyBase.Channel.GetAllClosersDocsFilesForClient(ClientID)
        End Function
        
        Public Function GetAllClosersDocsFilesForClientAsync(ByVal ClientID As String) As System.Threading.Tasks.Task(Of uspGetAllClosersDocsFilesForClient_Result()) Implements ITelteNex.GetAllClosersDocsFilesForClientAsync
            Return MyBase.Channel.GetAllClosersDocsFilesForClientAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' The parameter order is policyID (String), ccmasterid (Long), ClientID (Integer), with
        ''' the policy key first. The jacket number comes back as a String.
        ''' </summary>
        Public Function GetInvestorsJacketNumberByCCMasterIDAndClientID(ByVal policyID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer) As String Implements ITelteNex.GetInvestorsJacketNumberByCCMasterIDAndClientID
            Return MyBase.Channel.GetInvestorsJacketNumberByCCMasterIDAndClientID(policyID, ccmasterid, ClientID)
        End Function
        
        Public Function GetInvestorsJacketNumberByCCMasterIDAndClientIDAsync(ByVal policyID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetInvestorsJacketNumberByCCMasterIDAndClientIDAsync
            Return MyBase.Channel.GetInvestorsJacketNumberByCCMasterIDAndClientIDAsync(policyID, ccmasterid, ClientID)
        End Function
        
        ''' <summary>
        ''' Ten positional arguments, most of them Strings. partner, createdBy, policyNumber,
        ''' policyType and policyid are adjacent String parameters, so a swap among them compiles
        ''' and stores wrong values. The trailing useCPLAddress Boolean is the only addition over
        ''' InsertIntoTblCPLJacket.
        ''' </summary>
        Public Function InsertIntoTblCPLJacketWithUseCPLAddress(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal useCPLAddress As Boolean) As Boolean Implements ITelteNex.InsertIntoTblCPLJacketWithUseCPLAddress
            Return MyBase.Channel.InsertIntoTblCPLJacketWithUseCPLAddress(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, useCPLAddress)
        End Function
        
        ''' <summary>
        ''' Same ten arguments in the same order as the blocking form. The service's Boolean result
        ''' is read from the Task.
        ''' </summary>
        Public Function InsertIntoTblCPLJacketWithUseCPLAddressAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal useCPLAddress As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblCPLJacketWithUseCPLAddressAsync
            Return MyBase.Channel.InsertIntoTblCPLJacketWithUseCPLAddressAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, useCPLAddress)
        End Function
    
        ''' <summary>
        ''' The base insert form with nine arguments. The variants around it append extra trailing
        ''' parameters (useCPLAddress, secondDocumentID, productSuffix and productName, CheckNumber,
        ''' or the XML pair) and otherwise keep this order.
        ''' </summary>
        Public Function InsertIntoTblCPLJacket(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String) As Boolean Implements ITelteNex.InsertIntoTblCPLJacket
            Return MyBase.Channel.InsertIntoTblCPLJacket(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid)
        End Function
        
        Public Function InsertIntoTblCPLJacketAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblCPLJacketAsync
            Return MyBase.Channel.InsertIntoTblCPLJacketAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid)
        End Function
        
        ''' <summary>
        ''' Adds secondDocumentID, a Long, after policyid. Since documentid is also a Long, passing
        ''' the two document IDs in reverse order compiles without complaint.
        ''' </summary>
        Public Function InsertIntoTblCPLJackettwoDocuments(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal secondDocumentID As Long) As Boolean Implements ITelteNex.InsertIntoTblCPLJackettwoDocuments
            Return MyBase.Channel.InsertIntoTblCPLJackettwoDocuments(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, secondDocumentID)
        End Function
        
        Public Function InsertIntoTblCPLJackettwoDocumentsAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal secondDocumentID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblCPLJackettwoDocumentsAsync
            Return MyBase.Channel.InsertIntoTblCPLJackettwoDocumentsAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, secondDocumentID)
        End Function
    
        ''' <summary>
        ''' Appends productSuffix and productName, both Strings, after policyid. The CheckNumber
        ''' variant below keeps these two in the same positions and adds one more at the end.
        ''' </summary>
        Public Function InsertIntoTblCPLJacketWithSuffixAndName(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String) As Boolean Implements ITelteNex.InsertIntoTblCPLJacketWithSuffixAndName
            Return MyBase.Channel.InsertIntoTblCPLJacketWithSuffixAndName(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, productSuffix, productName)
        End Function
        
        Public Function InsertIntoTblCPLJacketWithSuffixAndNameAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblCPLJacketWithSuffixAndNameAsync
            Return MyBase.Channel.InsertIntoTblCPLJacketWithSuffixAndNameAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, productSuffix, productName)
        End Function
    
        ''' <summary>
        ''' Takes CCMasterID, ClientID and partner, with no cplorjacket or policy argument, so the
        ''' service's answer applies to that file, client and partner combination as a whole.
        ''' </summary>
        Public Function doesCPLJacketAlreadyHaveACheckNumber(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As Boolean Implements ITelteNex.doesCPLJacketAlreadyHaveACheckNumber
            Return MyBase.Channel.doesCPLJacketAlreadyHaveACheckNumber(CCMasterID, ClientID, partner)
        End Function
        
        Public Function doesCPLJacketAlreadyHaveACheckNumberAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.doesCPLJacketAlreadyHaveACheckNumberAsync
            Return MyBase.Channel.doesCPLJacketAlreadyHaveACheckNumberAsync(CCMasterID, ClientID, partner)
        End Function
    
        ''' <summary>
        ''' Twelve arguments. CheckNumber comes last, after productSuffix and productName, and is a
        ''' String, so non-numeric text is passed through without any check here.
        ''' </summary>
        Public Function InsertIntoTblCPLJacketWithCheckNumber(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String, ByVal CheckNumber As String) As Boolean Implements ITelteNex.InsertIntoTblCPLJacketWithCheckNumber
            Return MyBase.Channel.InsertIntoTblCPLJacketWithCheckNumber(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, productSuffix, productName, CheckNumber)
        End Function
        
        Public Function InsertIntoTblCPLJacketWithCheckNumberAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String, ByVal CheckNumber As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblCPLJacketWithCheckNumberAsync
            Return MyBase.Channel.InsertIntoTblCPLJacketWithCheckNumberAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, productSuffix, productName, CheckNumber)
        End Function
    
        ''' <summary>
        ''' Here RequestXML and ResponseXML come before productsuffix and productName. That is the
        ''' reverse of the CheckNumber variant, where the suffix and name come first. All four are
        ''' Strings, so copying a call between the two variants without reordering compiles and
        ''' stores the values in the wrong fields.
        ''' </summary>
        Public Function insertIntoTblCPLJacketWithRequestResponse(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal RequestXML As String, ByVal ResponseXML As String, ByVal productsuffix As String, ByVal productName As String) As Boolean Implements ITelteNex.insertIntoTblCPLJacketWithRequestResponse
            Return MyBase.Channel.insertIntoTblCPLJacketWithRequestResponse(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, RequestXML, ResponseXML, productsuffix, productName)
        End Function
        
        ''' <summary>
        ''' Same thirteen-argument order as the blocking form, with the XML pair ahead of
        ''' productsuffix and productName.
        ''' </summary>
        Public Function insertIntoTblCPLJacketWithRequestResponseAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal RequestXML As String, ByVal ResponseXML As String, ByVal productsuffix As String, ByVal productName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.insertIntoTblCPLJacketWithRequestResponseAsync
            Return MyBase.Channel.insertIntoTblCPLJacketWithRequestResponseAsync(cplorjacket, ccmasterid, clientid, documentid, partner, createdBy, policyNumber, policyType, policyid, RequestXML, ResponseXML, productsuffix, productName)
        End Function
        
        ''' <summary>
        ''' Returns every tblCPLJacket row the service matches for the file, client and underwriter.
        ''' GetJacketsByUnderwriterAndCCMasterID below takes identical arguments and returns the
        ''' same type.
        ''' </summary>
        Public Function GetCPLsByUnderwriterAndCCMasterID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As tblCPLJacket() Implements ITelteNex.GetCPLsByUnderwriterAndCCMasterID
            Return MyBase.Channel.GetCPLsByUnderwriterAndCCMasterID(ccmasterid, clientid, underwriter)
        End Function
        
        Public Function GetCPLsByUnderwriterAndCCMasterIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.GetCPLsByUnderwriterAndCCMasterIDAsync
            Return MyBase.Channel.GetCPLsByUnderwriterAndCCMasterIDAsync(ccmasterid, clientid, underwriter)
        End Function
        
        ''' <summary>
        ''' fromDate and toDate are forwarded as given. Range inclusiveness and behaviour on a
        ''' reversed range belong to the service.
        ''' </summary>
        Public Function getCPLsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As tblCPLJacket() Implements ITelteNex.getCPLsBetweenDates
            Return MyBase.Channel.getCPLsBetweenDates(fromDate, toDate)
        End Function
        
        Public Function getCPLsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.getCPLsBetweenDatesAsync
            Return MyBase.Channel.getCPLsBetweenDatesAsync(fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Same two-Date signature and tblCPLJacket array as getCPLsBetweenDates. Only the service
        ''' operation differs.
        ''' </summary>
        Public Function getJacketsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As tblCPLJacket() Implements ITelteNex.getJacketsBetweenDates
            Return MyBase.Channel.getJacketsBetweenDates(fromDate, toDate)
        End Function
        
        Public Function getJacketsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.getJacketsBetweenDatesAsync
            Return MyBase.Channel.getJacketsBetweenDatesAsync(fromDate, toDate)
        End Function
        
        ''' <summary>
        ''' Adds ClientID after the two dates, narrowing getCPLsBetweenDates to one client. The
        ''' argument order is fromDate, toDate, ClientID.
        ''' </summary>
        Public Function getCPLsBetweenDatesByClient(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As tblCPLJacket() Implements ITelteNex.getCPLsBetweenDatesByClient
            Return MyBase.Channel.getCPLsBetweenDatesByClient(fromDate, toDate, ClientID)
        End Function
        
        Public Function getCPLsBetweenDatesByClientAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.getCPLsBetweenDatesByClientAsync
            Return MyBase.Channel.getCPLsBetweenDatesByClientAsync(fromDate, toDate, ClientID)
        End Function
        
        ''' <summary>
        ''' The client-scoped counterpart of getJacketsBetweenDates, with the same fromDate, toDate,
        ''' ClientID order as the CPL version.
        ''' </summary>
        Public Function getJacketsBetweenDatesByClient(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As tblCPLJacket() Implements ITelteNex.getJacketsBetweenDatesByClient
            Return MyBase.Channel.getJacketsBetweenDatesByClient(fromDate, toDate, ClientID)
        End Function
        
        Public Function getJacketsBetweenDatesByClientAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.getJacketsBetweenDatesByClientAsync
            Return MyBase.Channel.getJacketsBetweenDatesByClientAsync(fromDate, toDate, ClientID)
        End Function
        
        ''' <summary>
        ''' OrderID is a Long and comes first, ahead of ClientID. The result is a
        ''' tblCPLJacketRequestContent array, a different type from the tblCPLJacket rows the other
        ''' CPL queries return.
        ''' </summary>
        Public Function GetCPLJacketRequestResponse(ByVal OrderID As Long, ByVal ClientID As Integer) As tblCPLJacketRequestContent() Implements ITelteNex.GetCPLJacketRequestResponse
            Return MyBase.Channel.GetCPLJacketRequestResponse(OrderID, ClientID)
        End Function
        
        Public Function GetCPLJacketRequestResponseAsync(ByVal OrderID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacketRequestContent()) Implements ITelteNex.GetCPLJacketRequestResponseAsync
            Return MyBase.Channel.GetCPLJacketRequestResponseAsync(OrderID, ClientID)
        End Function
    
        ''' <summary>
        ''' Mirrors GetCPLsByUnderwriterAndCCMasterID argument for argument. Choosing the wrong one
        ''' of the two still compiles, because both return tblCPLJacket arrays.
        ''' </summary>
        Public Function GetJacketsByUnderwriterAndCCMasterID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As tblCPLJacket() Implements ITelteNex.GetJacketsByUnderwriterAndCCMasterID
            Return MyBase.Channel.GetJacketsByUnderwriterAndCCMasterID(ccmasterid, clientid, underwriter)
        End Function
        
        Public Function GetJacketsByUnderwriterAndCCMasterIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As System.Threading.Tasks.Task(Of tblCPLJacket()) Implements ITelteNex.GetJacketsByUnderwriterAndCCMasterIDAsync
            Return MyBase.Channel.GetJacketsByUnderwriterAndCCMasterIDAsync(ccmasterid, clientid, underwriter)
        End Function
    
        ''' <summary>
        ''' Returns a single tblCPLJacket rather than an array, looked up by policyID. A missing
        ''' match yields whatever the service sends for that case.
        ''' </summary>
        Public Function GetCPLJacketDataByCCMasterIDAndPolicyID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyID As String) As tblCPLJacket Implements ITelteNex.GetCPLJacketDataByCCMasterIDAndPolicyID
            Return MyBase.Channel.GetCPLJacketDataByCCMasterIDAndPolicyID(ccmasterid, clientid, policyID)
        End Function
        
        Public Function GetCPLJacketDataByCCMasterIDAndPolicyIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyID As String) As System.Threading.Tasks.Task(Of tblCPLJacket) Implements ITelteNex.GetCPLJacketDataByCCMasterIDAndPolicyIDAsync
            Return MyBase.Channel.GetCPLJacketDataByCCMasterIDAndPolicyIDAsync(ccmasterid, clientid, policyID)
        End Function
    
        ''' <summary>
        ''' Same shape as the policyID lookup, but keyed by policyNumber. Both keys are Strings in
        ''' the third position, so calling the wrong lookup compiles and searches the wrong field.
        ''' </summary>
        Public Function GetCPLJacketDataByCCMasterIDAndPolicyNumber(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyNumber As String) As tblCPLJacket Implements ITelteNex.GetCPLJacketDataByCCMasterIDAndPolicyNumber
            Return MyBase.Channel.GetCPLJacketDataByCCMasterIDAndPolicyNumber(ccmasterid, clientid, policyNumber)
        End Function
        
        Public Function GetCPLJacketDataByCCMasterIDAndPolicyNumberAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyNumber As String) As System.Threading.Tasks.Task(Of tblCPLJacket) Implements ITelteNex.GetCPLJacketDataByCCMasterIDAndPolicyNumberAsync
            Return MyBase.Channel.GetCPLJacketDataByCCMasterIDAndPolicyNumberAsync(ccmasterid, clientid, policyNumber)
        End Function
    
        ''' <summary>
        ''' The key String goes to the service unchanged and the service decides validity. This
        ''' method adds no caching, so each call is a round trip.
        ''' </summary>
        Public Function PartnerKeyValid(ByVal key As String) As Boolean Implements ITelteNex.PartnerKeyValid
            Return MyBase.Channel.PartnerKeyValid(key)
        End Function
        
        Public Function PartnerKeyValidAsync(ByVal key As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.PartnerKeyValidAsync
            Return MyBase.Channel.PartnerKeyValidAsync(key)
        End Function
    
        ''' <summary>
        ''' Returns the service's Boolean for one clientid. The remittance-reports check below takes
        ''' the same input and output, and differs only in the operation called.
        ''' </summary>
        Public Function ShowJalsaLorRemittanceReportsButton(ByVal clientid As Integer) As Boolean Implements ITelteNex.ShowJalsaLorRemittanceReportsButton
            Return MyBase.Channel.ShowJalsaLorRemittanceReportsButton(clientid)
        End Function
        
        Public Function ShowJalsaLorRemittanceReportsButtonAsync(ByVal clientid As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.ShowJalsaLorRemittanceReportsButtonAsync
            Return MyBase.Channel.ShowJalsaLorRemittanceReportsButtonAsync(clientid)
        End Function
        
        ''' <summary>
        ''' Same clientid-to-Boolean shape as the previous remittance-reports check, with a separate
        ''' service operation behind it.
        ''' </summary>
        Public Function ShowWestcorRemittanceReportsButton(ByVal clientid As Integer) As Boolean Implements ITelteNex.ShowWestcorRemittanceReportsButton
            Return MyBase.Channel.ShowWestcorRemittanceReportsButton(clientid)
        End Function
        
        Public Function ShowWestcorRemittanceReportsButtonAsync(ByVal clientid As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.ShowWestcorRemittanceReportsButtonAsync
            Return MyBase.Channel.ShowWestcorRemittanceReportsButtonAsync(clientid)
        End Function
    
        ''' <summary>
        ''' ccMasterID (Long) comes first and ClientID last, with the two agent Strings between
        ''' them. The Boolean result is whatever the service reports.
        ''' </summary>
        Public Function NewCollaboration(ByVal ccMasterID As Long, ByVal CollabAgentName As String, ByVal CollabAgentIdentifier As String, ByVal ClientID As Integer) As Boolean Implements ITelteNex.NewCollaboration
            Return MyBase.Channel.NewCollaboration(ccMasterID, CollabAgentName, CollabAgentIdentifier, ClientID)
        End Function
        
        Public Function NewCollaborationAsync(ByVal ccMasterID As Long, ByVal CollabAgentName As String, ByVal CollabAgentIdentifier As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.NewCollaborationAsync
            Return MyBase.Channel.NewCollaborationAsync(ccMasterID, CollabAgentName, CollabAgentIdentifier, ClientID)
        End Function
    
        ''' <summary>
        ''' Takes CollabAgentName, UserID and ClientID in that order and returns one
        ''' tblCollaborationUserCredential. GetCollabCredentialsForStoredCredentials below has the
        ''' identical signature, so the operation name alone selects the behaviour.
        ''' </summary>
        Public Function GetCollabCredentials(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As tblCollaborationUserCredential Implements ITelteNex.GetCollabCredentials
            Return MyBase.Channel.GetCollabCredentials(CollabAgentName, UserID, ClientID)
        End Function
        
        Public Function GetCollabCredentialsAsync(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCollaborationUserCredential) Implements ITelteNex.GetCollabCredentialsAsync
            Return MyBase.Channel.GetCollabCredentialsAsync(CollabAgentName, UserID, ClientID)
        End Function
    
        ''' <summary>
        ''' Identical parameters and return type to GetCollabCredentials; only the service operation
        ''' invoked differs.
        ''' </summary>
        Public Function GetCollabCredentialsForStoredCredentials(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As tblCollaborationUserCredential Implements ITelteNex.GetCollabCredentialsForStoredCredentials
            Return MyBase.Channel.GetCollabCredentialsForStoredCredentials(CollabAgentName, UserID, ClientID)
        End Function
        
        Public Function GetCollabCredentialsForStoredCredentialsAsync(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCollaborationUserCredential) Implements ITelteNex.GetCollabCredentialsForStoredCredentialsAsync
            Return MyBase.Channel.GetCollabCredentialsForStoredCredentialsAsync(CollabAgentName, UserID, ClientID)
        End Function
    
        ''' <summary>
        ''' userName, Password and APIKey travel as ordinary String parameters in the message.
        ''' Whatever protection they get in transit comes from the binding this client was
        ''' configured with. Six arguments are forwarded in the order shown.
        ''' </summary>
        Public Function SaveCollabcredentials(ByVal userName As String, ByVal Password As String, ByVal APIKey As String, ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As Boolean Implements ITelteNex.SaveCollabcredentials
            Return MyBase.Channel.SaveCollabcredentials(userName, Password, APIKey, CollabAgentName, UserID, ClientID)
        End Function
        
        Public Function SaveCollabcredentialsAsync(ByVal userName As String, ByVal Password As String, ByVal APIKey As String, ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveCollabcredentialsAsync
            Return MyBase.Channel.SaveCollabcredentialsAsync(userName, Password, APIKey, CollabAgentName, UserID, ClientID)
        End Function
    
        ''' <summary>
        ''' Takes no arguments, so nothing here limits it to one client or user. The service alone
        ''' determines its reach and its Boolean result.
        ''' </summary>
        Public Function DecryptALLCollabCreds() As Boolean Implements ITelteNex.DecryptALLCollabCreds
            Return MyBase.Channel.DecryptALLCollabCreds
        End Function
        
        Public Function DecryptALLCollabCredsAsync() As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.DecryptALLCollabCredsAsync
            Return MyBase.Channel.DecryptALLCollabCredsAsync
        End Function
    
        ''' <summary>
        ''' CollaCredsID is an Integer, and the password comes back as a plain String in the reply.
        ''' </summary>
        Public Function GetCollabCredPassword(ByVal CollaCredsID As Integer) As String Implements ITelteNex.GetCollabCredPassword
            Return MyBase.Channel.GetCollabCredPassword(CollaCredsID)
        End Function
        
        Public Function GetCollabCredPasswordAsync(ByVal CollaCredsID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetCollabCredPasswordAsync
            Return MyBase.Channel.GetCollabCredPasswordAsync(CollaCredsID)
        End Function
    
        ''' <summary>
        ''' Parameterless like DecryptALLCollabCreds. Its Boolean result is whatever the service
        ''' reports.
        ''' </summary>
        Public Function EncryptALLCollabCreds() As Boolean Implements ITelteNex.EncryptALLCollabCreds
            Return MyBase.Channel.EncryptALLCollabCreds
        End Function
        
        Public Function EncryptALLCollabCredsAsync() As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.EncryptALLCollabCredsAsync
            Return MyBase.Channel.EncryptALLCollabCredsAsync
        End Function
    
        ''' <summary>
        ''' DocType is a single String filter. GetDocumentsByCCMasterIDAndDocTypes below accepts
        ''' several types in one call.
        ''' </summary>
        Public Function GetDocumentsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String) As tblDocument() Implements ITelteNex.GetDocumentsByCCMasterID
            Return MyBase.Channel.GetDocumentsByCCMasterID(ccMasterID, ClientID, DocType)
        End Function
        
        Public Function GetDocumentsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String) As System.Threading.Tasks.Task(Of tblDocument()) Implements ITelteNex.GetDocumentsByCCMasterIDAsync
            Return MyBase.Channel.GetDocumentsByCCMasterIDAsync(ccMasterID, ClientID, DocType)
        End Function
    
        ''' <summary>
        ''' Adds storageLocation as a fourth String after DocType. DocType and storageLocation are
        ''' adjacent Strings, so a swap compiles.
        ''' </summary>
        Public Function GetDocumentsByCCMasterIDAndStorageLocation(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String, ByVal storageLocation As String) As tblDocument() Implements ITelteNex.GetDocumentsByCCMasterIDAndStorageLocation
            Return MyBase.Channel.GetDocumentsByCCMasterIDAndStorageLocation(ccMasterID, ClientID, DocType, storageLocation)
        End Function
        
        Public Function GetDocumentsByCCMasterIDAndStorageLocationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String, ByVal storageLocation As String) As System.Threading.Tasks.Task(Of tblDocument()) Implements ITelteNex.GetDocumentsByCCMasterIDAndStorageLocationAsync
            Return MyBase.Channel.GetDocumentsByCCMasterIDAndStorageLocationAsync(ccMasterID, ClientID, DocType, storageLocation)
        End Function
    
        ''' <summary>
        ''' Sends the DocTypes String array as one argument, so several document types are fetched
        ''' in a single round trip. An empty array or Nothing is forwarded as is, and the service
        ''' decides what either returns.
        ''' </summary>
        Public Function GetDocumentsByCCMasterIDAndDocTypes(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocTypes() As String) As tblDocument() Implements ITelteNex.GetDocumentsByCCMasterIDAndDocTypes
            Return MyBase.Channel.GetDocumentsByCCMasterIDAndDocTypes(ccMasterID, ClientID, DocTypes)
        End Function
        
    End Class
End Namespace
