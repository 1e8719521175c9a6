' Forwards each operation of the ITelteNex service contract through a WCF ClientBase channel,
' giving callers a blocking method and a Task-returning Async twin for each operation. Control
' runs from the caller into a one-line method, out through MyBase.Channel to the service, and back
' as the deserialized reply or an exception. The only state the methods share is the channel owned
' by the ClientBase instance. Sync and async calls on one object therefore travel over the same
' channel and stop working together once it faults. No member here depends on another having been
' called first, so any call order the service needs must be kept by callers.
Namespace ccLink
    
    Partial Public Class TelteNexClient
        Inherits System.ServiceModel.ClientBase(Of welteTix.ccLink.ITelteNex)
        Implements welteTix.ccLink.ITelteNex
        
        ''' <summary>
        ''' Every member of this class hands its arguments unchanged to MyBase.Channel and returns
        ''' whatever the service replies. Nothing is checked or defaulted here, so empty strings,
        ''' Nothing arrays and zero IDs reach the service as given. ClientBase opens the channel on
        ''' the first call. Once a call faults the channel, every later call on the same instance
        ''' throws CommunicationObjectFaultedException, so a faulted client has to be aborted and
        ''' replaced, not closed or reused. Add custom members in a separate Partial file of this
        ''' class, since this file mirrors ITelteNex member for member. The keys of the returned
        ''' Dictionary are unique, but their enumeration order carries no meaning.
        ''' </summary>
        Public Function getRateCalcStates(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, String) Implements ITelteNex.getRateCalcStates
            ' MyBase.Channel is read on each call rather than kept in a field of this class, so
            ' each member goes through whatever channel ClientBase currently holds for this
            ' instance.
            Return MyBase.Channel.getRateCalcStates(ClientID)
        End Function
        
        ''' <summary>
        ''' The channel's Task is returned without being awaited. Errors the service reports come
        ''' back through the Task and show up when the caller awaits it or reads Result, not when
        ''' this method returns.
        ''' </summary>
        Public Function getRateCalcStatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, String)) Implements ITelteNex.getRateCalcStatesAsync
            Return MyBase.Channel.getRateCalcStatesAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' This Sub has no reply value, so the caller learns that the insert failed only through an
        ''' exception, and success is just the absence of one. ccMasterID is a Long and ClientID an
        ''' Integer, so a call with the two swapped can still compile when the Integer widens to
        ''' Long.
        ''' </summary>
        Public Sub InsertIntoServiceGatewayUsedBy(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal serviceUsed As String, ByVal userEmail As String) Implements ITelteNex.InsertIntoServiceGatewayUsedBy
            MyBase.Channel.InsertIntoServiceGatewayUsedBy(ccMasterID, ClientID, serviceUsed, userEmail)
        End Sub
        
        ''' <summary>
        ''' The returned Task carries no result. Awaiting it only tells the caller that the call
        ''' finished or threw.
        ''' </summary>
        Public Function InsertIntoServiceGatewayUsedByAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal serviceUsed As String, ByVal userEmail As String) As System.Threading.Tasks.Task Implements ITelteNex.InsertIntoServiceGatewayUsedByAsync
            Return MyBase.Channel.InsertIntoServiceGatewayUsedByAsync(ccMasterID, ClientID, serviceUsed, userEmail)
        End Function
        
        ''' <summary>
        ''' The associated document ID comes back as a String, not as the Long used by the storage
        ''' and viewer members further down. A caller who needs a number must parse it and handle
        ''' Nothing or non-numeric text itself.
        ''' </summary>
        Public Function GetAssociatedDocumentIDByCritItemsIDAndSearchType(ByVal ClientID As Integer, ByVal critItemsID As Integer, ByVal searchType As String) As String Implements ITelteNex.GetAssociatedDocumentIDByCritItemsIDAndSearchType
            Return MyBase.Channel.GetAssociatedDocumentIDByCritItemsIDAndSearchType(ClientID, critItemsID, searchType)
        End Function
        
        ''' <summary>
        ''' Same three arguments as the blocking version. The String result is available only once
        ''' the Task completes.
        ''' </summary>
        Public Function GetAssociatedDocumentIDByCritItemsIDAndSearchTypeAsync(ByVal ClientID As Integer, ByVal critItemsID As Integer, ByVal searchType As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetAssociatedDocumentIDByCritItemsIDAndSearchTypeAsync
            Return MyBase.Channel.GetAssociatedDocumentIDByCritItemsIDAndSearchTypeAsync(ClientID, critItemsID, searchType)
        End Function
        
        ''' <summary>
        ''' orderID is a String here, while most file lookups in this class take a Long ccMasterID,
        ''' so the two identifiers are not interchangeable. An empty reply may arrive as a
        ''' zero-length array or as Nothing, depending on what the service sends, so loops over the
        ''' result should test for Nothing first.
        ''' </summary>
        Public Function GetTitleOrderUpdatesByOrderID(ByVal orderID As String, ByVal clientID As Integer, ByVal partner As String) As tblTitleSearch() Implements ITelteNex.GetTitleOrderUpdatesByOrderID
            Return MyBase.Channel.GetTitleOrderUpdatesByOrderID(orderID, clientID, partner)
        End Function
        
        ''' <summary>
        ''' Awaiting this Task yields the same tblTitleSearch array the blocking call returns, with
        ''' the same possibility of Nothing.
        ''' </summary>
        Public Function GetTitleOrderUpdatesByOrderIDAsync(ByVal orderID As String, ByVal clientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblTitleSearch()) Implements ITelteNex.GetTitleOrderUpdatesByOrderIDAsync
            Return MyBase.Channel.GetTitleOrderUpdatesByOrderIDAsync(orderID, clientID, partner)
        End Function
        
        ''' <summary>
        ''' The partner name is passed verbatim, so trimming or case matching happens only if the
        ''' service does it. Because tlkpPartner is a reference type, the reply can be Nothing when
        ''' the service sends null.
        ''' </summary>
        Public Function GetPartnerByPartnerName(ByVal partnerName As String) As tlkpPartner Implements ITelteNex.GetPartnerByPartnerName
            Return MyBase.Channel.GetPartnerByPartnerName(partnerName)
        End Function
        
        Public Function GetPartnerByPartnerNameAsync(ByVal partnerName As String) As System.Threading.Tasks.Task(Of tlkpPartner) Implements ITelteNex.GetPartnerByPartnerNameAsync
            Return MyBase.Channel.GetPartnerByPartnerNameAsync(partnerName)
        End Function
        
        ''' <summary>
        ''' Five String parameters sit side by side, so swapping company, orderType, CCOrderId,
        ''' status or ModifiedBy compiles without complaint and sends the wrong values. Named
        ''' arguments at call sites avoid that. The Boolean is the service's own verdict, and this
        ''' method adds no meaning to False.
        ''' </summary>
        Public Function UpdateBillingInfoStatus(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal status As String, ByVal ModifiedBy As String) As Boolean Implements ITelteNex.UpdateBillingInfoStatus
            Return MyBase.Channel.UpdateBillingInfoStatus(company, orderType, CCOrderId, status, ModifiedBy)
        End Function
        
        Public Function UpdateBillingInfoStatusAsync(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal status As String, ByVal ModifiedBy As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateBillingInfoStatusAsync
            Return MyBase.Channel.UpdateBillingInfoStatusAsync(company, orderType, CCOrderId, status, ModifiedBy)
        End Function
        
        ''' <summary>
        ''' Uses the same company, orderType and CCOrderId arguments as UpdateBillingInfoStatus but
        ''' sends agentFileID instead of a status. The two updates are separate round trips, so a
        ''' caller doing both gets no atomicity from this class.
        ''' </summary>
        Public Function UpdateBillingInfoWithAgentFileID(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal agentFileID As String) As Boolean Implements ITelteNex.UpdateBillingInfoWithAgentFileID
            Return MyBase.Channel.UpdateBillingInfoWithAgentFileID(company, orderType, CCOrderId, agentFileID)
        End Function
        
        Public Function UpdateBillingInfoWithAgentFileIDAsync(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal agentFileID As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateBillingInfoWithAgentFileIDAsync
            Return MyBase.Channel.UpdateBillingInfoWithAgentFileIDAsync(company, orderType, CCOrderId, agentFileID)
        End Function
        
        ''' <summary>
        ''' Returns a single tblJALROVIOOfficeID for the ccmasterid and ClientID pair. When the
        ''' service sends null, the result is Nothing, which callers must test before reading
        ''' members.
        ''' </summary>
        Public Function getJALROVIOOfficeIdByCcmasterid(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblJALROVIOOfficeID Implements ITelteNex.getJALROVIOOfficeIdByCcmasterid
            Return MyBase.Channel.getJALROVIOOfficeIdByCcmasterid(ccmasterid, ClientID)
        End Function
        
        Public Function getJALROVIOOfficeIdByCcmasteridAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblJALROVIOOfficeID) Implements ITelteNex.getJALROVIOOfficeIdByCcmasteridAsync
            Return MyBase.Channel.getJALROVIOOfficeIdByCcmasteridAsync(ccmasterid, ClientID)
        End Function
        
        ''' <summary>
        ''' ClientID, an Integer, comes fifth after three Strings, unlike the lookup above, where it
        ''' follows ccmasterid directly. The Boolean reply is the only sign of whether the insert
        ''' was accepted. Checking with getJALROVIOOfficeIdByCcmasterid first and inserting
        ''' afterwards takes two round trips, and nothing here stops another caller from inserting
        ''' in between.
        ''' </summary>
        Public Function InsertJALROVIOOfficeId(ByVal ccmasterId As Long, ByVal officeId As String, ByVal UnderwriterCode As String, ByVal CreatedBy As String, ByVal ClientID As Integer, ByVal firmID As String) As Boolean Implements ITelteNex.InsertJALROVIOOfficeId
            Return MyBase.Channel.InsertJALROVIOOfficeId(ccmasterId, officeId, UnderwriterCode, CreatedBy, ClientID, firmID)
        End Function
        
        Public Function InsertJALROVIOOfficeIdAsync(ByVal ccmasterId As Long, ByVal officeId As String, ByVal UnderwriterCode As String, ByVal CreatedBy As String, ByVal ClientID As Integer, ByVal firmID As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertJALROVIOOfficeIdAsync
            Return MyBase.Channel.InsertJALROVIOOfficeIdAsync(ccmasterId, officeId, UnderwriterCode, CreatedBy, ClientID, firmID)
        End Function
        
        ''' <summary>
        ''' The tblDocument objects are built from the reply message, so editing them on the client
        ''' changes nothing on the service.
        ''' </summary>
        Public Function GetCPLJacketDocumentsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblDocument() Implements ITelteNex.GetCPLJacketDocumentsByCCMasterID
            Return MyBase.Channel.GetCPLJacketDocumentsByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetCPLJacketDocumentsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblDocument()) Implements ITelteNex.GetCPLJacketDocumentsByCCMasterIDAsync
            Return MyBase.Channel.GetCPLJacketDocumentsByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Takes an array of Long IDs but returns Strings, and nothing here maps each returned
        ''' String back to an input ID, so callers comparing the two lists must convert one side.
        ''' The array is serialized into the request, so the service cannot alter the caller's array
        ''' even though VB passes the array reference ByVal.
        ''' </summary>
        Public Function FilesWithAValidCPL(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As String() Implements ITelteNex.FilesWithAValidCPL
            Return MyBase.Channel.FilesWithAValidCPL(ccmasteridlist, clientid)
        End Function
        
        ''' <summary>
        ''' The ID array is handed to the channel when this method is called. Changing it while the
        ''' Task is still pending is best avoided, since this method makes no copy.
        ''' </summary>
        Public Function FilesWithAValidCPLAsync(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.FilesWithAValidCPLAsync
            Return MyBase.Channel.FilesWithAValidCPLAsync(ccmasteridlist, clientid)
        End Function
        
        ''' <summary>
        ''' Same shape as FilesWithAValidCPL. Calling both for one list costs two round trips, and
        ''' the two answers are separate snapshots taken at different moments.
        ''' </summary>
        Public Function FilesWithAValidJacket(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As String() Implements ITelteNex.FilesWithAValidJacket
            Return MyBase.Channel.FilesWithAValidJacket(ccmasteridlist, clientid)
        End Function
        
        Public Function FilesWithAValidJacketAsync(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.FilesWithAValidJacketAsync
            Return MyBase.Channel.FilesWithAValidJacketAsync(ccmasteridlist, clientid)
        End Function
        
        ''' <summary>
        ''' IsClientUsingUnderwriter and HasClientsUsedUnderwriter both take an Integer and a String
        ''' and return a Boolean, so they are easy to confuse at call sites. They are distinct
        ''' service operations, and this class does not relate their answers.
        ''' </summary>
        Public Function IsClientUsingUnderwriter(ByVal clientID As Integer, ByVal UWName As String) As Boolean Implements ITelteNex.IsClientUsingUnderwriter
            Return MyBase.Channel.IsClientUsingUnderwriter(clientID, UWName)
        End Function
        
        Public Function IsClientUsingUnderwriterAsync(ByVal clientID As Integer, ByVal UWName As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.IsClientUsingUnderwriterAsync
            Return MyBase.Channel.IsClientUsingUnderwriterAsync(clientID, UWName)
        End Function
        
        ''' <summary>
        ''' Sends clientID, userEmail and titleSearchPartner. The remove operation below takes no
        ''' userEmail, so the service cannot learn from that call which user's preference is meant.
        ''' </summary>
        Public Function SetTitleSearchPartnerAsPreferred(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As Boolean Implements ITelteNex.SetTitleSearchPartnerAsPreferred
            Return MyBase.Channel.SetTitleSearchPartnerAsPreferred(clientID, userEmail, titleSearchPartner)
        End Function
        
        Public Function SetTitleSearchPartnerAsPreferredAsync(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.SetTitleSearchPartnerAsPreferredAsync
            Return MyBase.Channel.SetTitleSearchPartnerAsPreferredAsync(clientID, userEmail, titleSearchPartner)
        End Function
        
        ''' <summary>
        ''' Takes only clientID and titleSearchPartner. The misspelled member name is part of the
        ''' ITelteNex contract and has to stay as it is.
        ''' </summary>
        Public Function RemoveTitleSearchParterAsPreferred(ByVal clientID As Integer, ByVal titleSearchPartner As String) As Boolean Implements ITelteNex.RemoveTitleSearchParterAsPreferred
            Return MyBase.Channel.RemoveTitleSearchParterAsPreferred(clientID, titleSearchPartner)
        End Function
        
        ''' <summary>
        ''' Like its blocking twin, sends no userEmail. The Boolean is available only once the Task
        ''' completes.
        ''' </summary>
        Public Function RemoveTitleSearchParterAsPreferredAsync(ByVal clientID As Integer, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.RemoveTitleSearchParterAsPreferredAsync
            Return MyBase.Channel.RemoveTitleSearchParterAsPreferredAsync(clientID, titleSearchPartner)
        End Function
        
        ''' <summary>
        ''' Takes the same three arguments as SetTitleSearchPartnerAsPreferred, so it can serve as a
        ''' check before setting. The check and the set are separate round trips with no lock
        ''' between them in this class.
        ''' </summary>
        Public Function IsTitleSearchPartnerPreferred(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As Boolean Implements ITelteNex.IsTitleSearchPartnerPreferred
            Return MyBase.Channel.IsTitleSearchPartnerPreferred(clientID, userEmail, titleSearchPartner)
        End Function
        
        Public Function IsTitleSearchPartnerPreferredAsync(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.IsTitleSearchPartnerPreferredAsync
            Return MyBase.Channel.IsTitleSearchPartnerPreferredAsync(clientID, userEmail, titleSearchPartner)
        End Function
        
        ''' <summary>
        ''' Same Integer-and-String signature as IsClientUsingUnderwriter but a different operation.
        ''' Both answers come straight from the service.
        ''' </summary>
        Public Function HasClientsUsedUnderwriter(ByVal clientID As Integer, ByVal Underwriter As String) As Boolean Implements ITelteNex.HasClientsUsedUnderwriter
            Return MyBase.Channel.HasClientsUsedUnderwriter(clientID, Underwriter)
        End Function
        
        Public Function HasClientsUsedUnderwriterAsync(ByVal clientID As Integer, ByVal Underwriter As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.HasClientsUsedUnderwriterAsync
            Return MyBase.Channel.HasClientsUsedUnderwriterAsync(clientID, Underwriter)
        End Function
        
        ''' <summary>
        ''' clients goes out serialized and comes back as a new Dictionary, so the result is never
        ''' the same object as the argument, and edits to one leave the other unchanged. Which pairs
        ''' are kept is the service's rule; this method neither filters nor merges.
        ''' </summary>
        Public Function FilterClientsThatUsedUnderwriter(ByVal clients As System.Collections.Generic.Dictionary(Of Integer, String), ByVal Underwriter As String) As System.Collections.Generic.Dictionary(Of Integer, String) Implements ITelteNex.FilterClientsThatUsedUnderwriter
            Return MyBase.Channel.FilterClientsThatUsedUnderwriter(clients, Underwriter)
        End Function
        
        ''' <summary>
        ''' Awaiting the Task yields a fresh Dictionary. The caller's clients dictionary should not
        ''' be changed while the call is pending, since this method does not copy it.
        ''' </summary>
        Public Function FilterClientsThatUsedUnderwriterAsync(ByVal clients As System.Collections.Generic.Dictionary(Of Integer, String), ByVal Underwriter As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, String)) Implements ITelteNex.FilterClientsThatUsedUnderwriterAsync
            Return MyBase.Channel.FilterClientsThatUsedUnderwriterAsync(clients, Underwriter)
        End Function
        
        ''' <summary>
        ''' description is sent as given, so any length limit or trimming is applied only by the
        ''' service.
        ''' </summary>
        Public Sub insertIntoTblFileLog(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal description As String) Implements ITelteNex.insertIntoTblFileLog
            MyBase.Channel.insertIntoTblFileLog(ccMasterID, ClientID, description)
        End Sub
        
        Public Function insertIntoTblFileLogAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal description As String) As System.Threading.Tasks.Task Implements ITelteNex.insertIntoTblFileLogAsync
            Return MyBase.Channel.insertIntoTblFileLogAsync(ccMasterID, ClientID, description)
        End Function
        
        ''' <summary>
        ''' checkAmount is a String, so its number format, decimal separator and currency sign are
        ''' whatever the caller builds; nothing here formats or parses it. checkCreatedOn is a Date
        ''' and travels with its time-of-day part.
        ''' </summary>
        Public Sub InsertIntoTblChecksForFile(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date) Implements ITelteNex.InsertIntoTblChecksForFile
            MyBase.Channel.InsertIntoTblChecksForFile(ClientID, FileNo, checkNumber, checkWrittenTo, createdBy, checkAmount, checkCreatedOn)
        End Sub
        
        Public Function InsertIntoTblChecksForFileAsync(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date) As System.Threading.Tasks.Task Implements ITelteNex.InsertIntoTblChecksForFileAsync
            Return MyBase.Channel.InsertIntoTblChecksForFileAsync(ClientID, FileNo, checkNumber, checkWrittenTo, createdBy, checkAmount, checkCreatedOn)
        End Function
        
        ''' <summary>
        ''' Same argument list as InsertIntoTblChecksForFile plus a trailing status String. The two
        ''' are separate operations, so choosing one is the caller's decision, and status is not
        ''' checked against any list here.
        ''' </summary>
        Public Sub InsertIntoTblChecksForFileWithStatus(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date, ByVal status As String) Implements ITelteNex.InsertIntoTblChecksForFileWithStatus
            MyBase.Channel.InsertIntoTblChecksForFileWithStatus(ClientID, FileNo, checkNumber, checkWrittenTo, createdBy, checkAmount, checkCreatedOn, status)
        End Sub
        
        Public Function InsertIntoTblChecksForFileWithStatusAsync(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date, ByVal status As String) As System.Threading.Tasks.Task Implements ITelteNex.InsertIntoTblChecksForFileWithStatusAsync
            Return MyBase.Channel.InsertIntoTblChecksForFileWithStatusAsync(ClientID, FileNo, checkNumber, checkWrittenTo, createdBy, checkAmount, checkCreatedOn, status)
        End Function
        
        ''' <summary>
        ''' Three client lookups follow, keyed by partner name, by Integer ClientID and by String
        ''' ClientNo. Each returns a tblClient that is Nothing when the service sends null. Each is
        ''' its own round trip, so a caller resolving more than one key pays for each.
        ''' </summary>
        Public Function GetClientByPartnerName(ByVal partnerName As String) As tblClient Implements ITelteNex.GetClientByPartnerName
            Return MyBase.Channel.GetClientByPartnerName(partnerName)
        End Function
        
        Public Function GetClientByPartnerNameAsync(ByVal partnerName As String) As System.Threading.Tasks.Task(Of tblClient) Implements ITelteNex.GetClientByPartnerNameAsync
            Return MyBase.Channel.GetClientByPartnerNameAsync(partnerName)
        End Function
        
        Public Function GetClientByClientID(ByVal ClientID As Integer) As tblClient Implements ITelteNex.GetClientByClientID
            Return MyBase.Channel.GetClientByClientID(ClientID)
        End Function
        
        Public Function GetClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblClient) Implements ITelteNex.GetClientByClientIDAsync
            Return MyBase.Channel.GetClientByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' ClientNo is a String, distinct from the Integer ClientID. The ProLien and storage-ID
        ''' document members below are keyed by ClientNo, while most other members take ClientID, so
        ''' a caller holding only one key must get the other before using the other group.
        ''' </summary>
        Public Function GetClientByClientNo(ByVal ClientNo As String) As tblClient Implements ITelteNex.GetClientByClientNo
            Return MyBase.Channel.GetClientByClientNo(ClientNo)
        End Function
        
        Public Function GetClientByClientNoAsync(ByVal ClientNo As String) As System.Threading.Tasks.Task(Of tblClient) Implements ITelteNex.GetClientByClientNoAsync
            Return MyBase.Channel.GetClientByClientNoAsync(ClientNo)
        End Function
        
        ''' <summary>
        ''' ClientID comes before CCMasterID here, the reverse of most ccMasterID members in this
        ''' class. The Integer ClientID widens to Long, so a swapped call can compile and send the
        ''' IDs in the wrong slots. The XML comes back as one String that callers must parse
        ''' themselves.
        ''' </summary>
        Public Function GenerateXML(ByVal ClientID As Integer, ByVal CCMasterID As Long) As String Implements ITelteNex.GenerateXML
            Return MyBase.Channel.GenerateXML(ClientID, CCMasterID)
        End Function
        
        Public Function GenerateXMLAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GenerateXMLAsync
            Return MyBase.Channel.GenerateXMLAsync(ClientID, CCMasterID)
        End Function
        
        ''' <summary>
        ''' Adds TitleFusionFileNo after the same ClientID, CCMasterID pair as GenerateXML, so the
        ''' same argument order applies.
        ''' </summary>
        Public Function GenerateXMLForTitleFusion(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal TitleFusionFileNo As String) As String Implements ITelteNex.GenerateXMLForTitleFusion
            Return MyBase.Channel.GenerateXMLForTitleFusion(ClientID, CCMasterID, TitleFusionFileNo)
        End Function
        
        Public Function GenerateXMLForTitleFusionAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal TitleFusionFileNo As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GenerateXMLForTitleFusionAsync
            Return MyBase.Channel.GenerateXMLForTitleFusionAsync(ClientID, CCMasterID, TitleFusionFileNo)
        End Function
        
        ''' <summary>
        ''' DocBytes is declared as a String, so whatever encoding turns document bytes into text is
        ''' applied by the caller; this method applies none. How large a document can be is bounded
        ''' by the binding's message size settings, not by anything here.
        ''' </summary>
        Public Function InsertAxisDocBatch(ByVal docName As String, ByVal DocBytes As String, ByVal userEmail As String) As Boolean Implements ITelteNex.InsertAxisDocBatch
            Return MyBase.Channel.InsertAxisDocBatch(docName, DocBytes, userEmail)
        End Function
        
        Public Function InsertAxisDocBatchAsync(ByVal docName As String, ByVal DocBytes As String, ByVal userEmail As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertAxisDocBatchAsync
            Return MyBase.Channel.InsertAxisDocBatchAsync(docName, DocBytes, userEmail)
        End Function
        
        ''' <summary>
        ''' The only argument is an email String, the same kind of value InsertAxisDocBatch receives
        ''' as userEmail. No numeric user ID is involved.
        ''' </summary>
        Public Function GetAxisBatchByUserID(ByVal UserEmail As String) As AxisBatches() Implements ITelteNex.GetAxisBatchByUserID
            Return MyBase.Channel.GetAxisBatchByUserID(UserEmail)
        End Function
        
        Public Function GetAxisBatchByUserIDAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of AxisBatches()) Implements ITelteNex.GetAxisBatchByUserIDAsync
            Return MyBase.Channel.GetAxisBatchByUserIDAsync(UserEmail)
        End Function
        
        ''' <summary>
        ''' Takes an Integer batch ID and returns the response as one String. This class keeps no
        ''' link between the batches listed and the responses fetched, so each step is a separate
        ''' call.
        ''' </summary>
        Public Function GetAxisBatchResponse(ByVal AxisBatchID As Integer) As String Implements ITelteNex.GetAxisBatchResponse
            Return MyBase.Channel.GetAxisBatchResponse(AxisBatchID)
        End Function
        
        Public Function GetAxisBatchResponseAsync(ByVal AxisBatchID As Integer) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetAxisBatchResponseAsync
            Return MyBase.Channel.GetAxisBatchResponseAsync(AxisBatchID)
        End Function
        
        ''' <summary>
        ''' fromdate and todate travel as Date values with any time-of-day part intact. Whether the
        ''' range is inclusive, and what happens when fromdate is after todate, is for the service
        ''' to decide, since nothing here compares them.
        ''' </summary>
        Public Function RemittanceFiles(ByVal fromdate As Date, ByVal todate As Date, ByVal partner As String, ByVal ClientID As Integer) As welteTix.ccLink.RemittanceFiles() Implements ITelteNex.RemittanceFiles
            Return MyBase.Channel.RemittanceFiles(fromdate, todate, partner, ClientID)
        End Function
        
        Public Function RemittanceFilesAsync(ByVal fromdate As Date, ByVal todate As Date, ByVal partner As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.RemittanceFiles()) Implements ITelteNex.RemittanceFilesAsync
            Return MyBase.Channel.RemittanceFilesAsync(fromdate, todate, partner, ClientID)
        End Function
        
        ''' <summary>
        ''' Asks about a single ccMasterID, so checking many files this way costs one round trip per
        ''' file.
        ''' </summary>
        Public Function GetRemittanceEligibilityByccMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As Boolean Implements ITelteNex.GetRemittanceEligibilityByccMasterID
            Return MyBase.Channel.GetRemittanceEligibilityByccMasterID(ccMasterID, ClientID, partner)
        End Function
        
        Public Function GetRemittanceEligibilityByccMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.GetRemittanceEligibilityByccMasterIDAsync
            Return MyBase.Channel.GetRemittanceEligibilityByccMasterIDAsync(ccMasterID, ClientID, partner)
        End Function
        
        ''' <summary>
        ''' Uses the same FromDate, ToDate, Partner, client order as RemittanceFiles but returns
        ''' RemittanceHistory items, with the same unchecked date range.
        ''' </summary>
        Public Function GetRemittanceHistory(ByVal FromDate As Date, ByVal ToDate As Date, ByVal Partner As String, ByVal Clientid As Integer) As RemittanceHistory() Implements ITelteNex.GetRemittanceHistory
            Return MyBase.Channel.GetRemittanceHistory(FromDate, ToDate, Partner, Clientid)
        End Function
        
        Public Function GetRemittanceHistoryAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal Partner As String, ByVal Clientid As Integer) As System.Threading.Tasks.Task(Of RemittanceHistory()) Implements ITelteNex.GetRemittanceHistoryAsync
            Return MyBase.Channel.GetRemittanceHistoryAsync(FromDate, ToDate, Partner, Clientid)
        End Function
        
        ''' <summary>
        ''' partners is serialized into the request, so once this blocking call returns, the caller
        ''' may reuse or change the array freely. Which partners count, and what an empty array
        ''' means, is the service's rule.
        ''' </summary>
        Public Function getAllTitleSearchBringDowns(ByVal ClientId As Integer, ByVal partners() As String) As BringDown() Implements ITelteNex.getAllTitleSearchBringDowns
            Return MyBase.Channel.getAllTitleSearchBringDowns(ClientId, partners)
        End Function
        
        Public Function getAllTitleSearchBringDownsAsync(ByVal ClientId As Integer, ByVal partners() As String) As System.Threading.Tasks.Task(Of BringDown()) Implements ITelteNex.getAllTitleSearchBringDownsAsync
            Return MyBase.Channel.getAllTitleSearchBringDownsAsync(ClientId, partners)
        End Function
        
        ''' <summary>
        ''' Narrows the query to one fileNo and returns a single BringDownResponse rather than an
        ''' array. The caller gets one object that may be Nothing, not an empty list.
        ''' </summary>
        Public Function getAllTitleSearchBringDownsByFileNo(ByVal ClientId As Integer, ByVal partners() As String, ByVal fileNo As String) As BringDownResponse Implements ITelteNex.getAllTitleSearchBringDownsByFileNo
            Return MyBase.Channel.getAllTitleSearchBringDownsByFileNo(ClientId, partners, fileNo)
        End Function
        
        Public Function getAllTitleSearchBringDownsByFileNoAsync(ByVal ClientId As Integer, ByVal partners() As String, ByVal fileNo As String) As System.Threading.Tasks.Task(Of BringDownResponse) Implements ITelteNex.getAllTitleSearchBringDownsByFileNoAsync
            Return MyBase.Channel.getAllTitleSearchBringDownsByFileNoAsync(ClientId, partners, fileNo)
        End Function
        
        ''' <summary>
        ''' Returns an array of Tuples whose Item1 is a String and whose Item2 is a tblDocument
        ''' array. Nothing here pairs each tuple with an entry of fileNos or orders the tuples to
        ''' match, so callers should not rely on position lining up with fileNos.
        ''' </summary>
        Public Function GetDocumentsByDocType(ByVal fileNos() As String, ByVal ClientID As Integer, ByVal docTypes() As String) As System.Tuple(Of String, tblDocument())() Implements ITelteNex.GetDocumentsByDocType
            Return MyBase.Channel.GetDocumentsByDocType(fileNos, ClientID, docTypes)
        End Function
        
        ''' <summary>
        ''' Awaiting the Task yields the same Tuple array. Its Item1 and Item2 are read-only, as
        ''' with any System.Tuple, so callers build new objects rather than editing pairs in place.
        ''' </summary>
        Public Function GetDocumentsByDocTypeAsync(ByVal fileNos() As String, ByVal ClientID As Integer, ByVal docTypes() As String) As System.Threading.Tasks.Task(Of System.Tuple(Of String, tblDocument())()) Implements ITelteNex.GetDocumentsByDocTypeAsync
            Return MyBase.Channel.GetDocumentsByDocTypeAsync(fileNos, ClientID, docTypes)
        End Function
        
        ''' <summary>
        ''' Despite FileNo in the member name, the argument is the Long ccMasterID, and no
        ''' file-number String is sent.
        ''' </summary>
        Public Function GetDisclosureItemsByFileNo(ByVal ccMasterID As Long, ByVal ClientID As Integer) As DISCITEM() Implements ITelteNex.GetDisclosureItemsByFileNo
            Return MyBase.Channel.GetDisclosureItemsByFileNo(ccMasterID, ClientID)
        End Function
        
        Public Function GetDisclosureItemsByFileNoAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of DISCITEM()) Implements ITelteNex.GetDisclosureItemsByFileNoAsync
            Return MyBase.Channel.GetDisclosureItemsByFileNoAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' id is an Integer, while GetPartnerByPartnerName takes a name. This class offers no
        ''' contact lookup by partner name.
        ''' </summary>
        Public Function getOutsidePartnerContactsByPartnerID(ByVal id As Integer) As tblOutsidePartnerContact() Implements ITelteNex.getOutsidePartnerContactsByPartnerID
            Return MyBase.Channel.getOutsidePartnerContactsByPartnerID(id)
        End Function
        
        Public Function getOutsidePartnerContactsByPartnerIDAsync(ByVal id As Integer) As System.Threading.Tasks.Task(Of tblOutsidePartnerContact()) Implements ITelteNex.getOutsidePartnerContactsByPartnerIDAsync
            Return MyBase.Channel.getOutsidePartnerContactsByPartnerIDAsync(id)
        End Function
        
        ''' <summary>
        ''' checkCount is an Integer sent as given, so zero or a negative count reaches the service
        ''' unchanged.
        ''' </summary>
        Public Function InsertIntoTblFileClosedByEscrowCheck(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer) As Boolean Implements ITelteNex.InsertIntoTblFileClosedByEscrowCheck
            Return MyBase.Channel.InsertIntoTblFileClosedByEscrowCheck(fileNo, clientID, checkCount)
        End Function
        
        Public Function InsertIntoTblFileClosedByEscrowCheckAsync(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblFileClosedByEscrowCheckAsync
            Return MyBase.Channel.InsertIntoTblFileClosedByEscrowCheckAsync(fileNo, clientID, checkCount)
        End Function
        
        ''' <summary>
        ''' Here checkCreatedOn is a String, unlike the Date parameter of the same name in
        ''' InsertIntoTblChecksForFile. The caller chooses the date format, and this method does not
        ''' parse or validate it.
        ''' </summary>
        Public Function InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer, ByVal checkNumber As String, ByVal checkCreatedOn As String) As Boolean Implements ITelteNex.InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate
            Return MyBase.Channel.InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate(fileNo, clientID, checkCount, checkNumber, checkCreatedOn)
        End Function
        
        Public Function InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateAsync(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer, ByVal checkNumber As String, ByVal checkCreatedOn As String) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateAsync
            Return MyBase.Channel.InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateAsync(fileNo, clientID, checkCount, checkNumber, checkCreatedOn)
        End Function
        
        ''' <summary>
        ''' Calling this twice for the same ccMasterID sends two requests. Whether the second one
        ''' returns True is up to the service.
        ''' </summary>
        Public Function UpdateFileAsBilledByCCMasterID(ByVal ccMasterID As Long, ByVal clientID As Integer) As Boolean Implements ITelteNex.UpdateFileAsBilledByCCMasterID
            Return MyBase.Channel.UpdateFileAsBilledByCCMasterID(ccMasterID, clientID)
        End Function
        
        Public Function UpdateFileAsBilledByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean) Implements ITelteNex.UpdateFileAsBilledByCCMasterIDAsync
            Return MyBase.Channel.UpdateFileAsBilledByCCMasterIDAsync(ccMasterID, clientID)
        End Function
        
        ''' <summary>
        ''' No caching happens in this class, so each lookup is a full round trip. Callers reading
        ''' the same key often can keep the value themselves.
        ''' </summary>
        Public Function GetConfigValueByConfigKey(ByVal configKey As String) As String Implements ITelteNex.GetConfigValueByConfigKey
            Return MyBase.Channel.GetConfigValueByConfigKey(configKey)
        End Function
        
        Public Function GetConfigValueByConfigKeyAsync(ByVal configKey As String) As System.Threading.Tasks.Task(Of String) Implements ITelteNex.GetConfigValueByConfigKeyAsync
            Return MyBase.Channel.GetConfigValueByConfigKeyAsync(configKey)
        End Function
        
        ''' <summary>
        ''' ClientNo is sent as a String. The product types come back as an array that may be empty
        ''' or Nothing, depending on the reply.
        ''' </summary>
        Public Function GetProLienSearchProductTypes(ByVal ClientNo As String) As tlkpProlienProductType() Implements ITelteNex.GetProLienSearchProductTypes
            Return MyBase.Channel.GetProLienSearchProductTypes(ClientNo)
        End Function
        
        Public Function GetProLienSearchProductTypesAsync(ByVal ClientNo As String) As System.Threading.Tasks.Task(Of tlkpProlienProductType()) Implements ITelteNex.GetProLienSearchProductTypesAsync
            Return MyBase.Channel.GetProLienSearchProductTypesAsync(ClientNo)
        End Function
        
        ''' <summary>
        ''' Returns an Integer, a value type, so a county that is not found cannot come back as
        ''' Nothing. Whatever number the service uses for that case is what the caller sees.
        ''' </summary>
        Public Function GetProLienSearchCountyId(ByVal ClientNo As String, ByVal CountyName As String) As Integer Implements ITelteNex.GetProLienSearchCountyId
            Return MyBase.Channel.GetProLienSearchCountyId(ClientNo, CountyName)
        End Function
        
        Public Function GetProLienSearchCountyIdAsync(ByVal ClientNo As String, ByVal CountyName As String) As System.Threading.Tasks.Task(Of Integer) Implements ITelteNex.GetProLienSearchCountyIdAsync
            Return MyBase.Channel.GetProLienSearchCountyIdAsync(ClientNo, CountyName)
        End Function
        
        ''' <summary>
        ''' Returns viewers as plain Strings keyed by ClientNo and a Long documentId.
        ''' GetDocumentViewableByDocumentID below instead takes ClientID and returns
        ''' tblDocumentViewableBy rows.
        ''' </summary>
        Public Function GetViewersForADocumentID(ByVal ClientNo As String, ByVal documentId As Long) As String() Implements ITelteNex.GetViewersForADocumentID
            Return MyBase.Channel.GetViewersForADocumentID(ClientNo, documentId)
        End Function
        
        Public Function GetViewersForADocumentIDAsync(ByVal ClientNo As String, ByVal documentId As Long) As System.Threading.Tasks.Task(Of String()) Implements ITelteNex.GetViewersForADocumentIDAsync
            Return MyBase.Channel.GetViewersForADocumentIDAsync(ClientNo, documentId)
        End Function
        
        ''' <summary>
        ''' Returns a Long, so, as with the county ID, a missing document cannot be signalled by
        ''' Nothing. The caller sees whatever number the service chooses.
        ''' </summary>
        Public Function GetDocumentIDByStorageID(ByVal ClientNo As String, ByVal storageId As Long) As Long Implements ITelteNex.GetDocumentIDByStorageID
            Return MyBase.Channel.GetDocumentIDByStorageID(ClientNo, storageId)
        End Function
        
        Public Function GetDocumentIDByStorageIDAsync(ByVal ClientNo As String, ByVal storageId As Long) As System.Threading.Tasks.Task(Of Long) Implements ITelteNex.GetDocumentIDByStorageIDAsync
            Return MyBase.Channel.GetDocumentIDByStorageIDAsync(ClientNo, storageId)
        End Function
        
        ''' <summary>
        ''' Same ClientNo and storageId key as GetDocumentIDByStorageID but returns the whole
        ''' tblDocument, a reference that can be Nothing.
        ''' </summary>
        Public Function GetDocumentDetailsByStorageID(ByVal ClientNo As String, ByVal storageId As Long) As tblDocument Implements ITelteNex.GetDocumentDetailsByStorageID
            Return MyBase.Channel.GetDocumentDetailsByStorageID(ClientNo, storageId)
        End Function
        
        Public Function GetDocumentDetailsByStorageIDAsync(ByVal ClientNo As String, ByVal storageId As Long) As System.Threading.Tasks.Task(Of tblDocument) Implements ITelteNex.GetDocumentDetailsByStorageIDAsync
            Return MyBase.Channel.GetDocumentDetailsByStorageIDAsync(ClientNo, storageId)
        End Function
        
        ''' <summary>
        ''' Takes only ClientID, with no document, and returns tlkpDocumentViewer items. That type
        ''' differs from the tblDocumentViewableBy rows the per-document members return.
        ''' </summary>
        Public Function GetDocumentViewableBy(ByVal ClientID As Integer) As tlkpDocumentViewer() Implements ITelteNex.GetDocumentViewableBy
            Return MyBase.Channel.GetDocumentViewableBy(ClientID)
        End Function
        
        Public Function GetDocumentViewableByAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tlkpDocumentViewer()) Implements ITelteNex.GetDocumentViewableByAsync
            Return MyBase.Channel.GetDocumentViewableByAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' The InformantLite members mirror the document and file viewer members one for one but
        ''' call separate operations. This class does not copy changes from one set to the other.
        ''' </summary>
        Public Function GetInformantLiteDocumentViewableBy(ByVal ClientID As Integer) As tlkpInformantLiteDocumentViewer() Implements ITelteNex.GetInformantLiteDocumentViewableBy
            Return MyBase.Channel.GetInformantLiteDocumentViewableBy(ClientID)
        End Function
        
        Public Function GetInformantLiteDocumentViewableByAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tlkpInformantLiteDocumentViewer()) Implements ITelteNex.GetInformantLiteDocumentViewableByAsync
            Return MyBase.Channel.GetInformantLiteDocumentViewableByAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' ClientID comes first and the Long documentID second here, the same order the
        ''' document-level Delete and Add members below use.
        ''' </summary>
        Public Function GetDocumentViewableByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) As tblDocumentViewableBy() Implements ITelteNex.GetDocumentViewableByDocumentID
            Return MyBase.Channel.GetDocumentViewableByDocumentID(ClientID, documentID)
        End Function
        
        Public Function GetDocumentViewableByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task(Of tblDocumentViewableBy()) Implements ITelteNex.GetDocumentViewableByDocumentIDAsync
            Return MyBase.Channel.GetDocumentViewableByDocumentIDAsync(ClientID, documentID)
        End Function
        
        Public Function GetInformantLiteDocumentViewableByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) As tblDocumentViewableBy() Implements ITelteNex.GetInformantLiteDocumentViewableByDocumentID
            Return MyBase.Channel.GetInformantLiteDocumentViewableByDocumentID(ClientID, documentID)
        End Function
        
        Public Function GetInformantLiteDocumentViewableByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task(Of tblDocumentViewableBy()) Implements ITelteNex.GetInformantLiteDocumentViewableByDocumentIDAsync
            Return MyBase.Channel.GetInformantLiteDocumentViewableByDocumentIDAsync(ClientID, documentID)
        End Function
        
        ''' <summary>
        ''' This delete and the Add members below are separate calls, with no transaction in this
        ''' class. If a caller replaces a document's viewers by deleting and then adding, and the
        ''' add fails, the delete has already been sent and nothing here undoes it.
        ''' </summary>
        Public Sub DeleteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) Implements ITelteNex.DeleteDocumentViewersByDocumentID
            MyBase.Channel.DeleteDocumentViewersByDocumentID(ClientID, documentID)
        End Sub
        
        Public Function DeleteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task Implements ITelteNex.DeleteDocumentViewersByDocumentIDAsync
            Return MyBase.Channel.DeleteDocumentViewersByDocumentIDAsync(ClientID, documentID)
        End Function
        
        ''' <summary>
        ''' The InformantLite counterpart of the delete above. Running one does not run the other.
        ''' </summary>
        Public Sub DeleteInformantLiteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) Implements ITelteNex.DeleteInformantLiteDocumentViewersByDocumentID
            MyBase.Channel.DeleteInformantLiteDocumentViewersByDocumentID(ClientID, documentID)
        End Sub
        
        Public Function DeleteInformantLiteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task Implements ITelteNex.DeleteInformantLiteDocumentViewersByDocumentIDAsync
            Return MyBase.Channel.DeleteInformantLiteDocumentViewersByDocumentIDAsync(ClientID, documentID)
        End Function
        
        ''' <summary>
        ''' Both keys are Integers, so swapping ClientID and payOffReqdId compiles and sends the
        ''' wrong values.
        ''' </summary>
        Public Sub RemoveRequiredItemsByClientIDAndPayOffReqdId(ByVal ClientID As Integer, ByVal payOffReqdId As Integer) Implements ITelteNex.RemoveRequiredItemsByClientIDAndPayOffReqdId
            MyBase.Channel.RemoveRequiredItemsByClientIDAndPayOffReqdId(ClientID, payOffReqdId)
        End Sub
        
        Public Function RemoveRequiredItemsByClientIDAndPayOffReqdIdAsync(ByVal ClientID As Integer, ByVal payOffReqdId As Integer) As System.Threading.Tasks.Task Implements ITelteNex.RemoveRequiredItemsByClientIDAndPayOffReqdIdAsync
            Return MyBase.Channel.RemoveRequiredItemsByClientIDAndPayOffReqdIdAsync(ClientID, payOffReqdId)
        End Function
        
        ''' <summary>
        ''' groupName is sent as given. Names that differ only in case or spacing match only if the
        ''' service treats them as equal.
        ''' </summary>
        Public Sub RemoveClientFileGroupByClientIDAndGroupName(ByVal ClientID As Integer, ByVal groupName As String) Implements ITelteNex.RemoveClientFileGroupByClientIDAndGroupName
            MyBase.Channel.RemoveClientFileGroupByClientIDAndGroupName(ClientID, groupName)
        End Sub
        
        Public Function RemoveClientFileGroupByClientIDAndGroupNameAsync(ByVal ClientID As Integer, ByVal groupName As String) As System.Threading.Tasks.Task Implements ITelteNex.RemoveClientFileGroupByClientIDAndGroupNameAsync
            Return MyBase.Channel.RemoveClientFileGroupByClientIDAndGroupNameAsync(ClientID, groupName)
        End Function
        
        ''' <summary>
        ''' viewerList reaches the service exactly as built, duplicates and empty entries included,
        ''' since nothing here filters it.
        ''' </summary>
        Public Sub AddDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) Implements ITelteNex.AddDocumentViewersByDocumentID
            MyBase.Channel.AddDocumentViewersByDocumentID(ClientID, documentID, viewerList)
        End Sub
        
        Public Function AddDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.AddDocumentViewersByDocumentIDAsync
            Return MyBase.Channel.AddDocumentViewersByDocumentIDAsync(ClientID, documentID, viewerList)
        End Function
        
        ''' <summary>
        ''' Adds createdBy and fileNumber to the AddDocumentViewersByDocumentID arguments. The two
        ''' are separate operations, so the plain variant sends neither value.
        ''' </summary>
        Public Sub AddDocumentViewersByDocumentIDWithDetails(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String, ByVal createdBy As String, ByVal fileNumber As String) Implements ITelteNex.AddDocumentViewersByDocumentIDWithDetails
            MyBase.Channel.AddDocumentViewersByDocumentIDWithDetails(ClientID, documentID, viewerList, createdBy, fileNumber)
        End Sub
        
        Public Function AddDocumentViewersByDocumentIDWithDetailsAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String, ByVal createdBy As String, ByVal fileNumber As String) As System.Threading.Tasks.Task Implements ITelteNex.AddDocumentViewersByDocumentIDWithDetailsAsync
            Return MyBase.Channel.AddDocumentViewersByDocumentIDWithDetailsAsync(ClientID, documentID, viewerList, createdBy, fileNumber)
        End Function
        
        ''' <summary>
        ''' The InformantLite counterpart of AddDocumentViewersByDocumentID, with the same three
        ''' arguments and no createdBy or fileNumber.
        ''' </summary>
        Public Sub AddInformantLiteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) Implements ITelteNex.AddInformantLiteDocumentViewersByDocumentID
            MyBase.Channel.AddInformantLiteDocumentViewersByDocumentID(ClientID, documentID, viewerList)
        End Sub
        
        Public Function AddInformantLiteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.AddInformantLiteDocumentViewersByDocumentIDAsync
            Return MyBase.Channel.AddInformantLiteDocumentViewersByDocumentIDAsync(ClientID, documentID, viewerList)
        End Function
        
        ''' <summary>
        ''' The file-level viewer members from here on take the Long ccMasterID before the Integer
        ''' ClientID, the reverse of the document-level members above, which take ClientID first.
        ''' </summary>
        Public Function GetInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblInformantFileViewableBy() Implements ITelteNex.GetInformantFileViewableByCCMasterID
            Return MyBase.Channel.GetInformantFileViewableByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblInformantFileViewableBy()) Implements ITelteNex.GetInformantFileViewableByCCMasterIDAsync
            Return MyBase.Channel.GetInformantFileViewableByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Function GetInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblInformantLiteFileViewableBy() Implements ITelteNex.GetInformantLiteFileViewableByCCMasterID
            Return MyBase.Channel.GetInformantLiteFileViewableByCCMasterID(ccMasterID, ClientID)
        End Function
        
        Public Function GetInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblInformantLiteFileViewableBy()) Implements ITelteNex.GetInformantLiteFileViewableByCCMasterIDAsync
            Return MyBase.Channel.GetInformantLiteFileViewableByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' Takes no viewer list, unlike the ByViewerList variant below, so the caller cannot narrow
        ''' what this call affects.
        ''' </summary>
        Public Sub DeleteInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) Implements ITelteNex.DeleteInformantFileViewableByCCMasterID
            MyBase.Channel.DeleteInformantFileViewableByCCMasterID(ccMasterID, ClientID)
        End Sub
        
        Public Function DeleteInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task Implements ITelteNex.DeleteInformantFileViewableByCCMasterIDAsync
            Return MyBase.Channel.DeleteInformantFileViewableByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        Public Sub DeleteInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) Implements ITelteNex.DeleteInformantLiteFileViewableByCCMasterID
            MyBase.Channel.DeleteInformantLiteFileViewableByCCMasterID(ccMasterID, ClientID)
        End Sub
        
        Public Function DeleteInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task Implements ITelteNex.DeleteInformantLiteFileViewableByCCMasterIDAsync
            Return MyBase.Channel.DeleteInformantLiteFileViewableByCCMasterIDAsync(ccMasterID, ClientID)
        End Function
        
        ''' <summary>
        ''' A viewerList is sent with this request. An empty array is still a full request and costs
        ''' a round trip.
        ''' </summary>
        Public Sub DeleteInformantFileViewableByViewerListByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) Implements ITelteNex.DeleteInformantFileViewableByViewerListByCCMasterID
            MyBase.Channel.DeleteInformantFileViewableByViewerListByCCMasterID(ccMasterID, ClientID, viewerList)
        End Sub
        
        Public Function DeleteInformantFileViewableByViewerListByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.DeleteInformantFileViewableByViewerListByCCMasterIDAsync
            Return MyBase.Channel.DeleteInformantFileViewableByViewerListByCCMasterIDAsync(ccMasterID, ClientID, viewerList)
        End Function
        
        Public Sub DeleteInformantLiteFileViewableByViewerListByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) Implements ITelteNex.DeleteInformantLiteFileViewableByViewerListByCCMasterID
            MyBase.Channel.DeleteInformantLiteFileViewableByViewerListByCCMasterID(ccMasterID, ClientID, viewerList)
        End Sub
        
        Public Function DeleteInformantLiteFileViewableByViewerListByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.DeleteInformantLiteFileViewableByViewerListByCCMasterIDAsync
            Return MyBase.Channel.DeleteInformantLiteFileViewableByViewerListByCCMasterIDAsync(ccMasterID, ClientID, viewerList)
        End Function
        
        ''' <summary>
        ''' Takes the same arguments as the ByViewerList deletes, so a caller can delete and then
        ''' add with one list. The two calls are not combined here, and a failure between them is
        ''' not rolled back.
        ''' </summary>
        Public Sub AddInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) Implements ITelteNex.AddInformantFileViewableByCCMasterID
            MyBase.Channel.AddInformantFileViewableByCCMasterID(ccMasterID, ClientID, viewerList)
        End Sub
        
        Public Function AddInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.AddInformantFileViewableByCCMasterIDAsync
            Return MyBase.Channel.AddInformantFileViewableByCCMasterIDAsync(ccMasterID, ClientID, viewerList)
        End Function
        
        Public Sub AddInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) Implements ITelteNex.AddInformantLiteFileViewableByCCMasterID
            MyBase.Channel.AddInformantLiteFileViewableByCCMasterID(ccMasterID, ClientID, viewerList)
        End Sub
        
        Public Function AddInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task Implements ITelteNex.AddInformantLiteFileViewableByCCMasterIDAsync
            Return MyBase.Channel.AddInformantLiteFileViewableByCCMasterIDAsync(ccMasterID, ClientID, viewerList)
        End Function
        
        ''' <summary>
        ''' Returns ManageClientFileGroupName items for one ClientID. Each call fetches them afresh,
        ''' since nothing is cached here.
        ''' </summary>
        Public Function GetFileGroupByClientID(ByVal ClientID As Integer) As ManageClientFileGroupName() Implements ITelteNex.GetFileGroupByClientID
            Return MyBase.Channel.GetFileGroupByClientID(ClientID)
        End Function
        
        Public Function GetFileGroupByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of ManageClientFileGroupName()) Implements ITelteNex.GetFileGroupByClientIDAsync
            Return MyBase.Channel.GetFileGroupByClientIDAsync(ClientID)
        End Function
        
        ''' <summary>
        ''' ZipCode is a String, so leading zeros survive the trip. The array return type lets one
        ''' code yield several ZIPCODE rows.
        ''' </summary>
        Public Function GetCountyInfoByZip(ByVal ZipCode As String) As welteTix.ccLink.ZIPCODE() Implements ITelteNex.GetCountyInfoByZip
            Return MyBase.Channel.GetCountyInfoByZip(ZipCode)
        End Function
        
        Public Function GetCountyInfoByZipAsync(ByVal ZipCode As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.ZIPCODE()) Implements ITelteNex.GetCountyInfoByZipAsync
            Return MyBase.Channel.GetCountyInfoByZipAsync(ZipCode)
        End Function
        
        ''' <summary>
        ''' This lookup and the two after it take only ccmasterid and no ClientID, unlike most
        ''' ccMasterID members in this class, so the Long is the only key the service receives.
        ''' </summary>
        Public Function GetTIEndorsementListForACCMasterID(ByVal ccmasterid As Long) As TIENDORSEMENT() Implements ITelteNex.GetTIEndorsementListForACCMasterID
            Return MyBase.Channel.GetTIEndorsementListForACCMasterID(ccmasterid)
        End Function
        
        Public Function GetTIEndorsementListForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT()) Implements ITelteNex.GetTIEndorsementListForACCMasterIDAsync
            Return MyBase.Channel.GetTIEndorsementListForACCMasterIDAsync(ccmasterid)
        End Function
        
        ''' <summary>
        ''' Returns a single TICOMMIT rather than an array, so a file without one can come back as
        ''' Nothing.
        ''' </summary>
        Public Function GetTICommitForACCMasterID(ByVal ccmasterid As Long) As TICOMMIT Implements ITelteNex.GetTICommitForACCMasterID
            Return MyBase.Channel.GetTICommitForACCMasterID(ccmasterid)
        End Function
        
        Public Function GetTICommitForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TICOMMIT) Implements ITelteNex.GetTICommitForACCMasterIDAsync
            Return MyBase.Channel.GetTICommitForACCMasterIDAsync(ccmasterid)
        End Function
        
        ''' <summary>
        ''' Returns a single TILENDER, which callers must test for Nothing before reading its
        ''' members.
        ''' </summary>
        Public Function GetTILenderForACCMasterID(ByVal ccmasterid As Long) As TILENDER Implements ITelteNex.GetTILenderForACCMasterID
            Return MyBase.Channel.GetTILenderForACCMasterID(ccmasterid)
        End Function
        
        Public Function GetTILenderForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TILENDER) Implements ITelteNex.GetTILenderForACCMasterIDAsync
            Return MyBase.Channel.GetTILenderForACCMasterIDAsync(ccmasterid)
        End Function
    End Class
End Namespace
