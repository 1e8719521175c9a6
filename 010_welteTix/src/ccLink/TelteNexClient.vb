' Wraps the ITelteNex service contract in a ClientBase proxy. Each operation comes in a blocking
' form and a Task-returning form, and both hand their arguments unchanged to the base class's
' Channel and return whatever it gives back. No member here validates, converts or caches
' anything, so argument checks and reply handling belong to callers and to the service. The
' constructors choose where endpoint settings come from: configuration, or a binding and address
' built in code. Only the parameterless constructor adds the OffTheFormsContext behavior. The
' channel lives in the base class and is shared by every call made through one instance.
Option Strict On
Option Explicit On


Namespace ccLink
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' Every operation below passes its arguments straight to MyBase.Channel, which ClientBase
        ''' opens on first use. A transport failure leaves the client Faulted, and every later call
        ''' on it throws, so a faulted instance has to be aborted and replaced, not retried. Dispose
        ''' calls Close, which itself throws on a faulted client. This parameterless form reads the
        ''' single client endpoint configured for ITelteNex. ClientBase throws
        ''' InvalidOperationException if the configuration has none, or more than one, for that
        ''' contract.
        ''' </summary>
        Public Sub New()
            ' MyBase.New has to be the first statement of a Visual Basic constructor. It builds
            ' the endpoint from configuration, so Endpoint is already populated when the next line
            ' reads it.
            MyBase.New
            ' The behavior must be in place before the first operation opens the channel, because
            ' the endpoint description is read when the factory opens. Only this constructor adds
            ' it, so clients built through any of the other four run without OffTheFormsContext.
            ' Those callers would have to add it to Endpoint.Behaviors themselves before the first
            ' call. Behaviors is keyed by type, so adding a second OffTheFormsContext to a client
            ' built here throws ArgumentException.
            Endpoint.Behaviors.Add(New OffTheFormsContext)
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element whose name matches endpointConfigurationName, rather than the
        ''' single element for the contract. A name that matches nothing makes the base constructor
        ''' throw InvalidOperationException before any call is made. No behavior is added here.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviors from the named configuration entry but replaces its address
        ''' with remoteAddress. The base class turns the string into an EndpointAddress, so text
        ''' that is not an absolute URI fails with UriFormatException during construction rather
        ''' than on the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the address arrives already built. Any headers or identity
        ''' set on that EndpointAddress therefore travel with it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely from code and reads no configuration file, so a missing or
        ''' duplicate endpoint entry does not matter. Settings such as timeouts and message size
        ''' limits come only from the binding object passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the file key as a Long and ClientID as an Integer, a pattern most operations below
        ''' follow. Option Strict On makes these types binding for callers: a Long client number
        ''' must go through CInt, which throws OverflowException above 2,147,483,647, so
        ''' 2,000,000,000 converts but 3,000,000,000 does not. The call blocks until a reply
        ''' arrives; if the binding's send timeout expires first, TimeoutException propagates
        ''' instead.
        ''' </summary>
        Public Function GetDisclosureByFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As DISCLOSURE() Implements ITelteNex.GetDisclosureByFile
            Return MyBase.Channel.GetDisclosureByFile(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Returns the channel's task without awaiting it, so no continuation runs in this class. A
        ''' caller that drops the task never observes a fault it carries, yet that fault still
        ''' leaves this client unusable for later calls.
        ''' </summary>
        Public Function GetDisclosureByFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of DISCLOSURE()) Implements ITelteNex.GetDisclosureByFileAsync
            Return MyBase.Channel.GetDisclosureByFileAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' docs is forwarded as a plain Tuple array. The two string items of each element carry no
        ''' names, so callers must keep the order the service expects. An empty array, or an element
        ''' that is Nothing, reaches the service unchanged. The Boolean is the service's own answer;
        ''' a transport failure surfaces as an exception, never as False.
        ''' </summary>
        Public Function UpdatePolicyDocs(ByVal docs() As System.Tuple(Of String, String), ByVal ClientID As Integer) As Boolean Implements ITelteNex.UpdatePolicyDocs
            Return MyBase.Channel.UpdatePolicyDocs(docs, ClientID)
        End Function
        
        Public Function UpdatePolicyDocsAsync(ByVal docs() As System.Tuple(Of String, String), ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdatePolicyDocsAsync
            Return MyBase.Channel.UpdatePolicyDocsAsync(docs, ClientID)
        End Function
        
        ''' <summary>
        ''' PolicyType, productsuffix and produtName are three adjacent strings, so swapping any two
        ''' still compiles and only the service can notice. Named arguments at call sites guard
        ''' against that.
        ''' </summary>
        Public Function TalveRiaDuplicateCheck(ByVal ccMasterid As Long, ByVal Clientid As Integer, ByVal PolicyType As String, ByVal productsuffix As String, ByVal produtName As String) As Boolean Implements ITelteNex.TalveRiaDuplicateCheck
            Return MyBase.Channel.TalveRiaDuplicateCheck(ccMasterid, Clientid, PolicyType, productsuffix, produtName)
        End Function
        
        ''' <summary>
        ''' Same five arguments in the same order as the blocking form. Swapping the strings is just
        ''' as silent here.
        ''' </summary>
        Public Function TalveRiaDuplicateCheckAsync(ByVal ccMasterid As Long, ByVal Clientid As Integer, ByVal PolicyType As String, ByVal productsuffix As String, ByVal produtName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.TalveRiaDuplicateCheckAsync
            Return MyBase.Channel.TalveRiaDuplicateCheckAsync(ccMasterid, Clientid, PolicyType, productsuffix, produtName)
        End Function
        
        ''' <summary>
        ''' Takes thirteen positional arguments, eleven of them strings. needByDate travels as text
        ''' rather than Date, so its format is whatever the caller produces; nothing here parses or
        ''' checks it. The parameter list is copied in the same order into the channel call, so any
        ''' change to one list must be mirrored in the other and in ITelteNex.
        ''' </summary>
        Public Function saveTitleCurativeOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal Requestcontent As String, ByVal isQuote As Boolean) As Boolean Implements ITelteNex.saveTitleCurativeOrderForACCMasterID
            Return MyBase.Channel.saveTitleCurativeOrderForACCMasterID(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, Requestcontent, isQuote)
        End Function
        
        ''' <summary>
        ''' Exceptions from this call come out when the returned task is awaited. With .Result or
        ''' .Wait they arrive wrapped in AggregateException instead.
        ''' </summary>
        Public Function saveTitleCurativeOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal Requestcontent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.saveTitleCurativeOrderForACCMasterIDAsync
            Return MyBase.Channel.saveTitleCurativeOrderForACCMasterIDAsync(FileNo, ClientNo, ccMasterID, orderID, status, userEmail, partner, docType, docIdentifier, userNote, needByDate, Requestcontent, isQuote)
        End Function
        
        ''' <summary>
        ''' Unlike most operations, the client arrives as the string ClientNo rather than an Integer
        ''' ClientID. A numeric client number must be turned into text first, so 42 becomes "42".
        ''' FileNo and the Long CCMasterID are sent alongside, and an array of tblTitleCurative
        ''' records comes back.
        ''' </summary>
        Public Function getTitleCurativeOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As tblTitleCurative() Implements ITelteNex.getTitleCurativeOrdersByCCMasterIDAndPartner
            Return MyBase.Channel.getTitleCurativeOrdersByCCMasterIDAndPartner(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        Public Function getTitleCurativeOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of tblTitleCurative()) Implements ITelteNex.getTitleCurativeOrdersByCCMasterIDAndPartnerAsync
            Return MyBase.Channel.getTitleCurativeOrdersByCCMasterIDAndPartnerAsync(FileNo, ClientNo, CCMasterID, partner)
        End Function
        
        ''' <summary>
        ''' orderID is a String, so a numeric order number needs ToString before it is passed.
        ''' ClientID comes last here, while updateTblTitleSearchOrderStatus takes the same three
        ''' values with ClientID first. Copying a call between the two therefore means reordering
        ''' the arguments.
        ''' </summary>
        Public Function updateTblTitleCurativeStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean Implements ITelteNex.updateTblTitleCurativeStatusByOrderIDandClientID
            Return MyBase.Channel.updateTblTitleCurativeStatusByOrderIDandClientID(orderID, OrderStatus, ClientID)
        End Function
        
        Public Function updateTblTitleCurativeStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.updateTblTitleCurativeStatusByOrderIDandClientIDAsync
            Return MyBase.Channel.updateTblTitleCurativeStatusByOrderIDandClientIDAsync(orderID, OrderStatus, ClientID)
        End Function
        
        ''' <summary>
        ''' This is the only operation taking an array of Long keys, so one request carries a whole
        ''' set of files rather than one call per file. An empty array is forwarded unchanged and
        ''' its handling is left to the service. A very long array counts against the binding's
        ''' message size limit and can make the call fail.
        ''' </summary>
        Public Function GetworkFlowFiles(ByVal ccMasterID() As Long, ByVal ClientID As Integer) As files() Implements ITelteNex.GetworkFlowFiles
            Return MyBase.Channel.GetworkFlowFiles(ccMasterID, ClientID)
        End Function
        
        Public Function GetworkFlowFilesAsync(ByVal ccMasterID() As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of files()) Implements ITelteNex.GetworkFlowFilesAsync
            Return MyBase.Channel.GetworkFlowFilesAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' ClientID leads, followed by two adjacent strings, orderID then plantFileNumber. Both
        ''' strings are forwarded without trimming, so stray spaces reach the service.
        ''' </summary>
        Public Function updateTblTitleSearchPlantFileNumber(ByVal ClientID As Integer, ByVal orderID As String, ByVal plantFileNumber As String) As Boolean Implements ITelteNex.updateTblTitleSearchPlantFileNumber
            Return MyBase.Channel.updateTblTitleSearchPlantFileNumber(ClientID, orderID, plantFileNumber)
        End Function
        
        Public Function updateTblTitleSearchPlantFileNumberAsync(ByVal ClientID As Integer, ByVal orderID As String, ByVal plantFileNumber As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.updateTblTitleSearchPlantFileNumberAsync
            Return MyBase.Channel.updateTblTitleSearchPlantFileNumberAsync(ClientID, orderID, plantFileNumber)
        End Function
        
        ''' <summary>
        ''' Date is a value type, so each of the four date arguments always carries a value and this
        ''' signature cannot send "no date". A caller without a date passes Date's default value,
        ''' Date.MinValue, and the service receives exactly that. escrowApplicable sits among the
        ''' dates as a separate flag.
        ''' </summary>
        Public Function UpdateccMasterSpecialFieldsForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date) As Boolean Implements ITelteNex.UpdateccMasterSpecialFieldsForEmailNotification
            Return MyBase.Channel.UpdateccMasterSpecialFieldsForEmailNotification(ccMasterID, ClientID, specialEffDate, escrowApplicable, escrowApplicableDate, loancommitmentDeadline, inspectionDeadline)
        End Function
        
        Public Function UpdateccMasterSpecialFieldsForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateccMasterSpecialFieldsForEmailNotificationAsync
            Return MyBase.Channel.UpdateccMasterSpecialFieldsForEmailNotificationAsync(ccMasterID, ClientID, specialEffDate, escrowApplicable, escrowApplicableDate, loancommitmentDeadline, inspectionDeadline)
        End Function
        
        ''' <summary>
        ''' Takes the seven parameters of the operation above in the same order, plus
        ''' secondEscrowApplicable and secondEscrowApplicableDate at the end. A call to the shorter
        ''' form can therefore be widened by appending two arguments. Nothing here links the two
        ''' operations; which one to call is the caller's choice.
        ''' </summary>
        Public Function UpdateCCMasterAllSpecialFieldsForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date, ByVal secondEscrowApplicable As Boolean, ByVal secondEscrowApplicableDate As Date) As Boolean Implements ITelteNex.UpdateCCMasterAllSpecialFieldsForEmailNotification
            Return MyBase.Channel.UpdateCCMasterAllSpecialFieldsForEmailNotification(ccMasterID, ClientID, specialEffDate, escrowApplicable, escrowApplicableDate, loancommitmentDeadline, inspectionDeadline, secondEscrowApplicable, secondEscrowApplicableDate)
        End Function
        
        Public Function UpdateCCMasterAllSpecialFieldsForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date, ByVal secondEscrowApplicable As Boolean, ByVal secondEscrowApplicableDate As Date) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateCCMasterAllSpecialFieldsForEmailNotificationAsync
            Return MyBase.Channel.UpdateCCMasterAllSpecialFieldsForEmailNotificationAsync(ccMasterID, ClientID, specialEffDate, escrowApplicable, escrowApplicableDate, loancommitmentDeadline, inspectionDeadline, secondEscrowApplicable, secondEscrowApplicableDate)
        End Function
        
        ''' <summary>
        ''' Both addresses are forwarded as plain strings, with no format check and no trimming.
        ''' </summary>
        Public Function UpdateccMasterCustomerAndProcessorForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal custEmailAddress As String, ByVal processorEmailAddress As String) As Boolean Implements ITelteNex.UpdateccMasterCustomerAndProcessorForEmailNotification
            Return MyBase.Channel.UpdateccMasterCustomerAndProcessorForEmailNotification(ccMasterID, ClientID, custEmailAddress, processorEmailAddress)
        End Function
        
        Public Function UpdateccMasterCustomerAndProcessorForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal custEmailAddress As String, ByVal processorEmailAddress As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateccMasterCustomerAndProcessorForEmailNotificationAsync
            Return MyBase.Channel.UpdateccMasterCustomerAndProcessorForEmailNotificationAsync(ccMasterID, ClientID, custEmailAddress, processorEmailAddress)
        End Function
        
        ''' <summary>
        ''' Only UserID is sent and no timestamp leaves this client, so any date or time recorded
        ''' comes from the service side.
        ''' </summary>
        Public Function SaveOrderExpressVisitedDateTime(ByVal UserID As String) As Boolean Implements ITelteNex.SaveOrderExpressVisitedDateTime
            Return MyBase.Channel.SaveOrderExpressVisitedDateTime(UserID)
        End Function
        
        Public Function SaveOrderExpressVisitedDateTimeAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SaveOrderExpressVisitedDateTimeAsync
            Return MyBase.Channel.SaveOrderExpressVisitedDateTimeAsync(UserID)
        End Function
        
        ''' <summary>
        ''' Returns the count as an Integer. A transport failure raises an exception rather than
        ''' producing zero, so a zero result comes from the service's reply.
        ''' </summary>
        Public Function GetOrderMakerUpdatedItemsCountByUserID(ByVal UserID As String) As Integer Implements ITelteNex.GetOrderMakerUpdatedItemsCountByUserID
            Return MyBase.Channel.GetOrderMakerUpdatedItemsCountByUserID(UserID)
        End Function
        
        Public Function GetOrderMakerUpdatedItemsCountByUserIDAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Integer) Implements ITelteNex.GetOrderMakerUpdatedItemsCountByUserIDAsync
            Return MyBase.Channel.GetOrderMakerUpdatedItemsCountByUserIDAsync(UserID)
        End Function
        
        ''' <summary>
        ''' The dictionary is a fresh instance built from the reply, so changing it does not affect
        ''' the service. Reading an absent key with the indexer throws KeyNotFoundException;
        ''' TryGetValue avoids that.
        ''' </summary>
        Public Function GetStates(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of String, String) Implements ITelteNex.GetStates
            Return MyBase.Channel.GetStates(ClientID)
        End Function
        
        ''' <summary>
        ''' Awaiting yields the same dictionary the blocking form returns. Waiting with .Result
        ''' instead wraps any fault in AggregateException.
        ''' </summary>
        Public Function GetStatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String)) Implements ITelteNex.GetStatesAsync
            Return MyBase.Channel.GetStatesAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' Identifies the user three ways at once, by UserEmail, UserName and UserId, all strings
        ''' and all after ClientID. In GetUserOpenFiles below, UserId is the second argument instead
        ''' of the fourth.
        ''' </summary>
        Public Function GetUserMyFiles(ByVal ClientID As Integer, ByVal UserEmail As String, ByVal UserName As String, ByVal UserId As String) As CCMASTER() Implements ITelteNex.GetUserMyFiles
            Return MyBase.Channel.GetUserMyFiles(ClientID, UserEmail, UserName, UserId)
        End Function
        
        Public Function GetUserMyFilesAsync(ByVal ClientID As Integer, ByVal UserEmail As String, ByVal UserName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of CCMASTER()) Implements ITelteNex.GetUserMyFilesAsync
            Return MyBase.Channel.GetUserMyFilesAsync(ClientID, UserEmail, UserName, UserId)
        End Function
        
        ''' <summary>
        ''' numberOfRecordsReturned is forwarded without bounds checks, so zero or a negative number
        ''' reaches the service as is. searchByFileNumber is sent alongside as a string.
        ''' </summary>
        Public Function GetUserOpenFiles(ByVal ClientID As Integer, ByVal UserId As String, ByVal numberOfRecordsReturned As Integer, ByVal searchByFileNumber As String) As uspGetOpenFilesByUserID_Result() Implements ITelteNex.GetUserOpenFiles
            Return MyBase.Channel.GetUserOpenFiles(ClientID, UserId, numberOfRecordsReturned, searchByFileNumber)
        End Function
        
        Public Function GetUserOpenFilesAsync(ByVal ClientID As Integer, ByVal UserId As String, ByVal numberOfRecordsReturned As Integer, ByVal searchByFileNumber As String) As System.Threading.Tasks.Task(Of uspGetOpenFilesByUserID_Result()) Implements ITelteNex.GetUserOpenFilesAsync
            Return MyBase.Channel.GetUserOpenFilesAsync(ClientID, UserId, numberOfRecordsReturned, searchByFileNumber)
        End Function
        
        ''' <summary>
        ''' Unlike the Update operations that return Boolean, this one returns a String whose
        ''' content the service defines. Callers have to compare it with what the service sends
        ''' rather than test it for True.
        ''' </summary>
        Public Function InsertInToTblUserOpenFiles(ByVal ClientId As Integer, ByVal CCMasterId As Long, ByVal UserId As String) As String Implements ITelteNex.InsertInToTblUserOpenFiles
            Return MyBase.Channel.InsertInToTblUserOpenFiles(ClientId, CCMasterId, UserId)
        End Function
        
        Public Function InsertInToTblUserOpenFilesAsync(ByVal ClientId As Integer, ByVal CCMasterId As Long, ByVal UserId As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertInToTblUserOpenFilesAsync
            Return MyBase.Channel.InsertInToTblUserOpenFilesAsync(ClientId, CCMasterId, UserId)
        End Function
        
        ''' <summary>
        ''' isSettlementAgent is an Integer even though active beside it is a Boolean. A caller
        ''' holding a Boolean must convert it explicitly under Option Strict, and CInt(True) gives
        ''' -1 in Visual Basic, not 1, so the service would receive -1.
        ''' </summary>
        Public Function InsertInToTblUserSponsoredBy(ByVal UserId As String, ByVal sponsoredByUserID As String, ByVal sponsoredByClient As Integer, ByVal roleName As String, ByVal active As Boolean, ByVal isSettlementAgent As Integer) As String Implements ITelteNex.InsertInToTblUserSponsoredBy
            Return MyBase.Channel.InsertInToTblUserSponsoredBy(UserId, sponsoredByUserID, sponsoredByClient, roleName, active, isSettlementAgent)
        End Function
        
        Public Function InsertInToTblUserSponsoredByAsync(ByVal UserId As String, ByVal sponsoredByUserID As String, ByVal sponsoredByClient As Integer, ByVal roleName As String, ByVal active As Boolean, ByVal isSettlementAgent As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertInToTblUserSponsoredByAsync
            Return MyBase.Channel.InsertInToTblUserSponsoredByAsync(UserId, sponsoredByUserID, sponsoredByClient, roleName, active, isSettlementAgent)
        End Function
        
        ''' <summary>
        ''' The request carries only the client number and the active flag, with no user identifier,
        ''' unlike the insert above. It therefore cannot target one user's row by itself.
        ''' </summary>
        Public Function UpdateTblUserSponsoredBy(ByVal sponsoredByClient As Integer, ByVal active As Boolean) As Boolean Implements ITelteNex.UpdateTblUserSponsoredBy
            Return MyBase.Channel.UpdateTblUserSponsoredBy(sponsoredByClient, active)
        End Function
        
        Public Function UpdateTblUserSponsoredByAsync(ByVal sponsoredByClient As Integer, ByVal active As Boolean) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateTblUserSponsoredByAsync
            Return MyBase.Channel.UpdateTblUserSponsoredByAsync(sponsoredByClient, active)
        End Function
        
        ''' <summary>
        ''' Same three values as updateTblTitleCurativeStatusByOrderIDandClientID, but with ClientID
        ''' first. The two orders cannot be mixed up silently only because ClientID is an Integer
        ''' and the others are strings.
        ''' </summary>
        Public Function updateTblTitleSearchOrderStatus(ByVal ClientID As Integer, ByVal orderID As String, ByVal OrderStatus As String) As Boolean Implements ITelteNex.updateTblTitleSearchOrderStatus
            Return MyBase.Channel.updateTblTitleSearchOrderStatus(ClientID, orderID, OrderStatus)
        End Function
        
        Public Function updateTblTitleSearchOrderStatusAsync(ByVal ClientID As Integer, ByVal orderID As String, ByVal OrderStatus As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.updateTblTitleSearchOrderStatusAsync
            Return MyBase.Channel.updateTblTitleSearchOrderStatusAsync(ClientID, orderID, OrderStatus)
        End Function
        
        ''' <summary>
        ''' CurrentOrClosingDate is a String rather than a Boolean or an enumeration, so the service
        ''' decides which values it accepts. The client sends whatever text it is given.
        ''' </summary>
        Public Function UpdateUseCurrentOrClosingDateInOfficeSettings(ByVal ClientID As Integer, ByVal CurrentOrClosingDate As String) As Boolean Implements ITelteNex.UpdateUseCurrentOrClosingDateInOfficeSettings
            Return MyBase.Channel.UpdateUseCurrentOrClosingDateInOfficeSettings(ClientID, CurrentOrClosingDate)
        End Function
        
        Public Function UpdateUseCurrentOrClosingDateInOfficeSettingsAsync(ByVal ClientID As Integer, ByVal CurrentOrClosingDate As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateUseCurrentOrClosingDateInOfficeSettingsAsync
            Return MyBase.Channel.UpdateUseCurrentOrClosingDateInOfficeSettingsAsync(ClientID, CurrentOrClosingDate)
        End Function
        
        ''' <summary>
        ''' NumberOfOpenFiles is an Integer here, while the office-settings operation below takes
        ''' numberOfMyFiles as a String. A file count therefore goes to one as 10 and to the other
        ''' as "10".
        ''' </summary>
        Public Function InsertOrUpdateInToPersonalSettings(ByVal UserId As String, ByVal NumberOfOpenFiles As Integer, ByVal receiveEmailNotification As Boolean, ByVal receiveTextNotification As Boolean) As String Implements ITelteNex.InsertOrUpdateInToPersonalSettings
            Return MyBase.Channel.InsertOrUpdateInToPersonalSettings(UserId, NumberOfOpenFiles, receiveEmailNotification, receiveTextNotification)
        End Function
        
        Public Function InsertOrUpdateInToPersonalSettingsAsync(ByVal UserId As String, ByVal NumberOfOpenFiles As Integer, ByVal receiveEmailNotification As Boolean, ByVal receiveTextNotification As Boolean) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertOrUpdateInToPersonalSettingsAsync
            Return MyBase.Channel.InsertOrUpdateInToPersonalSettingsAsync(UserId, NumberOfOpenFiles, receiveEmailNotification, receiveTextNotification)
        End Function
        
        ''' <summary>
        ''' ClientID comes last, after three strings. Because numberOfMyFiles is text, a non-numeric
        ''' value such as "abc" is not stopped on this side.
        ''' </summary>
        Public Function InsertOrUpdateIntoOfficeSettings(ByVal UserId As String, ByVal UserFileGroupName As String, ByVal numberOfMyFiles As String, ByVal ClientID As Integer) As String Implements ITelteNex.InsertOrUpdateIntoOfficeSettings
            Return MyBase.Channel.InsertOrUpdateIntoOfficeSettings(UserId, UserFileGroupName, numberOfMyFiles, ClientID)
        End Function
        
        Public Function InsertOrUpdateIntoOfficeSettingsAsync(ByVal UserId As String, ByVal UserFileGroupName As String, ByVal numberOfMyFiles As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertOrUpdateIntoOfficeSettingsAsync
            Return MyBase.Channel.InsertOrUpdateIntoOfficeSettingsAsync(UserId, UserFileGroupName, numberOfMyFiles, ClientID)
        End Function
        
        ''' <summary>
        ''' UserEmail comes first, the Long CCMasterID second and ClientID third. status is free
        ''' text that is forwarded unchecked.
        ''' </summary>
        Public Function InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant(ByVal UserEmail As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal status As String) As Boolean Implements ITelteNex.InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant
            Return MyBase.Channel.InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant(UserEmail, CCMasterID, ClientID, status)
        End Function
        
        Public Function InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantAsync(ByVal UserEmail As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantAsync
            Return MyBase.Channel.InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantAsync(UserEmail, CCMasterID, ClientID, status)
        End Function
        
        ''' <summary>
        ''' critDate is a Date value and cannot be Nothing. critItemType leads, with CCMasterID and
        ''' ClientID after the date.
        ''' </summary>
        Public Function InsertCriticalItem(ByVal critItemType As String, ByVal critDate As Date, ByVal CCMasterID As Long, ByVal ClientID As Integer) As Boolean Implements ITelteNex.InsertCriticalItem
            Return MyBase.Channel.InsertCriticalItem(critItemType, critDate, CCMasterID, ClientID)
        End Function
        
        Public Function InsertCriticalItemAsync(ByVal critItemType As String, ByVal critDate As Date, ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertCriticalItemAsync
            Return MyBase.Channel.InsertCriticalItemAsync(critItemType, critDate, CCMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' The Long result has the type that ccMasterID parameters elsewhere expect, so it can be
        ''' passed straight on, for example into GetDisclosureByFile with the same ClientId.
        ''' </summary>
        Public Function GetCCMasterIdByClientIdAndFileNo(ByVal ClientId As Integer, ByVal FileNo As String) As Long Implements ITelteNex.GetCCMasterIdByClientIdAndFileNo
            Return MyBase.Channel.GetCCMasterIdByClientIdAndFileNo(ClientId, FileNo)
        End Function
        
        Public Function GetCCMasterIdByClientIdAndFileNoAsync(ByVal ClientId As Integer, ByVal FileNo As String) As System.Threading.Tasks.Task(Of Long) Implements ITelteNex.GetCCMasterIdByClientIdAndFileNoAsync
            Return MyBase.Channel.GetCCMasterIdByClientIdAndFileNoAsync(ClientId, FileNo)
        End Function
        
        ''' <summary>
        ''' Returns the date as a String, not a Date, so the caller has to parse it. DateTime.Parse
        ''' follows the current culture, so a reply whose day and month are both 12 or under can
        ''' read differently on machines with different settings. ParseExact with a fixed format
        ''' avoids that.
        ''' </summary>
        Public Function GetCriticalDateForAnItemType(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As String Implements ITelteNex.GetCriticalDateForAnItemType
            Return MyBase.Channel.GetCriticalDateForAnItemType(ccMasterID, ClientID, critType)
        End Function
        
        Public Function GetCriticalDateForAnItemTypeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetCriticalDateForAnItemTypeAsync
            Return MyBase.Channel.GetCriticalDateForAnItemTypeAsync(ccMasterID, ClientID, critType)
        End Function
        
        ''' <summary>
        ''' Same parameters and String return as the critical-date lookup above; only the channel
        ''' operation differs. Calling the wrong one compiles without complaint.
        ''' </summary>
        Public Function GetReceivedDateForAnItemType(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As String Implements ITelteNex.GetReceivedDateForAnItemType
            Return MyBase.Channel.GetReceivedDateForAnItemType(ccMasterID, ClientID, critType)
        End Function
        
        Public Function GetReceivedDateForAnItemTypeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetReceivedDateForAnItemTypeAsync
            Return MyBase.Channel.GetReceivedDateForAnItemTypeAsync(ccMasterID, ClientID, critType)
        End Function
        
        ''' <summary>
        ''' ClientID comes before the Long key here, the reverse of the critical-date lookups, which
        ''' take ccMasterID first. userEmail is last.
        ''' </summary>
        Public Function GetRoleOfAnInformantUserForAFile(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal userEmail As String) As String Implements ITelteNex.GetRoleOfAnInformantUserForAFile
            Return MyBase.Channel.GetRoleOfAnInformantUserForAFile(ClientID, ccMasterID, userEmail)
        End Function
        
        Public Function GetRoleOfAnInformantUserForAFileAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal userEmail As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetRoleOfAnInformantUserForAFileAsync
            Return MyBase.Channel.GetRoleOfAnInformantUserForAFileAsync(ClientID, ccMasterID, userEmail)
        End Function
        
        ''' <summary>
        ''' Removes by the item's own Long ID plus ClientID; no CCMasterID is sent. The Boolean
        ''' comes from the service, and transport failures throw rather than returning False.
        ''' </summary>
        Public Function RemoveCriticalItem(ByVal critItemsID As Long, ByVal ClientID As Integer) As Boolean Implements ITelteNex.RemoveCriticalItem
            Return MyBase.Channel.RemoveCriticalItem(critItemsID, ClientID)
        End Function
        
        Public Function RemoveCriticalItemAsync(ByVal critItemsID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveCriticalItemAsync
            Return MyBase.Channel.RemoveCriticalItemAsync(critItemsID, ClientID)
        End Function
        
        ''' <summary>
        ''' Same two-argument shape as RemoveCriticalItem, keyed by existMortgageID, so the two
        ''' calls differ only in which ID type the caller holds.
        ''' </summary>
        Public Function RemoveMortgageItem(ByVal existMortgageID As Long, ByVal ClientID As Integer) As Boolean Implements ITelteNex.RemoveMortgageItem
            Return MyBase.Channel.RemoveMortgageItem(existMortgageID, ClientID)
        End Function
        
        Public Function RemoveMortgageItemAsync(ByVal existMortgageID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveMortgageItemAsync
            Return MyBase.Channel.RemoveMortgageItemAsync(existMortgageID, ClientID)
        End Function
        
        ''' <summary>
        ''' The three removal operations in this group narrow differently. This one goes by user,
        ''' client and roleName, the next by user alone, and the one after by user and client. Pick
        ''' the one whose arguments match the rows meant.
        ''' </summary>
        Public Function RemoveTblUserSponsoredBy(ByVal UserId As String, ByVal sponsoredByClient As Integer, ByVal roleName As String) As Boolean Implements ITelteNex.RemoveTblUserSponsoredBy
            Return MyBase.Channel.RemoveTblUserSponsoredBy(UserId, sponsoredByClient, roleName)
        End Function
        
        Public Function RemoveTblUserSponsoredByAsync(ByVal UserId As String, ByVal sponsoredByClient As Integer, ByVal roleName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveTblUserSponsoredByAsync
            Return MyBase.Channel.RemoveTblUserSponsoredByAsync(UserId, sponsoredByClient, roleName)
        End Function
        
        ''' <summary>
        ''' Only UserId is sent, so the request names neither a client nor a role.
        ''' </summary>
        Public Function RemoveTblUserSponsoredByUserID(ByVal UserId As String) As Boolean Implements ITelteNex.RemoveTblUserSponsoredByUserID
            Return MyBase.Channel.RemoveTblUserSponsoredByUserID(UserId)
        End Function
        
        Public Function RemoveTblUserSponsoredByUserIDAsync(ByVal UserId As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveTblUserSponsoredByUserIDAsync
            Return MyBase.Channel.RemoveTblUserSponsoredByUserIDAsync(UserId)
        End Function
        
        ''' <summary>
        ''' Sends UserId and sponsoredByClient but no roleName, which sits between the
        ''' single-argument form above and the three-argument form.
        ''' </summary>
        Public Function RemoveTblUserSponsoredByUserIDAndClientID(ByVal UserId As String, ByVal sponsoredByClient As Integer) As Boolean Implements ITelteNex.RemoveTblUserSponsoredByUserIDAndClientID
            Return MyBase.Channel.RemoveTblUserSponsoredByUserIDAndClientID(UserId, sponsoredByClient)
        End Function
        
        Public Function RemoveTblUserSponsoredByUserIDAndClientIDAsync(ByVal UserId As String, ByVal sponsoredByClient As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveTblUserSponsoredByUserIDAndClientIDAsync
            Return MyBase.Channel.RemoveTblUserSponsoredByUserIDAndClientIDAsync(UserId, sponsoredByClient)
        End Function
        
        ''' <summary>
        ''' Only CCMasterId travels with the request. Unlike GetCorpInfo, which takes BSFlag, this
        ''' signature has no separate flag argument.
        ''' </summary>
        Public Function GetBSInfoBasedOnCCMasterIdBSFlag(ByVal CCMasterId As Long) As BSINFO() Implements ITelteNex.GetBSInfoBasedOnCCMasterIdBSFlag
            Return MyBase.Channel.GetBSInfoBasedOnCCMasterIdBSFlag(CCMasterId)
        End Function
        
        Public Function GetBSInfoBasedOnCCMasterIdBSFlagAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of BSINFO()) Implements ITelteNex.GetBSInfoBasedOnCCMasterIdBSFlagAsync
            Return MyBase.Channel.GetBSInfoBasedOnCCMasterIdBSFlagAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' Long key, Integer client, then a partner string, the same shape as
        ''' GetTblERecordingResponse. The two differ only in the channel operation and the record
        ''' type returned.
        ''' </summary>
        Public Function GetTblPayOffTrackingResponse(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As tblPayoffTrackingPartnerResponse() Implements ITelteNex.GetTblPayOffTrackingResponse
            Return MyBase.Channel.GetTblPayOffTrackingResponse(ccmasterid, clientid, partner)
        End Function
        
        Public Function GetTblPayOffTrackingResponseAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblPayoffTrackingPartnerResponse()) Implements ITelteNex.GetTblPayOffTrackingResponseAsync
            Return MyBase.Channel.GetTblPayOffTrackingResponseAsync(ccmasterid, clientid, partner)
        End Function
        
        ''' <summary>
        ''' Same argument order as GetTblPayOffTrackingResponse, returning
        ''' tblERecordingResponseOrder records instead.
        ''' </summary>
        Public Function GetTblERecordingResponse(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As tblERecordingResponseOrder() Implements ITelteNex.GetTblERecordingResponse
            Return MyBase.Channel.GetTblERecordingResponse(ccmasterid, clientid, partner)
        End Function
        
        Public Function GetTblERecordingResponseAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblERecordingResponseOrder()) Implements ITelteNex.GetTblERecordingResponseAsync
            Return MyBase.Channel.GetTblERecordingResponseAsync(ccmasterid, clientid, partner)
        End Function
        
        ''' <summary>
        ''' Returns an array even though one ID is sent. Callers expecting a single record should
        ''' check Length, because zero or several elements arrive exactly as the service sends them.
        ''' </summary>
        Public Function GetBSInfoBasedOnBSInfoID(ByVal BSInfoID As Long) As BSINFO() Implements ITelteNex.GetBSInfoBasedOnBSInfoID
            Return MyBase.Channel.GetBSInfoBasedOnBSInfoID(BSInfoID)
        End Function
        
        Public Function GetBSInfoBasedOnBSInfoIDAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of BSINFO()) Implements ITelteNex.GetBSInfoBasedOnBSInfoIDAsync
            Return MyBase.Channel.GetBSInfoBasedOnBSInfoIDAsync(BSInfoID)
        End Function
        
        ''' <summary>
        ''' Returns a String rather than a Boolean, like the other Delete operations in this class,
        ''' so callers interpret the service's text.
        ''' </summary>
        Public Function DeleteFromBSInfoBasedOnBSInfoID(ByVal BSInfoID As Long) As String Implements ITelteNex.DeleteFromBSInfoBasedOnBSInfoID
            Return MyBase.Channel.DeleteFromBSInfoBasedOnBSInfoID(BSInfoID)
        End Function
        
        Public Function DeleteFromBSInfoBasedOnBSInfoIDAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.DeleteFromBSInfoBasedOnBSInfoIDAsync
            Return MyBase.Channel.DeleteFromBSInfoBasedOnBSInfoIDAsync(BSInfoID)
        End Function
        
        ''' <summary>
        ''' The record travels as a Dictionary(Of String, String), so field names and values are
        ''' both text. A misspelled key, or a number formatted for another culture, passes through
        ''' this class unchecked. CommandTypeSent is a String whose accepted values the service
        ''' defines.
        ''' </summary>
        Public Function InsertUpdateBSInfo(ByVal BSInfoId As Long, ByVal DBSInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String Implements ITelteNex.InsertUpdateBSInfo
            Return MyBase.Channel.InsertUpdateBSInfo(BSInfoId, DBSInfo, CommandTypeSent)
        End Function
        
        Public Function InsertUpdateBSInfoAsync(ByVal BSInfoId As Long, ByVal DBSInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertUpdateBSInfoAsync
            Return MyBase.Channel.InsertUpdateBSInfoAsync(BSInfoId, DBSInfo, CommandTypeSent)
        End Function
        
        ''' <summary>
        ''' bsOrder comes first here but third in GetCorpInfo, and both operations take CCMasterId
        ''' and BSFlag. Argument positions have to be checked when moving code between them.
        ''' </summary>
        Public Function GetCorpStateFromBSCorp(ByVal bsOrder As Integer, ByVal CCMasterId As Long, ByVal BSFlag As String) As String() Implements ITelteNex.GetCorpStateFromBSCorp
            Return MyBase.Channel.GetCorpStateFromBSCorp(bsOrder, CCMasterId, BSFlag)
        End Function
        
        Public Function GetCorpStateFromBSCorpAsync(ByVal bsOrder As Integer, ByVal CCMasterId As Long, ByVal BSFlag As String) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.GetCorpStateFromBSCorpAsync
            Return MyBase.Channel.GetCorpStateFromBSCorpAsync(bsOrder, CCMasterId, BSFlag)
        End Function
        
        ''' <summary>
        ''' Takes both the Long CCMasterId and the Long BSInfoID; swapping these two compiles, since
        ''' they share a type.
        ''' </summary>
        Public Function GetCorpInfo(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal bsOrder As Integer, ByVal BSInfoID As Long) As BSCORP() Implements ITelteNex.GetCorpInfo
            Return MyBase.Channel.GetCorpInfo(CCMasterId, BSFlag, bsOrder, BSInfoID)
        End Function
        
        Public Function GetCorpInfoAsync(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal bsOrder As Integer, ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of BSCORP()) Implements ITelteNex.GetCorpInfoAsync
            Return MyBase.Channel.GetCorpInfoAsync(CCMasterId, BSFlag, bsOrder, BSInfoID)
        End Function
        
        ''' <summary>
        ''' Returns a Boolean answer from the service. Transport failures throw rather than
        ''' reporting False.
        ''' </summary>
        Public Function VerifyBSInfoIDExistsInBSCORP(ByVal BSInfoID As Long) As Boolean Implements ITelteNex.VerifyBSInfoIDExistsInBSCORP
            Return MyBase.Channel.VerifyBSInfoIDExistsInBSCORP(BSInfoID)
        End Function
        
        Public Function VerifyBSInfoIDExistsInBSCORPAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.VerifyBSInfoIDExistsInBSCORPAsync
            Return MyBase.Channel.VerifyBSInfoIDExistsInBSCORPAsync(BSInfoID)
        End Function
        
        ''' <summary>
        ''' Same shape as InsertUpdateBSInfo: an Id, a string dictionary of fields and a
        ''' CommandTypeSent string. The dictionary keys are not checked here either.
        ''' </summary>
        Public Function InsertUpdateBSCORP(ByVal BSInfoId As Long, ByVal DBSCORPInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String Implements ITelteNex.InsertUpdateBSCORP
            Return MyBase.Channel.InsertUpdateBSCORP(BSInfoId, DBSCORPInfo, CommandTypeSent)
        End Function
        
        Public Function InsertUpdateBSCORPAsync(ByVal BSInfoId As Long, ByVal DBSCORPInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertUpdateBSCORPAsync
            Return MyBase.Channel.InsertUpdateBSCORPAsync(BSInfoId, DBSCORPInfo, CommandTypeSent)
        End Function
        
        ''' <summary>
        ''' Five of the six arguments are adjacent strings (BSFlag, BSFirst, BSLastName, BSSSnTaxId,
        ''' BSName), so positional mistakes compile. The ID comes back as a String, not a Long, and
        ''' must be converted before it is used as a BSInfoID. CLng(result) throws
        ''' InvalidCastException on non-numeric text.
        ''' </summary>
        Public Function GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal BSFirst As String, ByVal BSLastName As String, ByVal BSSSnTaxId As String, ByVal BSName As String) As String Implements ITelteNex.GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID
            Return MyBase.Channel.GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID(CCMasterId, BSFlag, BSFirst, BSLastName, BSSSnTaxId, BSName)
        End Function
        
        Public Function GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDAsync(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal BSFirst As String, ByVal BSLastName As String, ByVal BSSSnTaxId As String, ByVal BSName As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDAsync
            Return MyBase.Channel.GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDAsync(CCMasterId, BSFlag, BSFirst, BSLastName, BSSSnTaxId, BSName)
        End Function
        
        ''' <summary>
        ''' Returns fields as a string-to-string dictionary keyed only by CCMasterId. Values needing
        ''' numbers or dates must be parsed by the caller.
        ''' </summary>
        Public Function GetPolicyInfo(ByVal CCMasterId As Long) As System.Collections.Generic.Dictionary(Of String, String) Implements ITelteNex.GetPolicyInfo
            Return MyBase.Channel.GetPolicyInfo(CCMasterId)
        End Function
        
        Public Function GetPolicyInfoAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String)) Implements ITelteNex.GetPolicyInfoAsync
            Return MyBase.Channel.GetPolicyInfoAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' Same shape and return type as GetPolicyInfo; only the channel operation differs.
        ''' </summary>
        Public Function GetUnderWriterDetails(ByVal CCMasterId As Long) As System.Collections.Generic.Dictionary(Of String, String) Implements ITelteNex.GetUnderWriterDetails
            Return MyBase.Channel.GetUnderWriterDetails(CCMasterId)
        End Function
        
        Public Function GetUnderWriterDetailsAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String)) Implements ITelteNex.GetUnderWriterDetailsAsync
            Return MyBase.Channel.GetUnderWriterDetailsAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' Sends only CCMasterId and returns every TIENDORSEMENT the service sends for it, as an
        ''' array.
        ''' </summary>
        Public Function GetEndorsementInfo(ByVal CCMasterId As Long) As TIENDORSEMENT() Implements ITelteNex.GetEndorsementInfo
            Return MyBase.Channel.GetEndorsementInfo(CCMasterId)
        End Function
        
        Public Function GetEndorsementInfoAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT()) Implements ITelteNex.GetEndorsementInfoAsync
            Return MyBase.Channel.GetEndorsementInfoAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' Narrows the lookup with EndorsementId but still returns an array. Both keys are Long, so
        ''' their order is not checked by the compiler.
        ''' </summary>
        Public Function GetEndorsementInfoByCCMasterIDEndorsementID(ByVal CCMasterId As Long, ByVal EndorsementId As Long) As TIENDORSEMENT() Implements ITelteNex.GetEndorsementInfoByCCMasterIDEndorsementID
            Return MyBase.Channel.GetEndorsementInfoByCCMasterIDEndorsementID(CCMasterId, EndorsementId)
        End Function
        
        Public Function GetEndorsementInfoByCCMasterIDEndorsementIDAsync(ByVal CCMasterId As Long, ByVal EndorsementId As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT()) Implements ITelteNex.GetEndorsementInfoByCCMasterIDEndorsementIDAsync
            Return MyBase.Channel.GetEndorsementInfoByCCMasterIDEndorsementIDAsync(CCMasterId, EndorsementId)
        End Function
        
        ''' <summary>
        ''' Takes the endorsement key and CCMasterId as separate Long arguments, unlike
        ''' InsertUpdateBSInfo, which sends only its own key. Swapping the two still compiles.
        ''' </summary>
        Public Function InsertUpdateTIEndorsement(ByVal TIENDORSEMENTSID As Long, ByVal CCMasterId As Long, ByVal DTIEndorsement As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String Implements ITelteNex.InsertUpdateTIEndorsement
            Return MyBase.Channel.InsertUpdateTIEndorsement(TIENDORSEMENTSID, CCMasterId, DTIEndorsement, CommandTypeSent)
        End Function
        
        Public Function InsertUpdateTIEndorsementAsync(ByVal TIENDORSEMENTSID As Long, ByVal CCMasterId As Long, ByVal DTIEndorsement As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertUpdateTIEndorsementAsync
            Return MyBase.Channel.InsertUpdateTIEndorsementAsync(TIENDORSEMENTSID, CCMasterId, DTIEndorsement, CommandTypeSent)
        End Function
        
        ''' <summary>
        ''' Deletes by the endorsement key alone and returns the service's String reply.
        ''' </summary>
        Public Function DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID(ByVal EndorsementId As Long) As String Implements ITelteNex.DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID
            Return MyBase.Channel.DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID(EndorsementId)
        End Function
        
        Public Function DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDAsync(ByVal EndorsementId As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDAsync
            Return MyBase.Channel.DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDAsync(EndorsementId)
        End Function
        
        ''' <summary>
        ''' Counts arrive as strings in an array, so each element must be parsed; Integer.Parse on
        ''' "3" gives 3. Elements are positional with no names attached.
        ''' </summary>
        Public Function GetPropertyCountInforamtion(ByVal CCMasterId As Long) As String() Implements ITelteNex.GetPropertyCountInforamtion
            Return MyBase.Channel.GetPropertyCountInforamtion(CCMasterId)
        End Function
        
        Public Function GetPropertyCountInforamtionAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.GetPropertyCountInforamtionAsync
            Return MyBase.Channel.GetPropertyCountInforamtionAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' PropertyId comes before CCMasterId, the opposite of the key-first order elsewhere. Both
        ''' are Long, so swapping them compiles.
        ''' </summary>
        Public Function GetSatisfactionInforamtion(ByVal PropertyId As Long, ByVal CCMasterId As Long) As EXISTMTG() Implements ITelteNex.GetSatisfactionInforamtion
            Return MyBase.Channel.GetSatisfactionInforamtion(PropertyId, CCMasterId)
        End Function
        
        Public Function GetSatisfactionInforamtionAsync(ByVal PropertyId As Long, ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of EXISTMTG()) Implements ITelteNex.GetSatisfactionInforamtionAsync
            Return MyBase.Channel.GetSatisfactionInforamtionAsync(PropertyId, CCMasterId)
        End Function
        
        ''' <summary>
        ''' Looks up by ExistMtgID alone and still returns an array.
        ''' </summary>
        Public Function GetSatisfactionInforamtionByExistMtgID(ByVal ExistMtgID As Long) As EXISTMTG() Implements ITelteNex.GetSatisfactionInforamtionByExistMtgID
            Return MyBase.Channel.GetSatisfactionInforamtionByExistMtgID(ExistMtgID)
        End Function
        
        Public Function GetSatisfactionInforamtionByExistMtgIDAsync(ByVal ExistMtgID As Long) As System.Threading.Tasks.Task(Of EXISTMTG()) Implements ITelteNex.GetSatisfactionInforamtionByExistMtgIDAsync
            Return MyBase.Channel.GetSatisfactionInforamtionByExistMtgIDAsync(ExistMtgID)
        End Function
        
        ''' <summary>
        ''' Unlike the dictionary-based upserts, this one sends a typed EXISTMTG object, so its
        ''' members are checked at compile time. ExistMtgID and CCMasterId travel as separate
        ''' arguments, and nothing here checks that they agree with whatever etmtg holds.
        ''' </summary>
        Public Function InsertUpdateSatisfaction(ByVal ExistMtgID As Long, ByVal CCMasterId As Long, ByVal etmtg As EXISTMTG, ByVal CommandTypeSent As String) As String Implements ITelteNex.InsertUpdateSatisfaction
            Return MyBase.Channel.InsertUpdateSatisfaction(ExistMtgID, CCMasterId, etmtg, CommandTypeSent)
        End Function
        
        Public Function InsertUpdateSatisfactionAsync(ByVal ExistMtgID As Long, ByVal CCMasterId As Long, ByVal etmtg As EXISTMTG, ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertUpdateSatisfactionAsync
            Return MyBase.Channel.InsertUpdateSatisfactionAsync(ExistMtgID, CCMasterId, etmtg, CommandTypeSent)
        End Function
        
        ''' <summary>
        ''' Deletes by ExistMtgID and returns the service's String reply.
        ''' </summary>
        Public Function DeleteFromSatisfactionInforamtionByExistMtgID(ByVal ExistMtgID As Long) As String Implements ITelteNex.DeleteFromSatisfactionInforamtionByExistMtgID
            Return MyBase.Channel.DeleteFromSatisfactionInforamtionByExistMtgID(ExistMtgID)
        End Function
        
        Public Function DeleteFromSatisfactionInforamtionByExistMtgIDAsync(ByVal ExistMtgID As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.DeleteFromSatisfactionInforamtionByExistMtgIDAsync
            Return MyBase.Channel.DeleteFromSatisfactionInforamtionByExistMtgIDAsync(ExistMtgID)
        End Function
        
        ''' <summary>
        ''' Sends only CCMasterId and returns SETLCHRG records. That is the same type
        ''' InsertUpdateGrossIncome accepts, so a fetched element can be edited and passed back
        ''' through it.
        ''' </summary>
        Public Function Get110DataList(ByVal CCMasterId As Long) As SETLCHRG() Implements ITelteNex.Get110DataList
            Return MyBase.Channel.Get110DataList(CCMasterId)
        End Function
        
        Public Function Get110DataListAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of SETLCHRG()) Implements ITelteNex.Get110DataListAsync
            Return MyBase.Channel.Get110DataListAsync(CCMasterId)
        End Function
        
        ''' <summary>
        ''' Same shape as InsertUpdateSatisfaction: the record's own Long key, CCMasterId, a typed
        ''' SETLCHRG object and a CommandTypeSent string.
        ''' </summary>
        Public Function InsertUpdateGrossIncome(ByVal SETLCHARGSID As Long, ByVal CCMasterId As Long, ByVal stlchrg As SETLCHRG, ByVal CommandTypeSent As String) As String Implements ITelteNex.InsertUpdateGrossIncome
            Return MyBase.Channel.InsertUpdateGrossIncome(SETLCHARGSID, CCMasterId, stlchrg, CommandTypeSent)
        End Function
        
        Public Function InsertUpdateGrossIncomeAsync(ByVal SETLCHARGSID As Long, ByVal CCMasterId As Long, ByVal stlchrg As SETLCHRG, ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.InsertUpdateGrossIncomeAsync
            Return MyBase.Channel.InsertUpdateGrossIncomeAsync(SETLCHARGSID, CCMasterId, stlchrg, CommandTypeSent)
        End Function
        
        ''' <summary>
        ''' Deletes by SETLCHARGSID and returns the service's String reply.
        ''' </summary>
        Public Function DeleteFromGrossIncomeBySETLCHARGSID(ByVal SETLCHARGSID As Long) As String Implements ITelteNex.DeleteFromGrossIncomeBySETLCHARGSID
            Return MyBase.Channel.DeleteFromGrossIncomeBySETLCHARGSID(SETLCHARGSID)
        End Function
        
        Public Function DeleteFromGrossIncomeBySETLCHARGSIDAsync(ByVal SETLCHARGSID As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.DeleteFromGrossIncomeBySETLCHARGSIDAsync
            Return MyBase.Channel.DeleteFromGrossIncomeBySETLCHARGSIDAsync(SETLCHARGSID)
        End Function
        
        ''' <summary>
        ''' This is the only operation with no parameters, so its result cannot depend on any client
        ''' or file value sent from here.
        ''' </summary>
        Public Function GetOwnerLenderInstruments() As RECINSTRUM() Implements ITelteNex.GetOwnerLenderInstruments
            Return MyBase.Channel.GetOwnerLenderInstruments()
        End Function
        
        ''' <summary>
        ''' Like every Async member, this returns the channel's task directly, and a fault surfaces
        ''' only when the task is awaited.
        ''' </summary>
        Public Function GetOwnerLenderInstrumentsAsync() As System.Threading.Tasks.Task(Of RECINSTRUM()) Implements ITelteNex.GetOwnerLenderInstrumentsAsync
            Return MyBase.Channel.GetOwnerLenderInstrumentsAsync()
        End Function
        
    End Class
    
End Namespace
