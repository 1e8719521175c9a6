Option Strict Off
Option Explicit On

Namespace ccLink
    
    ''' <summary>
    ''' Service contract of the TelteNex back end, which TelteNexClient implements: one operation for
    ''' each client method (each with its Task-based twin, which shares its Action), with the Actions
    ''' in the default tempuri.org namespace of the message contracts beside it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ccLink.ITelteNex")>  _
    Public Interface ITelteNex
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getRateCalcStates", ReplyAction:="http://tempuri.org/ITelteNex/getRateCalcStatesResponse")>  _
        Function getRateCalcStates(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getRateCalcStates", ReplyAction:="http://tempuri.org/ITelteNex/getRateCalcStatesResponse")>  _
        Function getRateCalcStatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoServiceGatewayUsedBy", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoServiceGatewayUsedByResponse")>  _
        Sub InsertIntoServiceGatewayUsedBy(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal serviceUsed As String, ByVal userEmail As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoServiceGatewayUsedBy", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoServiceGatewayUsedByResponse")>  _
        Function InsertIntoServiceGatewayUsedByAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal serviceUsed As String, ByVal userEmail As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAssociatedDocumentIDByCritItemsIDAndSearchType", ReplyAction:="http://tempuri.org/ITelteNex/GetAssociatedDocumentIDByCritItemsIDAndSearchTypeResponse")>  _
        Function GetAssociatedDocumentIDByCritItemsIDAndSearchType(ByVal ClientID As Integer, ByVal critItemsID As Integer, ByVal searchType As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAssociatedDocumentIDByCritItemsIDAndSearchType", ReplyAction:="http://tempuri.org/ITelteNex/GetAssociatedDocumentIDByCritItemsIDAndSearchTypeResponse")>  _
        Function GetAssociatedDocumentIDByCritItemsIDAndSearchTypeAsync(ByVal ClientID As Integer, ByVal critItemsID As Integer, ByVal searchType As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleOrderUpdatesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleOrderUpdatesByOrderIDResponse")>  _
        Function GetTitleOrderUpdatesByOrderID(ByVal orderID As String, ByVal clientID As Integer, ByVal partner As String) As tblTitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleOrderUpdatesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleOrderUpdatesByOrderIDResponse")>  _
        Function GetTitleOrderUpdatesByOrderIDAsync(ByVal orderID As String, ByVal clientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblTitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPartnerByPartnerName", ReplyAction:="http://tempuri.org/ITelteNex/GetPartnerByPartnerNameResponse")>  _
        Function GetPartnerByPartnerName(ByVal partnerName As String) As tlkpPartner
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPartnerByPartnerName", ReplyAction:="http://tempuri.org/ITelteNex/GetPartnerByPartnerNameResponse")>  _
        Function GetPartnerByPartnerNameAsync(ByVal partnerName As String) As System.Threading.Tasks.Task(Of tlkpPartner)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateBillingInfoStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateBillingInfoStatusResponse")>  _
        Function UpdateBillingInfoStatus(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal status As String, ByVal ModifiedBy As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateBillingInfoStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateBillingInfoStatusResponse")>  _
        Function UpdateBillingInfoStatusAsync(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal status As String, ByVal ModifiedBy As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateBillingInfoWithAgentFileID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateBillingInfoWithAgentFileIDResponse")>  _
        Function UpdateBillingInfoWithAgentFileID(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal agentFileID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateBillingInfoWithAgentFileID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateBillingInfoWithAgentFileIDResponse")>  _
        Function UpdateBillingInfoWithAgentFileIDAsync(ByVal company As String, ByVal orderType As String, ByVal CCOrderId As String, ByVal agentFileID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJALROVIOOfficeIdByCcmasterid", ReplyAction:="http://tempuri.org/ITelteNex/getJALROVIOOfficeIdByCcmasteridResponse")>  _
        Function getJALROVIOOfficeIdByCcmasterid(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblJALROVIOOfficeID
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJALROVIOOfficeIdByCcmasterid", ReplyAction:="http://tempuri.org/ITelteNex/getJALROVIOOfficeIdByCcmasteridResponse")>  _
        Function getJALROVIOOfficeIdByCcmasteridAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblJALROVIOOfficeID)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertJALROVIOOfficeId", ReplyAction:="http://tempuri.org/ITelteNex/InsertJALROVIOOfficeIdResponse")>  _
        Function InsertJALROVIOOfficeId(ByVal ccmasterId As Long, ByVal officeId As String, ByVal UnderwriterCode As String, ByVal CreatedBy As String, ByVal ClientID As Integer, ByVal firmID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertJALROVIOOfficeId", ReplyAction:="http://tempuri.org/ITelteNex/InsertJALROVIOOfficeIdResponse")>  _
        Function InsertJALROVIOOfficeIdAsync(ByVal ccmasterId As Long, ByVal officeId As String, ByVal UnderwriterCode As String, ByVal CreatedBy As String, ByVal ClientID As Integer, ByVal firmID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDocumentsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDocumentsByCCMasterIDResponse")>  _
        Function GetCPLJacketDocumentsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblDocument()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDocumentsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDocumentsByCCMasterIDResponse")>  _
        Function GetCPLJacketDocumentsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblDocument())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilesWithAValidCPL", ReplyAction:="http://tempuri.org/ITelteNex/FilesWithAValidCPLResponse")>  _
        Function FilesWithAValidCPL(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilesWithAValidCPL", ReplyAction:="http://tempuri.org/ITelteNex/FilesWithAValidCPLResponse")>  _
        Function FilesWithAValidCPLAsync(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilesWithAValidJacket", ReplyAction:="http://tempuri.org/ITelteNex/FilesWithAValidJacketResponse")>  _
        Function FilesWithAValidJacket(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilesWithAValidJacket", ReplyAction:="http://tempuri.org/ITelteNex/FilesWithAValidJacketResponse")>  _
        Function FilesWithAValidJacketAsync(ByVal ccmasteridlist() As Long, ByVal clientid As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/IsClientUsingUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/IsClientUsingUnderwriterResponse")>  _
        Function IsClientUsingUnderwriter(ByVal clientID As Integer, ByVal UWName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/IsClientUsingUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/IsClientUsingUnderwriterResponse")>  _
        Function IsClientUsingUnderwriterAsync(ByVal clientID As Integer, ByVal UWName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTitleSearchPartnerAsPreferred", ReplyAction:="http://tempuri.org/ITelteNex/SetTitleSearchPartnerAsPreferredResponse")>  _
        Function SetTitleSearchPartnerAsPreferred(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTitleSearchPartnerAsPreferred", ReplyAction:="http://tempuri.org/ITelteNex/SetTitleSearchPartnerAsPreferredResponse")>  _
        Function SetTitleSearchPartnerAsPreferredAsync(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTitleSearchParterAsPreferred", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTitleSearchParterAsPreferredResponse")>  _
        Function RemoveTitleSearchParterAsPreferred(ByVal clientID As Integer, ByVal titleSearchPartner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTitleSearchParterAsPreferred", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTitleSearchParterAsPreferredResponse")>  _
        Function RemoveTitleSearchParterAsPreferredAsync(ByVal clientID As Integer, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/IsTitleSearchPartnerPreferred", ReplyAction:="http://tempuri.org/ITelteNex/IsTitleSearchPartnerPreferredResponse")>  _
        Function IsTitleSearchPartnerPreferred(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/IsTitleSearchPartnerPreferred", ReplyAction:="http://tempuri.org/ITelteNex/IsTitleSearchPartnerPreferredResponse")>  _
        Function IsTitleSearchPartnerPreferredAsync(ByVal clientID As Integer, ByVal userEmail As String, ByVal titleSearchPartner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/HasClientsUsedUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/HasClientsUsedUnderwriterResponse")>  _
        Function HasClientsUsedUnderwriter(ByVal clientID As Integer, ByVal Underwriter As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/HasClientsUsedUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/HasClientsUsedUnderwriterResponse")>  _
        Function HasClientsUsedUnderwriterAsync(ByVal clientID As Integer, ByVal Underwriter As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilterClientsThatUsedUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/FilterClientsThatUsedUnderwriterResponse")>  _
        Function FilterClientsThatUsedUnderwriter(ByVal clients As System.Collections.Generic.Dictionary(Of Integer, String), ByVal Underwriter As String) As System.Collections.Generic.Dictionary(Of Integer, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/FilterClientsThatUsedUnderwriter", ReplyAction:="http://tempuri.org/ITelteNex/FilterClientsThatUsedUnderwriterResponse")>  _
        Function FilterClientsThatUsedUnderwriterAsync(ByVal clients As System.Collections.Generic.Dictionary(Of Integer, String), ByVal Underwriter As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblFileLog", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblFileLogResponse")>  _
        Sub insertIntoTblFileLog(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal description As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblFileLog", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblFileLogResponse")>  _
        Function insertIntoTblFileLogAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal description As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFile", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileResponse")>  _
        Sub InsertIntoTblChecksForFile(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFile", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileResponse")>  _
        Function InsertIntoTblChecksForFileAsync(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileWithStatus", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileWithStatusResponse")>  _
        Sub InsertIntoTblChecksForFileWithStatus(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date, ByVal status As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileWithStatus", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblChecksForFileWithStatusResponse")>  _
        Function InsertIntoTblChecksForFileWithStatusAsync(ByVal ClientID As Integer, ByVal FileNo As String, ByVal checkNumber As String, ByVal checkWrittenTo As String, ByVal createdBy As String, ByVal checkAmount As String, ByVal checkCreatedOn As Date, ByVal status As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByPartnerName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByPartnerNameResponse")>  _
        Function GetClientByPartnerName(ByVal partnerName As String) As tblClient
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByPartnerName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByPartnerNameResponse")>  _
        Function GetClientByPartnerNameAsync(ByVal partnerName As String) As System.Threading.Tasks.Task(Of tblClient)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByClientIDResponse")>  _
        Function GetClientByClientID(ByVal ClientID As Integer) As tblClient
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByClientIDResponse")>  _
        Function GetClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblClient)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByClientNoResponse")>  _
        Function GetClientByClientNo(ByVal ClientNo As String) As tblClient
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetClientByClientNoResponse")>  _
        Function GetClientByClientNoAsync(ByVal ClientNo As String) As System.Threading.Tasks.Task(Of tblClient)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GenerateXML", ReplyAction:="http://tempuri.org/ITelteNex/GenerateXMLResponse")>  _
        Function GenerateXML(ByVal ClientID As Integer, ByVal CCMasterID As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GenerateXML", ReplyAction:="http://tempuri.org/ITelteNex/GenerateXMLResponse")>  _
        Function GenerateXMLAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GenerateXMLForTitleFusion", ReplyAction:="http://tempuri.org/ITelteNex/GenerateXMLForTitleFusionResponse")>  _
        Function GenerateXMLForTitleFusion(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal TitleFusionFileNo As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GenerateXMLForTitleFusion", ReplyAction:="http://tempuri.org/ITelteNex/GenerateXMLForTitleFusionResponse")>  _
        Function GenerateXMLForTitleFusionAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal TitleFusionFileNo As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertAxisDocBatch", ReplyAction:="http://tempuri.org/ITelteNex/InsertAxisDocBatchResponse")>  _
        Function InsertAxisDocBatch(ByVal docName As String, ByVal DocBytes As String, ByVal userEmail As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertAxisDocBatch", ReplyAction:="http://tempuri.org/ITelteNex/InsertAxisDocBatchResponse")>  _
        Function InsertAxisDocBatchAsync(ByVal docName As String, ByVal DocBytes As String, ByVal userEmail As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAxisBatchByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetAxisBatchByUserIDResponse")>  _
        Function GetAxisBatchByUserID(ByVal UserEmail As String) As AxisBatches()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAxisBatchByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetAxisBatchByUserIDResponse")>  _
        Function GetAxisBatchByUserIDAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of AxisBatches())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAxisBatchResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetAxisBatchResponseResponse")>  _
        Function GetAxisBatchResponse(ByVal AxisBatchID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAxisBatchResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetAxisBatchResponseResponse")>  _
        Function GetAxisBatchResponseAsync(ByVal AxisBatchID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemittanceFiles", ReplyAction:="http://tempuri.org/ITelteNex/RemittanceFilesResponse")>  _
        Function RemittanceFiles(ByVal fromdate As Date, ByVal todate As Date, ByVal partner As String, ByVal ClientID As Integer) As welteTix.ccLink.RemittanceFiles()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemittanceFiles", ReplyAction:="http://tempuri.org/ITelteNex/RemittanceFilesResponse")>  _
        Function RemittanceFilesAsync(ByVal fromdate As Date, ByVal todate As Date, ByVal partner As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.RemittanceFiles())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRemittanceEligibilityByccMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetRemittanceEligibilityByccMasterIDResponse")>  _
        Function GetRemittanceEligibilityByccMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRemittanceEligibilityByccMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetRemittanceEligibilityByccMasterIDResponse")>  _
        Function GetRemittanceEligibilityByccMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRemittanceHistory", ReplyAction:="http://tempuri.org/ITelteNex/GetRemittanceHistoryResponse")>  _
        Function GetRemittanceHistory(ByVal FromDate As Date, ByVal ToDate As Date, ByVal Partner As String, ByVal Clientid As Integer) As RemittanceHistory()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRemittanceHistory", ReplyAction:="http://tempuri.org/ITelteNex/GetRemittanceHistoryResponse")>  _
        Function GetRemittanceHistoryAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal Partner As String, ByVal Clientid As Integer) As System.Threading.Tasks.Task(Of RemittanceHistory())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDowns", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsResponse")>  _
        Function getAllTitleSearchBringDowns(ByVal ClientId As Integer, ByVal partners() As String) As BringDown()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDowns", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsResponse")>  _
        Function getAllTitleSearchBringDownsAsync(ByVal ClientId As Integer, ByVal partners() As String) As System.Threading.Tasks.Task(Of BringDown())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsByFileNo", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsByFileNoResponse")>  _
        Function getAllTitleSearchBringDownsByFileNo(ByVal ClientId As Integer, ByVal partners() As String, ByVal fileNo As String) As BringDownResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsByFileNo", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchBringDownsByFileNoResponse")>  _
        Function getAllTitleSearchBringDownsByFileNoAsync(ByVal ClientId As Integer, ByVal partners() As String, ByVal fileNo As String) As System.Threading.Tasks.Task(Of BringDownResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByDocType", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByDocTypeResponse")>  _
        Function GetDocumentsByDocType(ByVal fileNos() As String, ByVal ClientID As Integer, ByVal docTypes() As String) As System.Tuple(Of String, tblDocument())()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByDocType", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByDocTypeResponse")>  _
        Function GetDocumentsByDocTypeAsync(ByVal fileNos() As String, ByVal ClientID As Integer, ByVal docTypes() As String) As System.Threading.Tasks.Task(Of System.Tuple(Of String, tblDocument())())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDisclosureItemsByFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetDisclosureItemsByFileNoResponse")>  _
        Function GetDisclosureItemsByFileNo(ByVal ccMasterID As Long, ByVal ClientID As Integer) As DISCITEM()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDisclosureItemsByFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetDisclosureItemsByFileNoResponse")>  _
        Function GetDisclosureItemsByFileNoAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of DISCITEM())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getOutsidePartnerContactsByPartnerID", ReplyAction:="http://tempuri.org/ITelteNex/getOutsidePartnerContactsByPartnerIDResponse")>  _
        Function getOutsidePartnerContactsByPartnerID(ByVal id As Integer) As tblOutsidePartnerContact()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getOutsidePartnerContactsByPartnerID", ReplyAction:="http://tempuri.org/ITelteNex/getOutsidePartnerContactsByPartnerIDResponse")>  _
        Function getOutsidePartnerContactsByPartnerIDAsync(ByVal id As Integer) As System.Threading.Tasks.Task(Of tblOutsidePartnerContact())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheck", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckResponse")>  _
        Function InsertIntoTblFileClosedByEscrowCheck(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheck", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckResponse")>  _
        Function InsertIntoTblFileClosedByEscrowCheckAsync(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateResponse")>  _
        Function InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer, ByVal checkNumber As String, ByVal checkCreatedOn As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateResponse")>  _
        Function InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDateAsync(ByVal fileNo As String, ByVal clientID As Integer, ByVal checkCount As Integer, ByVal checkNumber As String, ByVal checkCreatedOn As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileAsBilledByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileAsBilledByCCMasterIDResponse")>  _
        Function UpdateFileAsBilledByCCMasterID(ByVal ccMasterID As Long, ByVal clientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileAsBilledByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileAsBilledByCCMasterIDResponse")>  _
        Function UpdateFileAsBilledByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetConfigValueByConfigKey", ReplyAction:="http://tempuri.org/ITelteNex/GetConfigValueByConfigKeyResponse")>  _
        Function GetConfigValueByConfigKey(ByVal configKey As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetConfigValueByConfigKey", ReplyAction:="http://tempuri.org/ITelteNex/GetConfigValueByConfigKeyResponse")>  _
        Function GetConfigValueByConfigKeyAsync(ByVal configKey As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProLienSearchProductTypes", ReplyAction:="http://tempuri.org/ITelteNex/GetProLienSearchProductTypesResponse")>  _
        Function GetProLienSearchProductTypes(ByVal ClientNo As String) As tlkpProlienProductType()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProLienSearchProductTypes", ReplyAction:="http://tempuri.org/ITelteNex/GetProLienSearchProductTypesResponse")>  _
        Function GetProLienSearchProductTypesAsync(ByVal ClientNo As String) As System.Threading.Tasks.Task(Of tlkpProlienProductType())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProLienSearchCountyId", ReplyAction:="http://tempuri.org/ITelteNex/GetProLienSearchCountyIdResponse")>  _
        Function GetProLienSearchCountyId(ByVal ClientNo As String, ByVal CountyName As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProLienSearchCountyId", ReplyAction:="http://tempuri.org/ITelteNex/GetProLienSearchCountyIdResponse")>  _
        Function GetProLienSearchCountyIdAsync(ByVal ClientNo As String, ByVal CountyName As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetViewersForADocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetViewersForADocumentIDResponse")>  _
        Function GetViewersForADocumentID(ByVal ClientNo As String, ByVal documentId As Long) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetViewersForADocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetViewersForADocumentIDResponse")>  _
        Function GetViewersForADocumentIDAsync(ByVal ClientNo As String, ByVal documentId As Long) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentIDByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentIDByStorageIDResponse")>  _
        Function GetDocumentIDByStorageID(ByVal ClientNo As String, ByVal storageId As Long) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentIDByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentIDByStorageIDResponse")>  _
        Function GetDocumentIDByStorageIDAsync(ByVal ClientNo As String, ByVal storageId As Long) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentDetailsByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentDetailsByStorageIDResponse")>  _
        Function GetDocumentDetailsByStorageID(ByVal ClientNo As String, ByVal storageId As Long) As tblDocument
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentDetailsByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentDetailsByStorageIDResponse")>  _
        Function GetDocumentDetailsByStorageIDAsync(ByVal ClientNo As String, ByVal storageId As Long) As System.Threading.Tasks.Task(Of tblDocument)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentViewableBy", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentViewableByResponse")>  _
        Function GetDocumentViewableBy(ByVal ClientID As Integer) As tlkpDocumentViewer()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentViewableBy", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentViewableByResponse")>  _
        Function GetDocumentViewableByAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tlkpDocumentViewer())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableBy", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByResponse")>  _
        Function GetInformantLiteDocumentViewableBy(ByVal ClientID As Integer) As tlkpInformantLiteDocumentViewer()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableBy", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByResponse")>  _
        Function GetInformantLiteDocumentViewableByAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tlkpInformantLiteDocumentViewer())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentViewableByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentViewableByDocumentIDResponse")>  _
        Function GetDocumentViewableByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) As tblDocumentViewableBy()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentViewableByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentViewableByDocumentIDResponse")>  _
        Function GetDocumentViewableByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task(Of tblDocumentViewableBy())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByDocumentIDResponse")>  _
        Function GetInformantLiteDocumentViewableByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long) As tblDocumentViewableBy()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteDocumentViewableByDocumentIDResponse")>  _
        Function GetInformantLiteDocumentViewableByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task(Of tblDocumentViewableBy())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteDocumentViewersByDocumentIDResponse")>  _
        Sub DeleteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteDocumentViewersByDocumentIDResponse")>  _
        Function DeleteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteDocumentViewersByDocumentIDResponse")>  _
        Sub DeleteInformantLiteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteDocumentViewersByDocumentIDResponse")>  _
        Function DeleteInformantLiteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveRequiredItemsByClientIDAndPayOffReqdId", ReplyAction:="http://tempuri.org/ITelteNex/RemoveRequiredItemsByClientIDAndPayOffReqdIdResponse")>  _
        Sub RemoveRequiredItemsByClientIDAndPayOffReqdId(ByVal ClientID As Integer, ByVal payOffReqdId As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveRequiredItemsByClientIDAndPayOffReqdId", ReplyAction:="http://tempuri.org/ITelteNex/RemoveRequiredItemsByClientIDAndPayOffReqdIdResponse")>  _
        Function RemoveRequiredItemsByClientIDAndPayOffReqdIdAsync(ByVal ClientID As Integer, ByVal payOffReqdId As Integer) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveClientFileGroupByClientIDAndGroupName", ReplyAction:="http://tempuri.org/ITelteNex/RemoveClientFileGroupByClientIDAndGroupNameResponse")>  _
        Sub RemoveClientFileGroupByClientIDAndGroupName(ByVal ClientID As Integer, ByVal groupName As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveClientFileGroupByClientIDAndGroupName", ReplyAction:="http://tempuri.org/ITelteNex/RemoveClientFileGroupByClientIDAndGroupNameResponse")>  _
        Function RemoveClientFileGroupByClientIDAndGroupNameAsync(ByVal ClientID As Integer, ByVal groupName As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDResponse")>  _
        Sub AddDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDResponse")>  _
        Function AddDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDWithDetails", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDWithDetailsResponse")>  _
        Sub AddDocumentViewersByDocumentIDWithDetails(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String, ByVal createdBy As String, ByVal fileNumber As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDWithDetails", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentViewersByDocumentIDWithDetailsResponse")>  _
        Function AddDocumentViewersByDocumentIDWithDetailsAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String, ByVal createdBy As String, ByVal fileNumber As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantLiteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantLiteDocumentViewersByDocumentIDResponse")>  _
        Sub AddInformantLiteDocumentViewersByDocumentID(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantLiteDocumentViewersByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantLiteDocumentViewersByDocumentIDResponse")>  _
        Function AddInformantLiteDocumentViewersByDocumentIDAsync(ByVal ClientID As Integer, ByVal documentID As Long, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFileViewableByCCMasterIDResponse")>  _
        Function GetInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblInformantFileViewableBy()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFileViewableByCCMasterIDResponse")>  _
        Function GetInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblInformantFileViewableBy())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteFileViewableByCCMasterIDResponse")>  _
        Function GetInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As tblInformantLiteFileViewableBy()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteFileViewableByCCMasterIDResponse")>  _
        Function GetInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblInformantLiteFileViewableBy())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByCCMasterIDResponse")>  _
        Sub DeleteInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByCCMasterIDResponse")>  _
        Function DeleteInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByCCMasterIDResponse")>  _
        Sub DeleteInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByCCMasterIDResponse")>  _
        Function DeleteInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByViewerListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByViewerListByCCMasterIDResponse")>  _
        Sub DeleteInformantFileViewableByViewerListByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByViewerListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantFileViewableByViewerListByCCMasterIDResponse")>  _
        Function DeleteInformantFileViewableByViewerListByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByViewerListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByViewerListByCCMasterIDResponse")>  _
        Sub DeleteInformantLiteFileViewableByViewerListByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByViewerListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteInformantLiteFileViewableByViewerListByCCMasterIDResponse")>  _
        Function DeleteInformantLiteFileViewableByViewerListByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantFileViewableByCCMasterIDResponse")>  _
        Sub AddInformantFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantFileViewableByCCMasterIDResponse")>  _
        Function AddInformantFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantLiteFileViewableByCCMasterIDResponse")>  _
        Sub AddInformantLiteFileViewableByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddInformantLiteFileViewableByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/AddInformantLiteFileViewableByCCMasterIDResponse")>  _
        Function AddInformantLiteFileViewableByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal viewerList() As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileGroupByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileGroupByClientIDResponse")>  _
        Function GetFileGroupByClientID(ByVal ClientID As Integer) As ManageClientFileGroupName()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileGroupByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileGroupByClientIDResponse")>  _
        Function GetFileGroupByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of ManageClientFileGroupName())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyInfoByZip", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyInfoByZipResponse")>  _
        Function GetCountyInfoByZip(ByVal ZipCode As String) As welteTix.ccLink.ZIPCODE()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyInfoByZip", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyInfoByZipResponse")>  _
        Function GetCountyInfoByZipAsync(ByVal ZipCode As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.ZIPCODE())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTIEndorsementListForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTIEndorsementListForACCMasterIDResponse")>  _
        Function GetTIEndorsementListForACCMasterID(ByVal ccmasterid As Long) As TIENDORSEMENT()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTIEndorsementListForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTIEndorsementListForACCMasterIDResponse")>  _
        Function GetTIEndorsementListForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTICommitForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTICommitForACCMasterIDResponse")>  _
        Function GetTICommitForACCMasterID(ByVal ccmasterid As Long) As TICOMMIT
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTICommitForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTICommitForACCMasterIDResponse")>  _
        Function GetTICommitForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TICOMMIT)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTILenderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTILenderForACCMasterIDResponse")>  _
        Function GetTILenderForACCMasterID(ByVal ccmasterid As Long) As TILENDER
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTILenderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTILenderForACCMasterIDResponse")>  _
        Function GetTILenderForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of TILENDER)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTIOwnerForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTIOwnerForACCMasterIDResponse")>  _
        Function GetTIOwnerForACCMasterID(ByVal ccmasterid As Long) As welteTix.ccLink.TIOWNER
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTIOwnerForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTIOwnerForACCMasterIDResponse")>  _
        Function GetTIOwnerForACCMasterIDAsync(ByVal ccmasterid As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.TIOWNER)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyNamesByState", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyNamesByStateResponse")>  _
        Function GetCountyNamesByState(ByVal state As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyNamesByState", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyNamesByStateResponse")>  _
        Function GetCountyNamesByStateAsync(ByVal state As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/filterInformantFileListByAccess", ReplyAction:="http://tempuri.org/ITelteNex/filterInformantFileListByAccessResponse")>  _
        Function filterInformantFileListByAccess(ByVal resList() As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result, ByVal userEmail As String) As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/filterInformantFileListByAccess", ReplyAction:="http://tempuri.org/ITelteNex/filterInformantFileListByAccessResponse")>  _
        Function filterInformantFileListByAccessAsync(ByVal resList() As welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result, ByVal userEmail As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblLienSearchDocumentNameAndOrderStatusWithStorageID", ReplyAction:="http://tempuri.org/ITelteNex/updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDResponse")>  _
        Function updateTblLienSearchDocumentNameAndOrderStatusWithStorageID(ByVal storageID As Long, ByVal orderID As String, ByVal OrderStatus As String, ByVal FileName As String, ByVal price As String, ByVal partnerInvoiceNumber As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblLienSearchDocumentNameAndOrderStatusWithStorageID", ReplyAction:="http://tempuri.org/ITelteNex/updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDResponse")>  _
        Function updateTblLienSearchDocumentNameAndOrderStatusWithStorageIDAsync(ByVal storageID As Long, ByVal orderID As String, ByVal OrderStatus As String, ByVal FileName As String, ByVal price As String, ByVal partnerInvoiceNumber As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblLienSearchStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblLienSearchStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblLienSearchStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblLienSearchStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblLienSearchStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblLienSearchStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblPayoffTrackingStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblPayoffTrackingStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblPayoffTrackingStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblPayoffTrackingStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblPayoffTrackingStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblPayoffTrackingStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblTaxCertificateStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblTaxCertificateStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblTaxCertificateStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblTaxCertificateStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblTaxCertificateStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblTaxCertificateStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblHOAIDStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblHOAIDStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblHOAIDStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblHOAIDStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblHOAIDStatusByOrderIDandClientIDResponse")>  _
        Function UpdateTblHOAIDStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblFloridaHomesteadCheck", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblFloridaHomesteadCheckResponse")>  _
        Function UpdateTblFloridaHomesteadCheck(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal orderStatus As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblFloridaHomesteadCheck", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblFloridaHomesteadCheckResponse")>  _
        Function UpdateTblFloridaHomesteadCheckAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertCriticalItemReadyForUpdate", ReplyAction:="http://tempuri.org/ITelteNex/InsertCriticalItemReadyForUpdateResponse")>  _
        Function InsertCriticalItemReadyForUpdate(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertCriticalItemReadyForUpdate", ReplyAction:="http://tempuri.org/ITelteNex/InsertCriticalItemReadyForUpdateResponse")>  _
        Function InsertCriticalItemReadyForUpdateAsync(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdate", ReplyAction:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateResponse")>  _
        Function InsertPolicyNumberReadyForUpdate(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdate", ReplyAction:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateResponse")>  _
        Function InsertPolicyNumberReadyForUpdateAsync(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates", ReplyAction:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesResponse")>  _
        Function InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String, ByVal issuedDate As System.Nullable(Of Date), ByVal effectiveDate As System.Nullable(Of Date)) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDates", ReplyAction:="http://tempuri.org/ITelteNex/InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesResponse")>  _
        Function InsertPolicyNumberReadyForUpdateWithIssuedAndEffectiveDatesAsync(ByVal policyNumber As String, ByVal ccMasterID As String, ByVal clientID As Integer, ByVal policyType As String, ByVal issuedDate As System.Nullable(Of Date), ByVal effectiveDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCCMasterPropertyAddressSameAs", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCCMasterPropertyAddressSameAsResponse")>  _
        Function UpdateCCMasterPropertyAddressSameAs(ByVal CCMasterID As Long, ByVal clientID As Integer, ByVal sameAs As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCCMasterPropertyAddressSameAs", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCCMasterPropertyAddressSameAsResponse")>  _
        Function UpdateCCMasterPropertyAddressSameAsAsync(ByVal CCMasterID As Long, ByVal clientID As Integer, ByVal sameAs As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesResponse")>  _
        Function UpdatePolicyNumberReadyForUpdates(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal status As Boolean, ByVal policyType As String, ByVal rowId As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesResponse")>  _
        Function UpdatePolicyNumberReadyForUpdatesAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal status As Boolean, ByVal policyType As String, ByVal rowId As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesForVoid", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesForVoidResponse")>  _
        Function UpdatePolicyNumberReadyForUpdatesForVoid(ByVal policyNumber As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesForVoid", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNumberReadyForUpdatesForVoidResponse")>  _
        Function UpdatePolicyNumberReadyForUpdatesForVoidAsync(ByVal policyNumber As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemReadyForUpdatesResponse")>  _
        Function UpdateCriticalItemReadyForUpdates(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer, ByVal status As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemReadyForUpdatesResponse")>  _
        Function UpdateCriticalItemReadyForUpdatesAsync(ByVal critItemID As Long, ByVal orderID As String, ByVal clientID As Integer, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOrderExpressReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOrderExpressReadyForUpdatesResponse")>  _
        Function UpdateOrderExpressReadyForUpdates(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal acceptedFileNo As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOrderExpressReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOrderExpressReadyForUpdatesResponse")>  _
        Function UpdateOrderExpressReadyForUpdatesAsync(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal acceptedFileNo As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertAtomDocumentInfo", ReplyAction:="http://tempuri.org/ITelteNex/InsertAtomDocumentInfoResponse")>  _
        Function InsertAtomDocumentInfo(ByVal seed As String, ByVal documentAddress As String, ByVal docName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertAtomDocumentInfo", ReplyAction:="http://tempuri.org/ITelteNex/InsertAtomDocumentInfoResponse")>  _
        Function InsertAtomDocumentInfoAsync(ByVal seed As String, ByVal documentAddress As String, ByVal docName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAtomDocumentInfo", ReplyAction:="http://tempuri.org/ITelteNex/getAtomDocumentInfoResponse")>  _
        Function getAtomDocumentInfo(ByVal seed As String) As welteTix.ccLink.tblDocumentsForAtomView
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAtomDocumentInfo", ReplyAction:="http://tempuri.org/ITelteNex/getAtomDocumentInfoResponse")>  _
        Function getAtomDocumentInfoAsync(ByVal seed As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblDocumentsForAtomView)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOrderExpressWithRejectionReason", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOrderExpressWithRejectionReasonResponse")>  _
        Function UpdateOrderExpressWithRejectionReason(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal rejectionReason As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOrderExpressWithRejectionReason", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOrderExpressWithRejectionReasonResponse")>  _
        Function UpdateOrderExpressWithRejectionReasonAsync(ByVal orderID As Integer, ByVal clientID As Integer, ByVal status As Boolean, ByVal rejectionReason As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDResponse")>  _
        Function GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblCritItemsReadyForUpdate()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDResponse")>  _
        Function GetCriticalItemsReadyForUpdateByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblCritItemsReadyForUpdate())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/deleteFullFileInfoByClientIDAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/deleteFullFileInfoByClientIDAndFileNoResponse")>  _
        Function deleteFullFileInfoByClientIDAndFileNo(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal FileNo As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/deleteFullFileInfoByClientIDAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/deleteFullFileInfoByClientIDAndFileNoResponse")>  _
        Function deleteFullFileInfoByClientIDAndFileNoAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal FileNo As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FilesByClientIDResponse")>  _
        Function Get1099FilesByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FilesByClientIDResponse")>  _
        Function Get1099FilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099IndividualFilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099IndividualFilesByClientIDResponse")>  _
        Function Get1099IndividualFilesByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tbl1099IndividualFiles()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099IndividualFilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099IndividualFilesByClientIDResponse")>  _
        Function Get1099IndividualFilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099IndividualFiles())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/get1099IndividualFiles", ReplyAction:="http://tempuri.org/ITelteNex/get1099IndividualFilesResponse")>  _
        Function get1099IndividualFiles() As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/get1099IndividualFiles", ReplyAction:="http://tempuri.org/ITelteNex/get1099IndividualFilesResponse")>  _
        Function get1099IndividualFilesAsync() As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllActive1099Files", ReplyAction:="http://tempuri.org/ITelteNex/GetAllActive1099FilesResponse")>  _
        Function GetAllActive1099Files() As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllActive1099Files", ReplyAction:="http://tempuri.org/ITelteNex/GetAllActive1099FilesResponse")>  _
        Function GetAllActive1099FilesAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllInActive1099Files", ReplyAction:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesResponse")>  _
        Function GetAllInActive1099Files() As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllInActive1099Files", ReplyAction:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesResponse")>  _
        Function GetAllInActive1099FilesAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllActive1099FilesByDate", ReplyAction:="http://tempuri.org/ITelteNex/GetAllActive1099FilesByDateResponse")>  _
        Function GetAllActive1099FilesByDate(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllActive1099FilesByDate", ReplyAction:="http://tempuri.org/ITelteNex/GetAllActive1099FilesByDateResponse")>  _
        Function GetAllActive1099FilesByDateAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesByDate", ReplyAction:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesByDateResponse")>  _
        Function GetAllInActive1099FilesByDate(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesByDate", ReplyAction:="http://tempuri.org/ITelteNex/GetAllInActive1099FilesByDateResponse")>  _
        Function GetAllInActive1099FilesByDateAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTbl1099FileStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTbl1099FileStatusResponse")>  _
        Function UpdateTbl1099FileStatus(ByVal ClientID As Integer, ByVal id As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTbl1099FileStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTbl1099FileStatusResponse")>  _
        Function UpdateTbl1099FileStatusAsync(ByVal ClientID As Integer, ByVal id As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveBillingInfoforCPLJacket", ReplyAction:="http://tempuri.org/ITelteNex/SaveBillingInfoforCPLJacketResponse")>  _
        Function SaveBillingInfoforCPLJacket(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As Long, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveBillingInfoforCPLJacket", ReplyAction:="http://tempuri.org/ITelteNex/SaveBillingInfoforCPLJacketResponse")>  _
        Function SaveBillingInfoforCPLJacketAsync(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As Long, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveRennoMexBillingInfo", ReplyAction:="http://tempuri.org/ITelteNex/SaveRennoMexBillingInfoResponse")>  _
        Function SaveRennoMexBillingInfo(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As String, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveRennoMexBillingInfo", ReplyAction:="http://tempuri.org/ITelteNex/SaveRennoMexBillingInfoResponse")>  _
        Function SaveRennoMexBillingInfoAsync(ByVal company As String, ByVal orderType As String, ByVal clientId As Integer, ByVal ccMasterID As Long, ByVal CCOrderId As String, ByVal companyOrderID As String, ByVal status As String, ByVal Createdby As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTbl1099Files", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTbl1099FilesResponse")>  _
        Function InsertIntoTbl1099Files(ByVal ClientID As Integer, ByVal notes As String, ByVal createdBy As String, ByVal documentID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTbl1099Files", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTbl1099FilesResponse")>  _
        Function InsertIntoTbl1099FilesAsync(ByVal ClientID As Integer, ByVal notes As String, ByVal createdBy As String, ByVal documentID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTbl1099IndividualFiles", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTbl1099IndividualFilesResponse")>  _
        Function InsertIntoTbl1099IndividualFiles(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal specialNotes As String, ByVal createdBy As String, ByVal zipDocumentID As Long, ByVal fileNo As String, ByVal numOfPayees As Integer, ByVal actionType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTbl1099IndividualFiles", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTbl1099IndividualFilesResponse")>  _
        Function InsertIntoTbl1099IndividualFilesAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal specialNotes As String, ByVal createdBy As String, ByVal zipDocumentID As Long, ByVal fileNo As String, ByVal numOfPayees As Integer, ByVal actionType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllFilesFullFileInfoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllFilesFullFileInfoByClientIDResponse")>  _
        Function GetAllFilesFullFileInfoByClientID(ByVal ClientID As Integer) As welteTix.ccLink.FullFile()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllFilesFullFileInfoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllFilesFullFileInfoByClientIDResponse")>  _
        Function GetAllFilesFullFileInfoByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndFileNoResponse")>  _
        Function GetFullFileInfoByClientIDAndFileNo(ByVal clientno As String, ByVal FileNo As String) As welteTix.ccLink.FullFile
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndFileNoResponse")>  _
        Function GetFullFileInfoByClientIDAndFileNoAsync(ByVal clientno As String, ByVal FileNo As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndCCMasterIDResponse")>  _
        Function GetFullFileInfoByClientIDAndCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.FullFile
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFullFileInfoByClientIDAndCCMasterIDResponse")>  _
        Function GetFullFileInfoByClientIDAndCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.FullFile)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveFullFile", ReplyAction:="http://tempuri.org/ITelteNex/SaveFullFileResponse")>  _
        Function SaveFullFile(ByVal FileNo As String, ByVal ClientNo As String, ByVal fullFile As welteTix.ccLink.FullFile) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveFullFile", ReplyAction:="http://tempuri.org/ITelteNex/SaveFullFileResponse")>  _
        Function SaveFullFileAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal fullFile As welteTix.ccLink.FullFile) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DidClientEverOrderLienSearchFromPartner", ReplyAction:="http://tempuri.org/ITelteNex/DidClientEverOrderLienSearchFromPartnerResponse")>  _
        Function DidClientEverOrderLienSearchFromPartner(ByVal ClientID As Integer, ByVal Partner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DidClientEverOrderLienSearchFromPartner", ReplyAction:="http://tempuri.org/ITelteNex/DidClientEverOrderLienSearchFromPartnerResponse")>  _
        Function DidClientEverOrderLienSearchFromPartnerAsync(ByVal ClientID As Integer, ByVal Partner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveFullFileInFullOrParts", ReplyAction:="http://tempuri.org/ITelteNex/SaveFullFileInFullOrPartsResponse")>  _
        Function SaveFullFileInFullOrParts(ByVal FileNo As String, ByVal ClientID As Integer, ByVal fullFile As welteTix.ccLink.FullFile, ByVal isCompleteFile As Boolean, ByVal partsOfFile() As String, ByVal oldFileName As String, ByVal createdByUser As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveFullFileInFullOrParts", ReplyAction:="http://tempuri.org/ITelteNex/SaveFullFileInFullOrPartsResponse")>  _
        Function SaveFullFileInFullOrPartsAsync(ByVal FileNo As String, ByVal ClientID As Integer, ByVal fullFile As welteTix.ccLink.FullFile, ByVal isCompleteFile As Boolean, ByVal partsOfFile() As String, ByVal oldFileName As String, ByVal createdByUser As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentType", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentTypeResponse")>  _
        Function UpdateTblDocumentChangeDocumentType(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentType", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentTypeResponse")>  _
        Function UpdateTblDocumentChangeDocumentTypeAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentShowDocumentToExternalUser", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentShowDocumentToExternalUserResponse")>  _
        Function UpdateTblDocumentShowDocumentToExternalUser(ByVal documentID As Long, ByVal ClientID As Integer, ByVal showDocumentToExternalUser As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentShowDocumentToExternalUser", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentShowDocumentToExternalUserResponse")>  _
        Function UpdateTblDocumentShowDocumentToExternalUserAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal showDocumentToExternalUser As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentMakeDocumentActiveOrInactive", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentMakeDocumentActiveOrInactiveResponse")>  _
        Function UpdateTblDocumentMakeDocumentActiveOrInactive(ByVal documentID As Long, ByVal ClientID As Integer, ByVal activeorinactive As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentMakeDocumentActiveOrInactive", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentMakeDocumentActiveOrInactiveResponse")>  _
        Function UpdateTblDocumentMakeDocumentActiveOrInactiveAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal activeorinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentNameResponse")>  _
        Function UpdateTblDocumentChangeDocumentName(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewName As String, ByVal documentNewExtension As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeDocumentNameResponse")>  _
        Function UpdateTblDocumentChangeDocumentNameAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewName As String, ByVal documentNewExtension As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeSecondaryName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeSecondaryNameResponse")>  _
        Function UpdateTblDocumentChangeSecondaryName(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewSecondaryName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeSecondaryName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblDocumentChangeSecondaryNameResponse")>  _
        Function UpdateTblDocumentChangeSecondaryNameAsync(ByVal documentID As Long, ByVal ClientID As Integer, ByVal documentNewSecondaryName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteTblDocument", ReplyAction:="http://tempuri.org/ITelteNex/DeleteTblDocumentResponse")>  _
        Function DeleteTblDocument(ByVal documentID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteTblDocument", ReplyAction:="http://tempuri.org/ITelteNex/DeleteTblDocumentResponse")>  _
        Function DeleteTblDocumentAsync(ByVal documentID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosingCostByID", ReplyAction:="http://tempuri.org/ITelteNex/GetClosingCostByIDResponse")>  _
        Function GetClosingCostByID(ByVal ID As Long, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosingCostByID", ReplyAction:="http://tempuri.org/ITelteNex/GetClosingCostByIDResponse")>  _
        Function GetClosingCostByIDAsync(ByVal ID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRatesByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetRatesByUserIDResponse")>  _
        Function GetRatesByUserID(ByVal UserID As String, ByVal RefNum As String, ByVal ClientID As Integer, ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal SelectionType As Integer, ByVal AgentID As String, ByVal SponsoredUserID As String, ByVal isAdmin As Boolean) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRatesByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetRatesByUserIDResponse")>  _
        Function GetRatesByUserIDAsync(ByVal UserID As String, ByVal RefNum As String, ByVal ClientID As Integer, ByVal fromDate As System.Nullable(Of Date), ByVal toDate As System.Nullable(Of Date), ByVal SelectionType As Integer, ByVal AgentID As String, ByVal SponsoredUserID As String, ByVal isAdmin As Boolean) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetRatesByClientIDResponse")>  _
        Function GetRatesByClientID(ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetRatesByClientIDResponse")>  _
        Function GetRatesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/markAsDeleteForADocumentByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/markAsDeleteForADocumentByStorageIDResponse")>  _
        Function markAsDeleteForADocumentByStorageID(ByVal StorageID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/markAsDeleteForADocumentByStorageID", ReplyAction:="http://tempuri.org/ITelteNex/markAsDeleteForADocumentByStorageIDResponse")>  _
        Function markAsDeleteForADocumentByStorageIDAsync(ByVal StorageID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/findFilebyClientID", ReplyAction:="http://tempuri.org/ITelteNex/findFilebyClientIDResponse")>  _
        Function findFilebyClientID(ByVal fileNo As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/findFilebyClientID", ReplyAction:="http://tempuri.org/ITelteNex/findFilebyClientIDResponse")>  _
        Function findFilebyClientIDAsync(ByVal fileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERByCCMasterIDResponse")>  _
        Function GetCCMASTERByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.CCMASTER
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERByCCMasterIDResponse")>  _
        Function GetCCMASTERByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListByClientIDResponse")>  _
        Function GetCCMASTERListByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListByClientIDResponse")>  _
        Function GetCCMASTERListByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListBetweenDatesByClientIDResponse")>  _
        Function GetCCMASTERListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListBetweenDatesByClientIDResponse")>  _
        Function GetCCMASTERListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy5DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy5DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingBy5DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy5DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy5DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingBy5DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingWithin5DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingWithin5DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingWithin5DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingWithin5DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingWithin5DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingWithin5DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy3DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy3DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingBy3DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy3DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForPreClosingBy3DaysByClientIDResponse")>  _
        Function GetCCMASTERListForPreClosingBy3DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForEscrowDepositDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForEscrowDepositDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForEscrowDepositDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForEscrowDepositDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForSecondEscrowDepositDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForInspectionDeadlineDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID(ByVal ClientID As Integer) As welteTix.ccLink.CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDResponse")>  _
        Function GetCCMASTERListForLoanCommitmentDeadlineDateBy2DaysByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FileListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FileListBetweenDatesByClientIDResponse")>  _
        Function Get1099FileListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.tbl1099File()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FileListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FileListBetweenDatesByClientIDResponse")>  _
        Function Get1099FileListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tbl1099File())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFileBillingBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFileBillingBetweenDatesByClientIDResponse")>  _
        Function GetInformantFileBillingBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As welteTix.ccLink.tblInformantFileBilling()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFileBillingBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFileBillingBetweenDatesByClientIDResponse")>  _
        Function GetInformantFileBillingBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblInformantFileBilling())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingOrderStatusByDocumentName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingOrderStatusByDocumentNameResponse")>  _
        Function UpdateTblERecordingOrderStatusByDocumentName(ByVal orderID As String, ByVal OrderStatus As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal documentName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingOrderStatusByDocumentName", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingOrderStatusByDocumentNameResponse")>  _
        Function UpdateTblERecordingOrderStatusByDocumentNameAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusResponse")>  _
        Function UpdateTblERecordingResponseStatus(ByVal orderID As String, ByVal clientid As Integer, ByVal activeinactive As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusResponse")>  _
        Function UpdateTblERecordingResponseStatusAsync(ByVal orderID As String, ByVal clientid As Integer, ByVal activeinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusForAFile", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusForAFileResponse")>  _
        Function UpdateTblERecordingResponseStatusForAFile(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal activeinactive As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusForAFile", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblERecordingResponseStatusForAFileResponse")>  _
        Function UpdateTblERecordingResponseStatusForAFileAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal activeinactive As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTheFundBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTheFundBillingBetweenDatesResponse")>  _
        Function GetTheFundBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblTheFundBilling()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTheFundBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTheFundBillingBetweenDatesResponse")>  _
        Function GetTheFundBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblTheFundBilling())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNotesForFileByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetNotesForFileByCCMasterIDResponse")>  _
        Function GetNotesForFileByCCMasterID(ByVal ccMasterID As Long) As FILENOTE()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNotesForFileByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetNotesForFileByCCMasterIDResponse")>  _
        Function GetNotesForFileByCCMasterIDAsync(ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of FILENOTE())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNoteBytesByFileNotesID", ReplyAction:="http://tempuri.org/ITelteNex/GetNoteBytesByFileNotesIDResponse")>  _
        Function GetNoteBytesByFileNotesID(ByVal id As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNoteBytesByFileNotesID", ReplyAction:="http://tempuri.org/ITelteNex/GetNoteBytesByFileNotesIDResponse")>  _
        Function GetNoteBytesByFileNotesIDAsync(ByVal id As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoBillingBetweenDatesResponse")>  _
        Function GetSytatoBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblSytatoBilling()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoBillingBetweenDatesResponse")>  _
        Function GetSytatoBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblSytatoBilling())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAlliantNationalBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetAlliantNationalBillingBetweenDatesResponse")>  _
        Function GetAlliantNationalBillingBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblAlliantNationalBilling()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAlliantNationalBillingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetAlliantNationalBillingBetweenDatesResponse")>  _
        Function GetAlliantNationalBillingBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblAlliantNationalBilling())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFilesBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFilesBetweenDatesByClientIDResponse")>  _
        Function GetInformantFilesBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFilesBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFilesBetweenDatesByClientIDResponse")>  _
        Function GetInformantFilesBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckFilesBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckFilesBetweenDatesByClientIDResponse")>  _
        Function GetFloridaHomesteadCheckFilesBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckFilesBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckFilesBetweenDatesByClientIDResponse")>  _
        Function GetFloridaHomesteadCheckFilesBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDResponse")>  _
        Function GetClosedFileListBetweenDatesByClientID(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDResponse")>  _
        Function GetClosedFileListBetweenDatesByClientIDAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDNotClosedYet", ReplyAction:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDNotClosedYetResponse")>  _
        Function GetClosedFileListBetweenDatesByClientIDNotClosedYet(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDNotClosedYet", ReplyAction:="http://tempuri.org/ITelteNex/GetClosedFileListBetweenDatesByClientIDNotClosedYetResponse")>  _
        Function GetClosedFileListBetweenDatesByClientIDNotClosedYetAsync(ByVal ClientID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterCountByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterCountByClientIDResponse")>  _
        Function GetCCMasterCountByClientID(ByVal ClientID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterCountByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterCountByClientIDResponse")>  _
        Function GetCCMasterCountByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblNextDeal", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblNextDealResponse")>  _
        Function InsertIntoTblNextDeal(ByVal orderID As String, ByVal propertyAddress As String, ByVal URI As String, ByVal Partner As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal dealType As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblNextDeal", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblNextDealResponse")>  _
        Function InsertIntoTblNextDealAsync(ByVal orderID As String, ByVal propertyAddress As String, ByVal URI As String, ByVal Partner As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal dealType As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFloridaHomesteadCheck", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFloridaHomesteadCheckResponse")>  _
        Function InsertIntoTblFloridaHomesteadCheck(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal createdBy As String, ByVal checkType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblFloridaHomesteadCheck", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblFloridaHomesteadCheckResponse")>  _
        Function InsertIntoTblFloridaHomesteadCheckAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer, ByVal status As String, ByVal createdBy As String, ByVal checkType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblFloridaHomesteadCheckOrdersForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetTblFloridaHomesteadCheckOrdersForAFileResponse")>  _
        Function GetTblFloridaHomesteadCheckOrdersForAFile(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblFloridaHomesteadCheck()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblFloridaHomesteadCheckOrdersForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetTblFloridaHomesteadCheckOrdersForAFileResponse")>  _
        Function GetTblFloridaHomesteadCheckOrdersForAFileAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblFloridaHomesteadCheck())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDFromNextDealOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDFromNextDealOrderIDResponse")>  _
        Function GetCCMasterIDFromNextDealOrderID(ByVal OrderID As String) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDFromNextDealOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDFromNextDealOrderIDResponse")>  _
        Function GetCCMasterIDFromNextDealOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNextDealOrders", ReplyAction:="http://tempuri.org/ITelteNex/GetNextDealOrdersResponse")>  _
        Function GetNextDealOrders(ByVal ccmasterid As Long, ByVal ClientID As Integer) As tblNextDeal()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNextDealOrders", ReplyAction:="http://tempuri.org/ITelteNex/GetNextDealOrdersResponse")>  _
        Function GetNextDealOrdersAsync(ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblNextDeal())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoOrderRequestCountByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoOrderRequestCountByCCMasterIDResponse")>  _
        Function GetSytatoOrderRequestCountByCCMasterID(ByVal CCMasterID As Long) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoOrderRequestCountByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoOrderRequestCountByCCMasterIDResponse")>  _
        Function GetSytatoOrderRequestCountByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoPendingOrdersByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoPendingOrdersByCCMasterIDResponse")>  _
        Function GetSytatoPendingOrdersByCCMasterID(ByVal CCMasterID As Long) As tblSytatoAtomOrderLog()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSytatoPendingOrdersByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSytatoPendingOrdersByCCMasterIDResponse")>  _
        Function GetSytatoPendingOrdersByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblSytatoAtomOrderLog())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateSytatoPendingOrderByCCMasterIDandRefNo", ReplyAction:="http://tempuri.org/ITelteNex/UpdateSytatoPendingOrderByCCMasterIDandRefNoResponse")>  _
        Function UpdateSytatoPendingOrderByCCMasterIDandRefNo(ByVal CCMasterID As Long, ByVal RefNo As String, ByVal seed As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateSytatoPendingOrderByCCMasterIDandRefNo", ReplyAction:="http://tempuri.org/ITelteNex/UpdateSytatoPendingOrderByCCMasterIDandRefNoResponse")>  _
        Function UpdateSytatoPendingOrderByCCMasterIDandRefNoAsync(ByVal CCMasterID As Long, ByVal RefNo As String, ByVal seed As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecord", ReplyAction:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordResponse")>  _
        Function InsertSytatoAtomLogRecord(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecord", ReplyAction:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordResponse")>  _
        Function InsertSytatoAtomLogRecordAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordComplete", ReplyAction:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordCompleteResponse")>  _
        Function InsertSytatoAtomLogRecordComplete(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordComplete", ReplyAction:="http://tempuri.org/ITelteNex/InsertSytatoAtomLogRecordCompleteResponse")>  _
        Function InsertSytatoAtomLogRecordCompleteAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixOrderRequestCountByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixOrderRequestCountByCCMasterIDResponse")>  _
        Function GetGarbeTixOrderRequestCountByCCMasterID(ByVal CCMasterID As Long) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixOrderRequestCountByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixOrderRequestCountByCCMasterIDResponse")>  _
        Function GetGarbeTixOrderRequestCountByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixPendingOrdersByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixPendingOrdersByCCMasterIDResponse")>  _
        Function GetGarbeTixPendingOrdersByCCMasterID(ByVal CCMasterID As Long) As tblGarbeTixOrderLog()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixPendingOrdersByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixPendingOrdersByCCMasterIDResponse")>  _
        Function GetGarbeTixPendingOrdersByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixOrderByCCMasterIDFileNoRefNo", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixOrderByCCMasterIDFileNoRefNoResponse")>  _
        Function GetGarbeTixOrderByCCMasterIDFileNoRefNo(ByVal CCMasterID As Long, ByVal fileNo As String, ByVal refNo As Integer) As tblGarbeTixOrderLog
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixOrderByCCMasterIDFileNoRefNo", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixOrderByCCMasterIDFileNoRefNoResponse")>  _
        Function GetGarbeTixOrderByCCMasterIDFileNoRefNoAsync(ByVal CCMasterID As Long, ByVal fileNo As String, ByVal refNo As Integer) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixCPLJacketOrdersBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixCPLJacketOrdersBetweenDatesResponse")>  _
        Function GetGarbeTixCPLJacketOrdersBetweenDates(ByVal FromDate As Date, ByVal ToDate As Date) As tblGarbeTixOrderLog()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGarbeTixCPLJacketOrdersBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetGarbeTixCPLJacketOrdersBetweenDatesResponse")>  _
        Function GetGarbeTixCPLJacketOrdersBetweenDatesAsync(ByVal FromDate As Date, ByVal ToDate As Date) As System.Threading.Tasks.Task(Of tblGarbeTixOrderLog())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateGarbeTixPendingOrderByCCMasterIDandRefNo", ReplyAction:="http://tempuri.org/ITelteNex/UpdateGarbeTixPendingOrderByCCMasterIDandRefNoResponse")>  _
        Function UpdateGarbeTixPendingOrderByCCMasterIDandRefNo(ByVal CCMasterID As Long, ByVal RefNo As Integer, ByVal seed As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateGarbeTixPendingOrderByCCMasterIDandRefNo", ReplyAction:="http://tempuri.org/ITelteNex/UpdateGarbeTixPendingOrderByCCMasterIDandRefNoResponse")>  _
        Function UpdateGarbeTixPendingOrderByCCMasterIDandRefNoAsync(ByVal CCMasterID As Long, ByVal RefNo As Integer, ByVal seed As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecord", ReplyAction:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordResponse")>  _
        Function InsertGarbeTixAtomLogRecord(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecord", ReplyAction:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordResponse")>  _
        Function InsertGarbeTixAtomLogRecordAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordComplete", ReplyAction:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordCompleteResponse")>  _
        Function InsertGarbeTixAtomLogRecordComplete(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordComplete", ReplyAction:="http://tempuri.org/ITelteNex/InsertGarbeTixAtomLogRecordCompleteResponse")>  _
        Function InsertGarbeTixAtomLogRecordCompleteAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal UserName As String, ByVal FileNo As String, ByVal referenceNo As Integer, ByVal OrderType As String, ByVal transRef As String, ByVal seed As Long, ByVal documentRecieved As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForAllClients", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForAllClientsResponse")>  _
        Function GetCCMASTERListForAllClients() As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERListForAllClients", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERListForAllClientsResponse")>  _
        Function GetCCMASTERListForAllClientsAsync() As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByClientName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByClientNameResponse")>  _
        Function GetClientIDByClientName(ByVal clientName As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByClientName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByClientNameResponse")>  _
        Function GetClientIDByClientNameAsync(ByVal clientName As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByClientNoResponse")>  _
        Function GetClientIDByClientNo(ByVal clientNo As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByClientNoResponse")>  _
        Function GetClientIDByClientNoAsync(ByVal clientNo As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNoByClientIDResponse")>  _
        Function GetClientNoByClientID(ByVal clientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNoByClientIDResponse")>  _
        Function GetClientNoByClientIDAsync(ByVal clientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByCCMasterIDResponse")>  _
        Function GetClientIDByCCMasterID(ByVal CCMasterID As Long) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientIDByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientIDByCCMasterIDResponse")>  _
        Function GetClientIDByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNoByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNoByCCMasterIDAndClientIDResponse")>  _
        Function GetFileNoByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal clientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNoByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNoByCCMasterIDAndClientIDResponse")>  _
        Function GetFileNoByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ScheduleSMS", ReplyAction:="http://tempuri.org/ITelteNex/ScheduleSMSResponse")>  _
        Function ScheduleSMS(ByVal BatchID As String, ByVal ScheduleDate As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ScheduleSMS", ReplyAction:="http://tempuri.org/ITelteNex/ScheduleSMSResponse")>  _
        Function ScheduleSMSAsync(ByVal BatchID As String, ByVal ScheduleDate As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/HasTitleSearchAlreadyBeenOrdered", ReplyAction:="http://tempuri.org/ITelteNex/HasTitleSearchAlreadyBeenOrderedResponse")>  _
        Function HasTitleSearchAlreadyBeenOrdered(ByVal CCMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/HasTitleSearchAlreadyBeenOrdered", ReplyAction:="http://tempuri.org/ITelteNex/HasTitleSearchAlreadyBeenOrderedResponse")>  _
        Function HasTitleSearchAlreadyBeenOrderedAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAPICredentialsByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAPICredentialsByClientIDResponse")>  _
        Function GetAPICredentialsByClientID(ByVal CollabAgentName As String, ByVal ClientID As Integer) As tblClosingCompanyMapping
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAPICredentialsByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAPICredentialsByClientIDResponse")>  _
        Function GetAPICredentialsByClientIDAsync(ByVal CollabAgentName As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblClosingCompanyMapping)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClosingCompanyMapping", ReplyAction:="http://tempuri.org/ITelteNex/AddClosingCompanyMappingResponse")>  _
        Function AddClosingCompanyMapping(ByVal CollabAgentName As String, ByVal ClientID As Integer, ByVal CompanyApiKey As String, ByVal CompanyAPISecret As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClosingCompanyMapping", ReplyAction:="http://tempuri.org/ITelteNex/AddClosingCompanyMappingResponse")>  _
        Function AddClosingCompanyMappingAsync(ByVal CollabAgentName As String, ByVal ClientID As Integer, ByVal CompanyApiKey As String, ByVal CompanyAPISecret As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrderByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrderByOrderIDResponse")>  _
        Function GetERecordingOrderByOrderID(ByVal orderID As String) As tblErecordingOrder
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrderByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrderByOrderIDResponse")>  _
        Function GetERecordingOrderByOrderIDAsync(ByVal orderID As String) As System.Threading.Tasks.Task(Of tblErecordingOrder)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateERecordingOrderByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateERecordingOrderByOrderIDResponse")>  _
        Function UpdateERecordingOrderByOrderID(ByVal orderID As String, ByVal orderStatus As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateERecordingOrderByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateERecordingOrderByOrderIDResponse")>  _
        Function UpdateERecordingOrderByOrderIDAsync(ByVal orderID As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDBasedOnUserNameResponse")>  _
        Function GetCCMasterIDBasedOnUserName(ByVal Email As String) As Long()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDBasedOnUserNameResponse")>  _
        Function GetCCMasterIDBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of Long())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesResponse")>  _
        Function GetPolicyNumberReadyForUpdates(ByVal ClientID As Integer) As tblPolicyNumberReadyForUpdate()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdates", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesResponse")>  _
        Function GetPolicyNumberReadyForUpdatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblPolicyNumberReadyForUpdate())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesForAFileResponse")>  _
        Function GetPolicyNumberReadyForUpdatesForAFile(ByVal ClientID As Integer, ByVal CCMasterID As Long) As tblPolicyNumberReadyForUpdate()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyNumberReadyForUpdatesForAFileResponse")>  _
        Function GetPolicyNumberReadyForUpdatesForAFileAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of tblPolicyNumberReadyForUpdate())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERIDByFileNoAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERIDByFileNoAndClientIDResponse")>  _
        Function GetCCMASTERIDByFileNoAndClientID(ByVal fileNo As String, ByVal ClientID As Integer) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMASTERIDByFileNoAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMASTERIDByFileNoAndClientIDResponse")>  _
        Function GetCCMASTERIDByFileNoAndClientIDAsync(ByVal fileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientNoAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientNoAndFileNoResponse")>  _
        Function GetCCMasterIdByClientNoAndFileNo(ByVal request As GetCCMasterIdByClientNoAndFileNoRequest) As GetCCMasterIdByClientNoAndFileNoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientNoAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientNoAndFileNoResponse")>  _
        Function GetCCMasterIdByClientNoAndFileNoAsync(ByVal request As GetCCMasterIdByClientNoAndFileNoRequest) As System.Threading.Tasks.Task(Of GetCCMasterIdByClientNoAndFileNoResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsExceptions", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsExceptionsResponse")>  _
        Sub InsertIntoTblShippingLabelsExceptions(ByVal UserId As String, ByVal Source As String, ByVal ServiceType As String, ByVal ExceptionType As String, ByVal Message As String, ByVal Exception As String, ByVal DateCreated As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsExceptions", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsExceptionsResponse")>  _
        Function InsertIntoTblShippingLabelsExceptionsAsync(ByVal UserId As String, ByVal Source As String, ByVal ServiceType As String, ByVal ExceptionType As String, ByVal Message As String, ByVal Exception As String, ByVal DateCreated As String) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabels", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsResponse")>  _
        Function InsertIntoTblShippingLabels(ByVal UserId As String, ByVal CCMasterId As String, ByVal Carrier As String, ByVal TrackingNo As String, ByVal NoofPackages As String, ByVal BillingWeight As String, ByVal BaseCharge As String, ByVal TotalSurcharge As String, ByVal FuelSurcharge As String, ByVal NetCharge As String, ByVal DateShippingLabelGenerated As String, ByVal Status As String, ByVal DateCancelled As String, ByVal ServiceType As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabels", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblShippingLabelsResponse")>  _
        Function InsertIntoTblShippingLabelsAsync(ByVal UserId As String, ByVal CCMasterId As String, ByVal Carrier As String, ByVal TrackingNo As String, ByVal NoofPackages As String, ByVal BillingWeight As String, ByVal BaseCharge As String, ByVal TotalSurcharge As String, ByVal FuelSurcharge As String, ByVal NetCharge As String, ByVal DateShippingLabelGenerated As String, ByVal Status As String, ByVal DateCancelled As String, ByVal ServiceType As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/PutSmallStorageForERecordingStatusUpdate", ReplyAction:="http://tempuri.org/ITelteNex/PutSmallStorageForERecordingStatusUpdateResponse")>  _
        Function PutSmallStorageForERecordingStatusUpdate(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal XML As String, ByVal UserID As String, ByVal OrderID As String, ByVal orderStatus As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/PutSmallStorageForERecordingStatusUpdate", ReplyAction:="http://tempuri.org/ITelteNex/PutSmallStorageForERecordingStatusUpdateResponse")>  _
        Function PutSmallStorageForERecordingStatusUpdateAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal XML As String, ByVal UserID As String, ByVal OrderID As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserFileGroupNameFromOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserFileGroupNameFromOfficeSettingsResponse")>  _
        Function GetUserFileGroupNameFromOfficeSettings(ByVal ClientId As Integer, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserFileGroupNameFromOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserFileGroupNameFromOfficeSettingsResponse")>  _
        Function GetUserFileGroupNameFromOfficeSettingsAsync(ByVal ClientId As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserMyFilesOnlyFromPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserMyFilesOnlyFromPersonalSettingsResponse")>  _
        Function GetUserMyFilesOnlyFromPersonalSettings(ByVal ClientId As Integer, ByVal UserId As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserMyFilesOnlyFromPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserMyFilesOnlyFromPersonalSettingsResponse")>  _
        Function GetUserMyFilesOnlyFromPersonalSettingsAsync(ByVal ClientId As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserPersonalSettingsResponse")>  _
        Function GetUserPersonalSettings(ByVal ClientID As Integer, ByVal UserId As String) As UserPersonalSetting
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUserPersonalSettingsResponse")>  _
        Function GetUserPersonalSettingsAsync(ByVal ClientID As Integer, ByVal UserId As String) As System.Threading.Tasks.Task(Of UserPersonalSetting)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixOrderTypeByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixOrderTypeByOrderIDResponse")>  _
        Function GetPropLogixOrderTypeByOrderID(ByVal OrderID As String, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixOrderTypeByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixOrderTypeByOrderIDResponse")>  _
        Function GetPropLogixOrderTypeByOrderIDAsync(ByVal OrderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDForPropLogixOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDForPropLogixOrderIDResponse")>  _
        Function GetCCMasterIDForPropLogixOrderID(ByVal OrderID As String, ByVal ClientID As Integer) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDForPropLogixOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDForPropLogixOrderIDResponse")>  _
        Function GetCCMasterIDForPropLogixOrderIDAsync(ByVal OrderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSequenceNumberFromManageClientFileGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetSequenceNumberFromManageClientFileGroupNameResponse")>  _
        Function GetSequenceNumberFromManageClientFileGroupName(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSequenceNumberFromManageClientFileGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetSequenceNumberFromManageClientFileGroupNameResponse")>  _
        Function GetSequenceNumberFromManageClientFileGroupNameAsync(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumberFromNextFile", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumberFromNextFileResponse")>  _
        Function GetFileNumberFromNextFile(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumberFromNextFile", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumberFromNextFileResponse")>  _
        Function GetFileNumberFromNextFileAsync(ByVal ClientId As Integer, ByVal ClientFileGroupName As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateNextFile", ReplyAction:="http://tempuri.org/ITelteNex/UpdateNextFileResponse")>  _
        Function UpdateNextFile(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateNextFile", ReplyAction:="http://tempuri.org/ITelteNex/UpdateNextFileResponse")>  _
        Function UpdateNextFileAsync(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToNextFile", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToNextFileResponse")>  _
        Function InsertInToNextFile(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToNextFile", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToNextFileResponse")>  _
        Function InsertInToNextFileAsync(ByVal FileNo As String, ByVal ClientId As Integer, ByVal ClientFileGroupName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientFileGroupNamesFromManageClientFileGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientFileGroupNamesFromManageClientFileGroupNameResponse")>  _
        Function GetClientFileGroupNamesFromManageClientFileGroupName(ByVal ClientId As Integer) As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientFileGroupNamesFromManageClientFileGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetClientFileGroupNamesFromManageClientFileGroupNameResponse")>  _
        Function GetClientFileGroupNamesFromManageClientFileGroupNameAsync(ByVal ClientId As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ConfirmOrderIDByPartnerKeyandOrderID", ReplyAction:="http://tempuri.org/ITelteNex/ConfirmOrderIDByPartnerKeyandOrderIDResponse")>  _
        Function ConfirmOrderIDByPartnerKeyandOrderID(ByVal key As String, ByVal phrase As String, ByVal orderID As String) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ConfirmOrderIDByPartnerKeyandOrderID", ReplyAction:="http://tempuri.org/ITelteNex/ConfirmOrderIDByPartnerKeyandOrderIDResponse")>  _
        Function ConfirmOrderIDByPartnerKeyandOrderIDAsync(ByVal key As String, ByVal phrase As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/VerifyFileNoExistsInCCMaster", ReplyAction:="http://tempuri.org/ITelteNex/VerifyFileNoExistsInCCMasterResponse")>  _
        Function VerifyFileNoExistsInCCMaster(ByVal FileNo As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/VerifyFileNoExistsInCCMaster", ReplyAction:="http://tempuri.org/ITelteNex/VerifyFileNoExistsInCCMasterResponse")>  _
        Function VerifyFileNoExistsInCCMasterAsync(ByVal FileNo As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetLienSearchDocumentIDAfterComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetLienSearchDocumentIDAfterCompleteResponse")>  _
        Function SetLienSearchDocumentIDAfterComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetLienSearchDocumentIDAfterComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetLienSearchDocumentIDAfterCompleteResponse")>  _
        Function SetLienSearchDocumentIDAfterCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetLienSearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetLienSearchStatusCompleteResponse")>  _
        Function SetLienSearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetLienSearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetLienSearchStatusCompleteResponse")>  _
        Function SetLienSearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetPayoffStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetPayoffStatusCompleteResponse")>  _
        Function SetPayoffStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetPayoffStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetPayoffStatusCompleteResponse")>  _
        Function SetPayoffStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrderStatusByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrderStatusByOrderIDResponse")>  _
        Function GetOrderMakerOrderStatusByOrderID(ByVal orderid As Integer, ByVal clientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrderStatusByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrderStatusByOrderIDResponse")>  _
        Function GetOrderMakerOrderStatusByOrderIDAsync(ByVal orderid As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrderByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrderByOrderIDandClientIDResponse")>  _
        Function GetOrderMakerOrderByOrderIDandClientID(ByVal orderID As Integer, ByVal clientID As Integer) As tblOrderMakerOrder
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrderByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrderByOrderIDandClientIDResponse")>  _
        Function GetOrderMakerOrderByOrderIDandClientIDAsync(ByVal orderID As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of tblOrderMakerOrder)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetSurveySearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetSurveySearchStatusCompleteResponse")>  _
        Function SetSurveySearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetSurveySearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetSurveySearchStatusCompleteResponse")>  _
        Function SetSurveySearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTitleSearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetTitleSearchStatusCompleteResponse")>  _
        Function SetTitleSearchStatusComplete(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTitleSearchStatusComplete", ReplyAction:="http://tempuri.org/ITelteNex/SetTitleSearchStatusCompleteResponse")>  _
        Function SetTitleSearchStatusCompleteAsync(ByVal orderid As String, ByVal CCMasterID As Long, ByVal documentID As Long, ByVal documentName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyAndState", ReplyAction:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyAndStateResponse")>  _
        Function GetFipsCodeByCountyAndState(ByVal County As String, ByVal State As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyAndState", ReplyAction:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyAndStateResponse")>  _
        Function GetFipsCodeByCountyAndStateAsync(ByVal County As String, ByVal State As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyZip", ReplyAction:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyZipResponse")>  _
        Function GetFipsCodeByCountyZip(ByVal Countyname As String, ByVal ZipCode As String, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyZip", ReplyAction:="http://tempuri.org/ITelteNex/GetFipsCodeByCountyZipResponse")>  _
        Function GetFipsCodeByCountyZipAsync(ByVal Countyname As String, ByVal ZipCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleOrderNumberByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleOrderNumberByOrderIDResponse")>  _
        Function GetTitleOrderNumberByOrderID(ByVal orderID As String, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleOrderNumberByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleOrderNumberByOrderIDResponse")>  _
        Function GetTitleOrderNumberByOrderIDAsync(ByVal orderID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNoByCCMasterIDResponse")>  _
        Function GetClientNoByCCMasterID(ByVal CCMasterID As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNoByCCMasterIDResponse")>  _
        Function GetClientNoByCCMasterIDAsync(ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOutsidePartnerEmailByPartnerIdentificationKey", ReplyAction:="http://tempuri.org/ITelteNex/GetOutsidePartnerEmailByPartnerIdentificationKeyResponse")>  _
        Function GetOutsidePartnerEmailByPartnerIdentificationKey(ByVal pik As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOutsidePartnerEmailByPartnerIdentificationKey", ReplyAction:="http://tempuri.org/ITelteNex/GetOutsidePartnerEmailByPartnerIdentificationKeyResponse")>  _
        Function GetOutsidePartnerEmailByPartnerIdentificationKeyAsync(ByVal pik As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOutsidePartnerNameByPartnerIdentificationKey", ReplyAction:="http://tempuri.org/ITelteNex/GetOutsidePartnerNameByPartnerIdentificationKeyResponse")>  _
        Function GetOutsidePartnerNameByPartnerIdentificationKey(ByVal pik As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOutsidePartnerNameByPartnerIdentificationKey", ReplyAction:="http://tempuri.org/ITelteNex/GetOutsidePartnerNameByPartnerIdentificationKeyResponse")>  _
        Function GetOutsidePartnerNameByPartnerIdentificationKeyAsync(ByVal pik As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleOutsidePartnerActive", ReplyAction:="http://tempuri.org/ITelteNex/ToggleOutsidePartnerActiveResponse")>  _
        Function ToggleOutsidePartnerActive(ByVal ID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleOutsidePartnerActive", ReplyAction:="http://tempuri.org/ITelteNex/ToggleOutsidePartnerActiveResponse")>  _
        Function ToggleOutsidePartnerActiveAsync(ByVal ID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersByStateResponse")>  _
        Function GetAllLienSearchPartnersByState(ByVal stateCode As String, ByVal county As String) As tblLienSearchPartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersByStateResponse")>  _
        Function GetAllLienSearchPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblLienSearchPartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTaxCertificatePartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTaxCertificatePartnersByStateResponse")>  _
        Function GetAllTaxCertificatePartnersByState(ByVal stateCode As String, ByVal county As String) As tblTaxCertificatePartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTaxCertificatePartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTaxCertificatePartnersByStateResponse")>  _
        Function GetAllTaxCertificatePartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblTaxCertificatePartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllHOAIDPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllHOAIDPartnersByStateResponse")>  _
        Function GetAllHOAIDPartnersByState(ByVal stateCode As String, ByVal county As String) As tblHOAIDPartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllHOAIDPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllHOAIDPartnersByStateResponse")>  _
        Function GetAllHOAIDPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblHOAIDPartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersByStateResponse")>  _
        Function GetAllPaymentTrackingPartnersByState(ByVal stateCode As String, ByVal county As String) As tblPaymentTrackingPartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersByStateResponse")>  _
        Function GetAllPaymentTrackingPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblPaymentTrackingPartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleCurativePartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleCurativePartnersByStateResponse")>  _
        Function GetAllTitleCurativePartnersByState(ByVal stateCode As String, ByVal county As String) As tblTitleCurativePartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleCurativePartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleCurativePartnersByStateResponse")>  _
        Function GetAllTitleCurativePartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblTitleCurativePartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllSurveyPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllSurveyPartnersByStateResponse")>  _
        Function GetAllSurveyPartnersByState(ByVal stateCode As String, ByVal county As String) As tblSurveySearchPartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllSurveyPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllSurveyPartnersByStateResponse")>  _
        Function GetAllSurveyPartnersByStateAsync(ByVal stateCode As String, ByVal county As String) As System.Threading.Tasks.Task(Of tblSurveySearchPartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchOrderRequestContentByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchOrderRequestContentByOrderIDResponse")>  _
        Function GetLienSearchOrderRequestContentByOrderID(ByVal OrderID As String) As tblLienSearchRequestContent
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchOrderRequestContentByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchOrderRequestContentByOrderIDResponse")>  _
        Function GetLienSearchOrderRequestContentByOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of tblLienSearchRequestContent)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchOrderRequestContentByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchOrderRequestContentByOrderIDResponse")>  _
        Function GetSurveySearchOrderRequestContentByOrderID(ByVal OrderID As String) As tblSurveyRequestContent
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchOrderRequestContentByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchOrderRequestContentByOrderIDResponse")>  _
        Function GetSurveySearchOrderRequestContentByOrderIDAsync(ByVal OrderID As String) As System.Threading.Tasks.Task(Of tblSurveyRequestContent)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersByStateResponse")>  _
        Function GetAllERecordingPartnersByState(ByVal stateCode As String) As tblERecordingPartnerByState()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersByStateResponse")>  _
        Function GetAllERecordingPartnersByStateAsync(ByVal stateCode As String) As System.Threading.Tasks.Task(Of tblERecordingPartnerByState())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateResponse")>  _
        Function GetAllTitleSearchPartnersByState(ByVal stateCode As String) As tblTitleSearchPartnerByState()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByState", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateResponse")>  _
        Function GetAllTitleSearchPartnersByStateAsync(ByVal stateCode As String) As System.Threading.Tasks.Task(Of tblTitleSearchPartnerByState())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateAndClientIDResponse")>  _
        Function GetAllTitleSearchPartnersByStateAndClientID(ByVal stateCode As String, ByVal ClientID As Integer) As tblTitleSearchPartnerByState()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByStateAndClientIDResponse")>  _
        Function GetAllTitleSearchPartnersByStateAndClientIDAsync(ByVal stateCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitleSearchPartnerByState())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDResponse")>  _
        Function GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID(ByVal stateCode As String, ByVal ClientID As Integer) As TitleSearchPartnersByStateForAClient()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDResponse")>  _
        Function GetAllTitleSearchPartnersWithDesiredPartnersByStateAndClientIDAsync(ByVal stateCode As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of TitleSearchPartnersByStateForAClient())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveLienSearchOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveLienSearchOrderForACCMasterIDResponse")>  _
        Function SaveLienSearchOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveLienSearchOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveLienSearchOrderForACCMasterIDResponse")>  _
        Function SaveLienSearchOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveLienSearchOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveLienSearchOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveLienSearchOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveLienSearchOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveLienSearchOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveLienSearchOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTaxCertificateOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveTaxCertificateOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTaxCertificateOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveTaxCertificateOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveHOAIDOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveHOAIDOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveHOAIDOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveHOAIDOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveHOAIDOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveHOAIDOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal lienSearchRequestContent As String, ByVal propertyAddress As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/saveTitleSearchOrderByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/saveTitleSearchOrderByFileNoClientNoResponse")>  _
        Function saveTitleSearchOrderByFileNoClientNo(ByVal FileNo As String, ByVal ClientNo As String, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/saveTitleSearchOrderByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/saveTitleSearchOrderByFileNoClientNoResponse")>  _
        Function saveTitleSearchOrderByFileNoClientNoAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDResponse")>  _
        Function SaveTitleSearchOrderForACCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal orderNumber As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDResponse")>  _
        Function SaveTitleSearchOrderForACCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal orderNumber As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode", ReplyAction:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeResponse")>  _
        Function SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal TransactionID As String, ByVal orderNumber As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDWithTheFundProductCode", ReplyAction:="http://tempuri.org/ITelteNex/SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeResponse")>  _
        Function SaveTitleSearchOrderForACCMasterIDWithTheFundProductCodeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal parentOrderID As String, ByVal requestType As String, ByVal attachedDocStorageID As Long, ByVal titleSearchRequestContent As String, ByVal Requestype As String, ByVal TransactionID As String, ByVal orderNumber As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOutsidePartnerInformation", ReplyAction:="http://tempuri.org/ITelteNex/InsertOutsidePartnerInformationResponse")>  _
        Function InsertOutsidePartnerInformation(ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOutsidePartnerInformation", ReplyAction:="http://tempuri.org/ITelteNex/InsertOutsidePartnerInformationResponse")>  _
        Function InsertOutsidePartnerInformationAsync(ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/InsertOutsidePartnerContactResponse")>  _
        Function InsertOutsidePartnerContact(ByVal partnerID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/InsertOutsidePartnerContactResponse")>  _
        Function InsertOutsidePartnerContactAsync(ByVal partnerID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerContactResponse")>  _
        Function UpdateOutsidePartnerContact(ByVal contactID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerContactResponse")>  _
        Function UpdateOutsidePartnerContactAsync(ByVal contactID As Integer, ByVal contactName As String, ByVal contactPhone As String, ByVal contactEmail As String, ByVal contactTitle As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/RemoveOutsidePartnerContactResponse")>  _
        Function RemoveOutsidePartnerContact(ByVal contactID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveOutsidePartnerContact", ReplyAction:="http://tempuri.org/ITelteNex/RemoveOutsidePartnerContactResponse")>  _
        Function RemoveOutsidePartnerContactAsync(ByVal contactID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerInformation", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerInformationResponse")>  _
        Function UpdateOutsidePartnerInformation(ByVal id As Integer, ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerInformation", ReplyAction:="http://tempuri.org/ITelteNex/UpdateOutsidePartnerInformationResponse")>  _
        Function UpdateOutsidePartnerInformationAsync(ByVal id As Integer, ByVal partnerName As String, ByVal titlePartner As Boolean, ByVal titleCorrespondence As String, ByVal titleReturnService As Boolean, ByVal titleReturnServiceType As String, ByVal lienPartner As Boolean, ByVal lienCorrespondence As String, ByVal lienReturnSerivce As Boolean, ByVal lienReturnServiceType As String, ByVal surveyParter As Boolean, ByVal surveyCorrespondence As String, ByVal surveyReturnService As Boolean, ByVal surveyReturnServiceType As String, ByVal eRecordingPartner As Boolean, ByVal eRecordingCorrespondence As String, ByVal eRecordingReturnService As Boolean, ByVal eRecordingReturnServiceType As String, ByVal partnerEmail As String, ByVal partnerPhone As String, ByVal partnerIDKey As String, ByVal partnerAddress As String, ByVal partnerVendorNumber As String, ByVal billingRate As Decimal, ByVal usePaymentTracking As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveOrderInfoFromOrderMaker", ReplyAction:="http://tempuri.org/ITelteNex/SaveOrderInfoFromOrderMakerResponse")>  _
        Function SaveOrderInfoFromOrderMaker(ByVal userID As String, ByVal ClientID As Integer, ByVal Active As Boolean, ByVal CreatedBy As String, ByVal B1Info As String, ByVal B2Info As String, ByVal S1Info As String, ByVal S2Info As String, ByVal PropertyInfo As String, ByVal CloseDate As Date, ByVal FileInfo As String, ByVal refinance As Boolean, ByVal PartyInfo As String, ByVal SecondPayoffInfo As String, ByVal AssumptionInfo As String, ByVal FloodInfo As String, ByVal HazardInfo As String, ByVal HOAInfo As String, ByVal LenderPayoffInfo As String, ByVal PestInfo As String, ByVal SearchInfo As String, ByVal SurveyInfo As String, ByVal Notes As String, ByVal ancilalryUsercompanyName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveOrderInfoFromOrderMaker", ReplyAction:="http://tempuri.org/ITelteNex/SaveOrderInfoFromOrderMakerResponse")>  _
        Function SaveOrderInfoFromOrderMakerAsync(ByVal userID As String, ByVal ClientID As Integer, ByVal Active As Boolean, ByVal CreatedBy As String, ByVal B1Info As String, ByVal B2Info As String, ByVal S1Info As String, ByVal S2Info As String, ByVal PropertyInfo As String, ByVal CloseDate As Date, ByVal FileInfo As String, ByVal refinance As Boolean, ByVal PartyInfo As String, ByVal SecondPayoffInfo As String, ByVal AssumptionInfo As String, ByVal FloodInfo As String, ByVal HazardInfo As String, ByVal HOAInfo As String, ByVal LenderPayoffInfo As String, ByVal PestInfo As String, ByVal SearchInfo As String, ByVal SurveyInfo As String, ByVal Notes As String, ByVal ancilalryUsercompanyName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByUserEmailResponse")>  _
        Function GetOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByUserEmailResponse")>  _
        Function GetOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllRalvariaClients", ReplyAction:="http://tempuri.org/ITelteNex/GetAllRalvariaClientsResponse")>  _
        Function GetAllRalvariaClients() As tblClient()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllRalvariaClients", ReplyAction:="http://tempuri.org/ITelteNex/GetAllRalvariaClientsResponse")>  _
        Function GetAllRalvariaClientsAsync() As System.Threading.Tasks.Task(Of tblClient())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCompletedOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetCompletedOrderMakerOrdersByUserEmailResponse")>  _
        Function GetCompletedOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCompletedOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetCompletedOrderMakerOrdersByUserEmailResponse")>  _
        Function GetCompletedOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRejectedOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetRejectedOrderMakerOrdersByUserEmailResponse")>  _
        Function GetRejectedOrderMakerOrdersByUserEmail(ByVal UserEmail As String) As tblOrderMakerOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRejectedOrderMakerOrdersByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetRejectedOrderMakerOrdersByUserEmailResponse")>  _
        Function GetRejectedOrderMakerOrdersByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of tblOrderMakerOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByClientResponse")>  _
        Function GetOrderMakerOrdersByClient(ByVal ClientID As Integer) As tblOrderMakerOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersByClientResponse")>  _
        Function GetOrderMakerOrdersByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblOrderMakerOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersCountByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersCountByClientResponse")>  _
        Function GetOrderMakerOrdersCountByClient(ByVal ClientID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersCountByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerOrdersCountByClientResponse")>  _
        Function GetOrderMakerOrdersCountByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FileCount", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FileCountResponse")>  _
        Function Get1099FileCount() As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get1099FileCount", ReplyAction:="http://tempuri.org/ITelteNex/Get1099FileCountResponse")>  _
        Function Get1099FileCountAsync() As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveSurveyOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveSurveyOrderForACCMasterIDResponse")>  _
        Function SaveSurveyOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveSurveyOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveSurveyOrderForACCMasterIDResponse")>  _
        Function SaveSurveyOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveSurveyOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveSurveyOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveSurveyOrderWithPropertyAddressForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean, ByVal propAddress As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveSurveyOrderWithPropertyAddressForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveSurveyOrderWithPropertyAddressForACCMasterIDResponse")>  _
        Function SaveSurveyOrderWithPropertyAddressForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean, ByVal propAddress As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SavePaymentTrackingOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SavePaymentTrackingOrderForACCMasterIDResponse")>  _
        Function SavePaymentTrackingOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SavePaymentTrackingOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SavePaymentTrackingOrderForACCMasterIDResponse")>  _
        Function SavePaymentTrackingOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal surveyRequestContent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/addNumberOfDeedMortgageDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/addNumberOfDeedMortgageDefaultPagesByClientIDResponse")>  _
        Function addNumberOfDeedMortgageDefaultPagesByClientID(ByVal ClientID As Integer, ByVal numOfDeeds As Integer, ByVal numOfMortgages As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/addNumberOfDeedMortgageDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/addNumberOfDeedMortgageDefaultPagesByClientIDResponse")>  _
        Function addNumberOfDeedMortgageDefaultPagesByClientIDAsync(ByVal ClientID As Integer, ByVal numOfDeeds As Integer, ByVal numOfMortgages As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNumberOfDeedDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetNumberOfDeedDefaultPagesByClientIDResponse")>  _
        Function GetNumberOfDeedDefaultPagesByClientID(ByVal ClientID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNumberOfDeedDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetNumberOfDeedDefaultPagesByClientIDResponse")>  _
        Function GetNumberOfDeedDefaultPagesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNumberOfMortgageDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetNumberOfMortgageDefaultPagesByClientIDResponse")>  _
        Function GetNumberOfMortgageDefaultPagesByClientID(ByVal ClientID As Integer) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetNumberOfMortgageDefaultPagesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetNumberOfMortgageDefaultPagesByClientIDResponse")>  _
        Function GetNumberOfMortgageDefaultPagesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsInformantFileResponse")>  _
        Function MakeAFileAsInformantFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsInformantFileResponse")>  _
        Function MakeAFileAsInformantFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsInformantLiteFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsInformantLiteFileResponse")>  _
        Function MakeAFileAsInformantLiteFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsInformantLiteFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsInformantLiteFileResponse")>  _
        Function MakeAFileAsInformantLiteFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantFileResponse")>  _
        Function RemoveAFileAsInformantFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantFileResponse")>  _
        Function RemoveAFileAsInformantFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantLiteFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantLiteFileResponse")>  _
        Function RemoveAFileAsInformantLiteFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantLiteFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsInformantLiteFileResponse")>  _
        Function RemoveAFileAsInformantLiteFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsBaseFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsBaseFileResponse")>  _
        Function MakeAFileAsBaseFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeAFileAsBaseFile", ReplyAction:="http://tempuri.org/ITelteNex/MakeAFileAsBaseFileResponse")>  _
        Function MakeAFileAsBaseFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsBaseFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsBaseFileResponse")>  _
        Function RemoveAFileAsBaseFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveAFileAsBaseFile", ReplyAction:="http://tempuri.org/ITelteNex/RemoveAFileAsBaseFileResponse")>  _
        Function RemoveAFileAsBaseFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleFileHasBeenBilled", ReplyAction:="http://tempuri.org/ITelteNex/ToggleFileHasBeenBilledResponse")>  _
        Function ToggleFileHasBeenBilled(ByVal id As Integer, ByVal type As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleFileHasBeenBilled", ReplyAction:="http://tempuri.org/ITelteNex/ToggleFileHasBeenBilledResponse")>  _
        Function ToggleFileHasBeenBilledAsync(ByVal id As Integer, ByVal type As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleInformantFileAsBilledByIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/ToggleInformantFileAsBilledByIDandClientIDResponse")>  _
        Function ToggleInformantFileAsBilledByIDandClientID(ByVal id As Integer, ByVal clientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleInformantFileAsBilledByIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/ToggleInformantFileAsBilledByIDandClientIDResponse")>  _
        Function ToggleInformantFileAsBilledByIDandClientIDAsync(ByVal id As Integer, ByVal clientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleFileIsBilledToClient", ReplyAction:="http://tempuri.org/ITelteNex/ToggleFileIsBilledToClientResponse")>  _
        Function ToggleFileIsBilledToClient(ByVal ccmasterID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ToggleFileIsBilledToClient", ReplyAction:="http://tempuri.org/ITelteNex/ToggleFileIsBilledToClientResponse")>  _
        Function ToggleFileIsBilledToClientAsync(ByVal ccmasterID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeFileReadyForInformantBilling", ReplyAction:="http://tempuri.org/ITelteNex/MakeFileReadyForInformantBillingResponse")>  _
        Function MakeFileReadyForInformantBilling(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal status As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/MakeFileReadyForInformantBilling", ReplyAction:="http://tempuri.org/ITelteNex/MakeFileReadyForInformantBillingResponse")>  _
        Function MakeFileReadyForInformantBillingAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RecordFileReadyForInformantBilling", ReplyAction:="http://tempuri.org/ITelteNex/RecordFileReadyForInformantBillingResponse")>  _
        Function RecordFileReadyForInformantBilling(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal informantType As String, ByVal userEmail As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RecordFileReadyForInformantBilling", ReplyAction:="http://tempuri.org/ITelteNex/RecordFileReadyForInformantBillingResponse")>  _
        Function RecordFileReadyForInformantBillingAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal informantType As String, ByVal userEmail As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetDatafileCallstatus", ReplyAction:="http://tempuri.org/ITelteNex/SetDatafileCallstatusResponse")>  _
        Function SetDatafileCallstatus(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal dataFileCallStatus As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetDatafileCallstatus", ReplyAction:="http://tempuri.org/ITelteNex/SetDatafileCallstatusResponse")>  _
        Function SetDatafileCallstatusAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal dataFileCallStatus As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDatafileCallstatus", ReplyAction:="http://tempuri.org/ITelteNex/GetDatafileCallstatusResponse")>  _
        Function GetDatafileCallstatus(ByVal ClientID As Integer, ByVal CCMasterID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDatafileCallstatus", ReplyAction:="http://tempuri.org/ITelteNex/GetDatafileCallstatusResponse")>  _
        Function GetDatafileCallstatusAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatus", ReplyAction:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusResponse")>  _
        Function SetTblTitlePartnerResponseStatus(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatus", ReplyAction:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusResponse")>  _
        Function SetTblTitlePartnerResponseStatusAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusForThatResponse", ReplyAction:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusForThatResponseResponse")>  _
        Function SetTblTitlePartnerResponseStatusForThatResponse(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean, ByVal responseId As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusForThatResponse", ReplyAction:="http://tempuri.org/ITelteNex/SetTblTitlePartnerResponseStatusForThatResponseResponse")>  _
        Function SetTblTitlePartnerResponseStatusForThatResponseAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal status As Boolean, ByVal responseId As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateLienSearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateLienSearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateLienSearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateLienSearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateLienSearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateLienSearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateSurveySearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateSurveySearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateSurveySearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateSurveySearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateSurveySearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateSurveySearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemsByCCMasterIDwithOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemsByCCMasterIDwithOrderIDResponse")>  _
        Function UpdateCriticalItemsByCCMasterIDwithOrderID(ByVal request As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest) As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemsByCCMasterIDwithOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemsByCCMasterIDwithOrderIDResponse")>  _
        Function UpdateCriticalItemsByCCMasterIDwithOrderIDAsync(ByVal request As welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDRequest) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateCriticalItemsByCCMasterIDwithOrderIDResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderStatusByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderStatusByOrderIDResponse")>  _
        Function updateTitleSearchOrderStatusByOrderID(ByVal orderID As String, ByVal status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderStatusByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderStatusByOrderIDResponse")>  _
        Function updateTitleSearchOrderStatusByOrderIDAsync(ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateTitleSearchOrderForACCMasterIDAndOrderID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderForACCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderForACCMasterIDAndOrderIDResponse")>  _
        Function UpdateTitleSearchOrderForACCMasterIDAndOrderIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndOrderIDResponse")>  _
        Function updateTitleSearchOrderByCCMasterIDAndOrderID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndOrderID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndOrderIDResponse")>  _
        Function updateTitleSearchOrderByCCMasterIDAndOrderIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal orderID As String, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndIDResponse")>  _
        Function updateTitleSearchOrderByCCMasterIDAndID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndID", ReplyAction:="http://tempuri.org/ITelteNex/updateTitleSearchOrderByCCMasterIDAndIDResponse")>  _
        Function updateTitleSearchOrderByCCMasterIDAndIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal status As String, ByVal partnerName As String, ByVal cloudstorageID As System.Collections.Generic.Dictionary(Of Long, String)) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchDocumentsByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchDocumentsByOrderIDResponse")>  _
        Function getTitleSearchDocumentsByOrderID(ByVal TitleSearchOrderID As String, ByVal ClientID As Integer, ByVal partnerName As String) As System.Collections.Generic.Dictionary(Of Long, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchDocumentsByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchDocumentsByOrderIDResponse")>  _
        Function getTitleSearchDocumentsByOrderIDAsync(ByVal TitleSearchOrderID As String, ByVal ClientID As Integer, ByVal partnerName As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Long, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchCountByYearForClientByClientIDResponse")>  _
        Function GetLienSearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchCountByYearForClientByClientIDResponse")>  _
        Function GetLienSearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchCountByYearForClientByClientIDResponse")>  _
        Function GetTitleSearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchCountByYearForClientByClientIDResponse")>  _
        Function GetTitleSearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchCountByYearForClientByClientIDResponse")>  _
        Function GetSurveySearchCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchCountByYearForClientByClientIDResponse")>  _
        Function GetSurveySearchCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingCountByYearForClientByClientIDResponse")>  _
        Function GetERecordingCountByYearForClientByClientID(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingCountByYearForClientByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingCountByYearForClientByClientIDResponse")>  _
        Function GetERecordingCountByYearForClientByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DoesClientWantTheFundAsUnderWriter", ReplyAction:="http://tempuri.org/ITelteNex/DoesClientWantTheFundAsUnderWriterResponse")>  _
        Function DoesClientWantTheFundAsUnderWriter(ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DoesClientWantTheFundAsUnderWriter", ReplyAction:="http://tempuri.org/ITelteNex/DoesClientWantTheFundAsUnderWriterResponse")>  _
        Function DoesClientWantTheFundAsUnderWriterAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPandoIDForUserByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetPandoIDForUserByUserEmailResponse")>  _
        Function GetPandoIDForUserByUserEmail(ByVal UserEmail As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPandoIDForUserByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetPandoIDForUserByUserEmailResponse")>  _
        Function GetPandoIDForUserByUserEmailAsync(ByVal UserEmail As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPandoIDForUserByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/InsertPandoIDForUserByUserEmailResponse")>  _
        Function InsertPandoIDForUserByUserEmail(ByVal UserEmail As String, ByVal pandoID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertPandoIDForUserByUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/InsertPandoIDForUserByUserEmailResponse")>  _
        Function InsertPandoIDForUserByUserEmailAsync(ByVal UserEmail As String, ByVal pandoID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyByCCMasterIDResponse")>  _
        Function GetPropertyByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyByCCMasterIDResponse")>  _
        Function GetPropertyByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSinglePropertyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSinglePropertyByCCMasterIDResponse")>  _
        Function GetSinglePropertyByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSinglePropertyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSinglePropertyByCCMasterIDResponse")>  _
        Function GetSinglePropertyByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyListByCCMasterIDResponse")>  _
        Function GetPropertyListByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.PROPERTY()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyListByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyListByCCMasterIDResponse")>  _
        Function GetPropertyListByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyByPropStreetPropZip", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyByPropStreetPropZipResponse")>  _
        Function GetPropertyByPropStreetPropZip(ByVal ClientID As Integer, ByVal propStreet As String, ByVal propZip As String) As welteTix.ccLink.PROPERTY()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyByPropStreetPropZip", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyByPropStreetPropZipResponse")>  _
        Function GetPropertyByPropStreetPropZipAsync(ByVal ClientID As Integer, ByVal propStreet As String, ByVal propZip As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.PROPERTY())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoByCCMasterIDResponse")>  _
        Function GetBSInfoByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.BSINFO()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoByCCMasterIDResponse")>  _
        Function GetBSInfoByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.BSINFO())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSCorpByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSCorpByCCMasterIDResponse")>  _
        Function GetBSCorpByCCMasterID(ByVal ClientID As Integer, ByVal ccMasterID As Long) As welteTix.ccLink.BSCORP()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSCorpByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSCorpByCCMasterIDResponse")>  _
        Function GetBSCorpByCCMasterIDAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.BSCORP())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetShippingLabelsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetShippingLabelsByCCMasterIDResponse")>  _
        Function GetShippingLabelsByCCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As welteTix.ccLink.tblShippingLabel()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetShippingLabelsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetShippingLabelsByCCMasterIDResponse")>  _
        Function GetShippingLabelsByCCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblShippingLabel())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDeedByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDeedByCCMasterIDResponse")>  _
        Function GetDeedByCCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As welteTix.ccLink.DEED
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDeedByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDeedByCCMasterIDResponse")>  _
        Function GetDeedByCCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.DEED)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDeedsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDeedsByCCMasterIDResponse")>  _
        Function GetDeedsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.DEED()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDeedsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDeedsByCCMasterIDResponse")>  _
        Function GetDeedsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.DEED())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetExistingMortgagesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetExistingMortgagesByCCMasterIDResponse")>  _
        Function GetExistingMortgagesByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.EXISTMTG()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetExistingMortgagesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetExistingMortgagesByCCMasterIDResponse")>  _
        Function GetExistingMortgagesByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.EXISTMTG())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsByCCMasterIDwithOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsByCCMasterIDwithOrderIDResponse")>  _
        Function GetCriticalItemsByCCMasterIDwithOrderID(ByVal ClientID As Integer, ByVal CCMasterID As Long) As welteTix.ccLink.CRITITEM()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsByCCMasterIDwithOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsByCCMasterIDwithOrderIDResponse")>  _
        Function GetCriticalItemsByCCMasterIDwithOrderIDAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long) As System.Threading.Tasks.Task(Of welteTix.ccLink.CRITITEM())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCritItemsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCritItemsByCCMasterIDResponse")>  _
        Function GetCritItemsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.CRITITEM()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCritItemsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCritItemsByCCMasterIDResponse")>  _
        Function GetCritItemsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.CRITITEM())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSettlementAgentEmailByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSettlementAgentEmailByCCMasterIDAndClientIDResponse")>  _
        Function GetSettlementAgentEmailByCCMasterIDAndClientID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSettlementAgentEmailByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSettlementAgentEmailByCCMasterIDAndClientIDResponse")>  _
        Function GetSettlementAgentEmailByCCMasterIDAndClientIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTrackingItemsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTrackingItemsByCCMasterIDResponse")>  _
        Function GetTrackingItemsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.uspGetTrackingItemsByCCMasterID_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTrackingItemsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTrackingItemsByCCMasterIDResponse")>  _
        Function GetTrackingItemsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.uspGetTrackingItemsByCCMasterID_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByCCMasterIDResponse")>  _
        Function GetTitleSearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblTitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByCCMasterIDResponse")>  _
        Function GetTitleSearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDResponse")>  _
        Function GetLienSearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDResponse")>  _
        Function GetLienSearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchesByCCMasterIDResponse")>  _
        Function GetSurveySearchesByCCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchesByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchesByCCMasterIDResponse")>  _
        Function GetSurveySearchesByCCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertTitlePartnerResponse", ReplyAction:="http://tempuri.org/ITelteNex/InsertTitlePartnerResponseResponse")>  _
        Function InsertTitlePartnerResponse(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal XML As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertTitlePartnerResponse", ReplyAction:="http://tempuri.org/ITelteNex/InsertTitlePartnerResponseResponse")>  _
        Function InsertTitlePartnerResponseAsync(ByVal orderID As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String, ByVal XML As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProviderNamesByZipCodeServiceType", ReplyAction:="http://tempuri.org/ITelteNex/GetProviderNamesByZipCodeServiceTypeResponse")>  _
        Function GetProviderNamesByZipCodeServiceType(ByVal zip As String, ByVal ServiceType As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetProviderNamesByZipCodeServiceType", ReplyAction:="http://tempuri.org/ITelteNex/GetProviderNamesByZipCodeServiceTypeResponse")>  _
        Function GetProviderNamesByZipCodeServiceTypeAsync(ByVal zip As String, ByVal ServiceType As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentTypesForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentTypesForACCMasterIDResponse")>  _
        Function GetDocumentTypesForACCMasterID(ByVal CCMasterID As Long, ByVal ClientID As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentTypesForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentTypesForACCMasterIDResponse")>  _
        Function GetDocumentTypesForACCMasterIDAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGroupNames", ReplyAction:="http://tempuri.org/ITelteNex/GetGroupNamesResponse")>  _
        Function GetGroupNames(ByVal ClientID As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetGroupNames", ReplyAction:="http://tempuri.org/ITelteNex/GetGroupNamesResponse")>  _
        Function GetGroupNamesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientStateByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientStateByClientIDResponse")>  _
        Function GetClientStateByClientID(ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientStateByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientStateByClientIDResponse")>  _
        Function GetClientStateByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetVariablesByGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetVariablesByGroupNameResponse")>  _
        Function GetVariablesByGroupName(ByVal ClientID As Integer, ByVal groupName As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetVariablesByGroupName", ReplyAction:="http://tempuri.org/ITelteNex/GetVariablesByGroupNameResponse")>  _
        Function GetVariablesByGroupNameAsync(ByVal ClientID As Integer, ByVal groupName As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersResponse")>  _
        Function GetAllTitleSearchPartners() As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersResponse")>  _
        Function GetAllTitleSearchPartnersAsync() As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientIDResponse")>  _
        Function GetAllTitleSearchPartnersByClientID(ByVal ClientID As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientIDResponse")>  _
        Function GetAllTitleSearchPartnersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientResponse")>  _
        Function GetAllTitleSearchPartnersByClient(ByVal ClientID As Integer) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClient", ReplyAction:="http://tempuri.org/ITelteNex/GetAllTitleSearchPartnersByClientResponse")>  _
        Function GetAllTitleSearchPartnersByClientAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllLienSearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersResponse")>  _
        Function GetAllLienSearchPartners() As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllLienSearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllLienSearchPartnersResponse")>  _
        Function GetAllLienSearchPartnersAsync() As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllSurveySearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllSurveySearchPartnersResponse")>  _
        Function GetAllSurveySearchPartners() As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllSurveySearchPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllSurveySearchPartnersResponse")>  _
        Function GetAllSurveySearchPartnersAsync() As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllERecordingPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersResponse")>  _
        Function GetAllERecordingPartners() As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllERecordingPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllERecordingPartnersResponse")>  _
        Function GetAllERecordingPartnersAsync() As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersResponse")>  _
        Function GetAllPaymentTrackingPartners() As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllPaymentTrackingPartnersResponse")>  _
        Function GetAllPaymentTrackingPartnersAsync() As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAzureAccountInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetAzureAccountInfoResponse")>  _
        Function GetAzureAccountInfo() As welteTix.ccLink.tblCloudAccountInfo
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAzureAccountInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetAzureAccountInfoResponse")>  _
        Function GetAzureAccountInfoAsync() As System.Threading.Tasks.Task(Of welteTix.ccLink.tblCloudAccountInfo)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRecordingOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetRecordingOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetRecordingOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblErecordingOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRecordingOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetRecordingOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetRecordingOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblErecordingOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveRecordingOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveRecordingOrderForACCMasterIDResponse")>  _
        Function SaveRecordingOrderForACCMasterID(ByVal FileNo As String, ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal docName As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String, ByVal launchURI As String, ByVal eRecordingRequestContent As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveRecordingOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/SaveRecordingOrderForACCMasterIDResponse")>  _
        Function SaveRecordingOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal docName As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String, ByVal launchURI As String, ByVal eRecordingRequestContent As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier", ReplyAction:="http://tempuri.org/ITelteNex/updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierResponse")>  _
        Function updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As Integer, ByVal status As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifier", ReplyAction:="http://tempuri.org/ITelteNex/updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierResponse")>  _
        Function updateRecordingOrderForACCMasterIDAndOrderIDAndDocIdentifierAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As Integer, ByVal status As String, ByVal docIdentifier As String, ByVal recordableDocSeqIdentifier As String, ByVal rejectionReason As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateERecordingPackageByPackageId", ReplyAction:="http://tempuri.org/ITelteNex/UpdateERecordingPackageByPackageIdResponse")>  _
        Function UpdateERecordingPackageByPackageId(ByVal orderID As String, ByVal status As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateERecordingPackageByPackageId", ReplyAction:="http://tempuri.org/ITelteNex/UpdateERecordingPackageByPackageIdResponse")>  _
        Function UpdateERecordingPackageByPackageIdAsync(ByVal orderID As String, ByVal status As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNoForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNoForACCMasterIDResponse")>  _
        Function UpdatePolicyNoForACCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal policyNo As String, ByVal tiType As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyNoForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyNoForACCMasterIDResponse")>  _
        Function UpdatePolicyNoForACCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal policyNo As String, ByVal tiType As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateRequiredItemForClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateRequiredItemForClientIDResponse")>  _
        Function UpdateRequiredItemForClientID(ByVal request As welteTix.ccLink.UpdateRequiredItemForClientIDRequest) As welteTix.ccLink.UpdateRequiredItemForClientIDResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateRequiredItemForClientID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateRequiredItemForClientIDResponse")>  _
        Function UpdateRequiredItemForClientIDAsync(ByVal request As welteTix.ccLink.UpdateRequiredItemForClientIDRequest) As System.Threading.Tasks.Task(Of welteTix.ccLink.UpdateRequiredItemForClientIDResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileNumberResponse")>  _
        Function UpdateFileNumber(ByVal currentFileNo As String, ByVal newFileNo As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileNumberResponse")>  _
        Function UpdateFileNumberAsync(ByVal currentFileNo As String, ByVal newFileNo As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileStatusResponse")>  _
        Function UpdateFileStatus(ByVal currentFileNo As String, ByVal ClientID As Integer, ByVal FileStatus As String, ByVal dateAtWhich As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateFileStatus", ReplyAction:="http://tempuri.org/ITelteNex/UpdateFileStatusResponse")>  _
        Function UpdateFileStatusAsync(ByVal currentFileNo As String, ByVal ClientID As Integer, ByVal FileStatus As String, ByVal dateAtWhich As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblOEFile", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblOEFileResponse")>  _
        Sub insertIntoTblOEFile(ByVal ccMasterID As Long, ByVal ClientID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblOEFile", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblOEFileResponse")>  _
        Function insertIntoTblOEFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblTitleSearchDocument", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblTitleSearchDocumentResponse")>  _
        Sub insertIntoTblTitleSearchDocument(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal OrderID As String, ByVal FileName As String, ByVal documentID As Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblTitleSearchDocument", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblTitleSearchDocumentResponse")>  _
        Function insertIntoTblTitleSearchDocumentAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal OrderID As String, ByVal FileName As String, ByVal documentID As Long) As System.Threading.Tasks.Task
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItems", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemsResponse")>  _
        Function UpdateCriticalItems(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal CritDate As Date, ByVal RECVDDate As Date, ByVal Tocode As String, ByVal NameAddrx As String, ByVal Contact As String, ByVal Notes As String, ByVal Pooloanno As String, ByVal ExpMtgDate As Date, ByVal BookNo As String, ByVal PageNo As String, ByVal Zone As String, ByVal Coverage As Decimal, ByVal Premium As Decimal) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItems", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemsResponse")>  _
        Function UpdateCriticalItemsAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal CritDate As Date, ByVal RECVDDate As Date, ByVal Tocode As String, ByVal NameAddrx As String, ByVal Contact As String, ByVal Notes As String, ByVal Pooloanno As String, ByVal ExpMtgDate As Date, ByVal BookNo As String, ByVal PageNo As String, ByVal Zone As String, ByVal Coverage As Decimal, ByVal Premium As Decimal) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemWithRecvdDate", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemWithRecvdDateResponse")>  _
        Function UpdateCriticalItemWithRecvdDate(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal RECVDDate As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCriticalItemWithRecvdDate", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCriticalItemWithRecvdDateResponse")>  _
        Function UpdateCriticalItemWithRecvdDateAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal CritItemsID As Long, ByVal RECVDDate As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddNewTitleSearchContent", ReplyAction:="http://tempuri.org/ITelteNex/AddNewTitleSearchContentResponse")>  _
        Function AddNewTitleSearchContent(ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal Content As String, ByVal requestType As String, ByVal Approved As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddNewTitleSearchContent", ReplyAction:="http://tempuri.org/ITelteNex/AddNewTitleSearchContentResponse")>  _
        Function AddNewTitleSearchContentAsync(ByVal ClientID As Integer, ByVal TitleSearchID As Integer, ByVal Content As String, ByVal requestType As String, ByVal Approved As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function getTitleSearchesByCCMasterIDAndPartner(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function getTitleSearchesByCCMasterIDAndPartnerAsync(ByVal ClientID As Integer, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByFileNoClientNoResponse")>  _
        Function getTitleSearchesByFileNoClientNo(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByFileNoClientNoResponse")>  _
        Function getTitleSearchesByFileNoClientNoAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As welteTix.ccLink.tblTitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorrespondenceForTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetCorrespondenceForTitleSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As welteTix.ccLink.tblTitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetUpdateRequestsForTitleSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String, ByVal orderID As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetSurveyOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetSurveyOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetLienSearchesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByCCMasterIDAndPartnerResponse")>  _
        Function GetLienSearchesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTaxCertificatesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTaxCertificatesByCCMasterIDAndPartnerResponse")>  _
        Function GetTaxCertificatesByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblTaxCertificate()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTaxCertificatesByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTaxCertificatesByCCMasterIDAndPartnerResponse")>  _
        Function GetTaxCertificatesByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTaxCertificate())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetHOAIDsByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetHOAIDsByCCMasterIDAndPartnerResponse")>  _
        Function GetHOAIDsByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblHOAID()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetHOAIDsByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetHOAIDsByCCMasterIDAndPartnerResponse")>  _
        Function GetHOAIDsByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblHOAID())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetPaymentTrackingOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingOrdersByCCMasterIDAndPartnerResponse")>  _
        Function GetPaymentTrackingOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByClientIDAndPartnerResponse")>  _
        Function GetLienSearchesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByClientIDAndPartnerResponse")>  _
        Function GetLienSearchesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerResponse")>  _
        Function GetLienSearchesByPartner(ByVal partner As String) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerResponse")>  _
        Function GetLienSearchesByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerBetweenDatesResponse")>  _
        Function GetLienSearchesByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesByPartnerBetweenDatesResponse")>  _
        Function GetLienSearchesByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersByClientIDAndPartnerResponse")>  _
        Function GetERecordingOrdersByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.ERecording()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersByClientIDAndPartnerResponse")>  _
        Function GetERecordingOrdersByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.ERecording())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchOrdersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchOrdersByClientIDResponse")>  _
        Function GetLienSearchOrdersByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchOrdersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchOrdersByClientIDResponse")>  _
        Function GetLienSearchOrdersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchOrdersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchOrdersByClientIDResponse")>  _
        Function GetSurveySearchOrdersByClientID(ByVal ClientID As Integer) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveySearchOrdersByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveySearchOrdersByClientIDResponse")>  _
        Function GetSurveySearchOrdersByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetLienSearchesBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblLienSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetLienSearchesBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetLienSearchesBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetLienSearchesBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblLienSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByAndPartnerResponse")>  _
        Function GetERecordingOrdersBetweenDatesByAndPartner(ByVal startDate As Date, ByVal endDate As Date, ByVal partner As String) As welteTix.ccLink.tblErecordingOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByAndPartnerResponse")>  _
        Function GetERecordingOrdersBetweenDatesByAndPartnerAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblErecordingOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetERecordingOrdersBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.ERecording()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetERecordingOrdersBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetERecordingOrdersBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.ERecording())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByClientIDAndPartnerResponse")>  _
        Function GetSurveyByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByClientIDAndPartnerResponse")>  _
        Function GetSurveyByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetSurveyBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetSurveyBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffTrackingBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffTrackingBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetPayoffTrackingBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffTrackingBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffTrackingBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetPayoffTrackingBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleCurativeBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleCurativeBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetTitleCurativeBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblTitleCurative()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleCurativeBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleCurativeBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetTitleCurativeBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleCurative())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixPaymentTrackingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixPaymentTrackingBetweenDatesResponse")>  _
        Function GetPropLogixPaymentTrackingBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixPaymentTrackingBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixPaymentTrackingBetweenDatesResponse")>  _
        Function GetPropLogixPaymentTrackingBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixTitleCurativeBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixTitleCurativeBetweenDatesResponse")>  _
        Function GetPropLogixTitleCurativeBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblTitleCurative()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixTitleCurativeBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixTitleCurativeBetweenDatesResponse")>  _
        Function GetPropLogixTitleCurativeBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTitleCurative())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixTaxCertificateBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixTaxCertificateBetweenDatesResponse")>  _
        Function GetPropLogixTaxCertificateBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblTaxCertificate()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixTaxCertificateBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixTaxCertificateBetweenDatesResponse")>  _
        Function GetPropLogixTaxCertificateBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblTaxCertificate())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixHOAIDBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixHOAIDBetweenDatesResponse")>  _
        Function GetPropLogixHOAIDBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblHOAID()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixHOAIDBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixHOAIDBetweenDatesResponse")>  _
        Function GetPropLogixHOAIDBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblHOAID())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixNextDealDigitalDocsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixNextDealDigitalDocsBetweenDatesResponse")>  _
        Function GetPropLogixNextDealDigitalDocsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblNextDeal()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropLogixNextDealDigitalDocsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPropLogixNextDealDigitalDocsBetweenDatesResponse")>  _
        Function GetPropLogixNextDealDigitalDocsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblNextDeal())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblFloridaHomesteadCheck()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetFloridaHomesteadCheckBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblFloridaHomesteadCheck())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByPartnerResponse")>  _
        Function GetSurveyByPartner(ByVal partner As String) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByPartnerResponse")>  _
        Function GetSurveyByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByPartnerBetweenDatesResponse")>  _
        Function GetSurveyByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblSurvey()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSurveyByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetSurveyByPartnerBetweenDatesResponse")>  _
        Function GetSurveyByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblSurvey())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffByPartnerResponse")>  _
        Function GetPayoffByPartner(ByVal partner As String) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffByPartnerResponse")>  _
        Function GetPayoffByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffByPartnerBetweenDatesResponse")>  _
        Function GetPayoffByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPayoffByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPayoffByPartnerBetweenDatesResponse")>  _
        Function GetPayoffByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingByClientIDAndPartnerResponse")>  _
        Function GetPaymentTrackingByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingByClientIDAndPartnerResponse")>  _
        Function GetPaymentTrackingByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetPaymentTrackingBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.tblPaymentTracking()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPaymentTrackingBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetPaymentTrackingBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetPaymentTrackingBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.tblPaymentTracking())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByClientIDAndPartnerResponse")>  _
        Function GetTitleSearchesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByClientIDAndPartnerResponse")>  _
        Function GetTitleSearchesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerResponse")>  _
        Function GetTitleSearchesByPartner(ByVal partner As String) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerResponse")>  _
        Function GetTitleSearchesByPartnerAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerBetweenDatesResponse")>  _
        Function GetTitleSearchesByPartnerBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerBetweenDatesResponse")>  _
        Function GetTitleSearchesByPartnerBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerCompletedBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerCompletedBetweenDatesResponse")>  _
        Function GetTitleSearchesByPartnerCompletedBetweenDates(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As welteTix.ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerCompletedBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByPartnerCompletedBetweenDatesResponse")>  _
        Function GetTitleSearchesByPartnerCompletedBetweenDatesAsync(ByVal partner As String, ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSearchesGeneralReportBetweenDatesByType", ReplyAction:="http://tempuri.org/ITelteNex/GetSearchesGeneralReportBetweenDatesByTypeResponse")>  _
        Function GetSearchesGeneralReportBetweenDatesByType(ByVal type As String, ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.SearchesGeneralReport()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSearchesGeneralReportBetweenDatesByType", ReplyAction:="http://tempuri.org/ITelteNex/GetSearchesGeneralReportBetweenDatesByTypeResponse")>  _
        Function GetSearchesGeneralReportBetweenDatesByTypeAsync(ByVal type As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of welteTix.ccLink.SearchesGeneralReport())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPerFileRateTotalsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPerFileRateTotalsBetweenDatesResponse")>  _
        Function GetPerFileRateTotalsBetweenDates(ByVal startDate As Date, ByVal endDate As Date) As welteTix.ccLink.PerFileRates()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPerFileRateTotalsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPerFileRateTotalsBetweenDatesResponse")>  _
        Function GetPerFileRateTotalsBetweenDatesAsync(ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of PerFileRates())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPerFileMaintenanceRateTotalsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPerFileMaintenanceRateTotalsBetweenDatesResponse")>  _
        Function GetPerFileMaintenanceRateTotalsBetweenDates(ByVal startDate As Date, ByVal endDate As Date) As PerFileRates()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPerFileMaintenanceRateTotalsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/GetPerFileMaintenanceRateTotalsBetweenDatesResponse")>  _
        Function GetPerFileMaintenanceRateTotalsBetweenDatesAsync(ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of PerFileRates())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetTitleSearchesBetweenDatesByClientIDAndPartner(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesBetweenDatesByClientIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesBetweenDatesByClientIDAndPartnerResponse")>  _
        Function GetTitleSearchesBetweenDatesByClientIDAndPartnerAsync(ByVal ClientID As Integer, ByVal partner As String, ByVal orderStatus As String, ByVal startDate As Date, ByVal endDate As Date) As System.Threading.Tasks.Task(Of TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedLienSearch", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedLienSearchResponse")>  _
        Function GetClientsThatOrderedLienSearch(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedLienSearch", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedLienSearchResponse")>  _
        Function GetClientsThatOrderedLienSearchAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedTitleSearch", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedTitleSearchResponse")>  _
        Function GetClientsThatOrderedTitleSearch(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedTitleSearch", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedTitleSearchResponse")>  _
        Function GetClientsThatOrderedTitleSearchAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedSurvey", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedSurveyResponse")>  _
        Function GetClientsThatOrderedSurvey(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedSurvey", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedSurveyResponse")>  _
        Function GetClientsThatOrderedSurveyAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedERecording", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedERecordingResponse")>  _
        Function GetClientsThatOrderedERecording(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsThatOrderedERecording", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsThatOrderedERecordingResponse")>  _
        Function GetClientsThatOrderedERecordingAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsWithPaymentTracking", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsWithPaymentTrackingResponse")>  _
        Function GetClientsWithPaymentTracking(ByVal partner As String) As System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientsWithPaymentTracking", ReplyAction:="http://tempuri.org/ITelteNex/GetClientsWithPaymentTrackingResponse")>  _
        Function GetClientsWithPaymentTrackingAsync(ByVal partner As String) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, Global.System.Nullable(Of Integer)))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsRequiredByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsRequiredByClientIDResponse")>  _
        Function GetCriticalItemsRequiredByClientID(ByVal ClientID As Integer) As PAYOFFSREQD()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemsRequiredByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemsRequiredByClientIDResponse")>  _
        Function GetCriticalItemsRequiredByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of PAYOFFSREQD())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUseCurrentOrClosingDateInOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUseCurrentOrClosingDateInOfficeSettingsResponse")>  _
        Function GetUseCurrentOrClosingDateInOfficeSettings(ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUseCurrentOrClosingDateInOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/GetUseCurrentOrClosingDateInOfficeSettingsResponse")>  _
        Function GetUseCurrentOrClosingDateInOfficeSettingsAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemByCriticalItemID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemByCriticalItemIDResponse")>  _
        Function GetCriticalItemByCriticalItemID(ByVal ClientID As Integer, ByVal critItemID As Long) As CRITITEM
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemByCriticalItemID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemByCriticalItemIDResponse")>  _
        Function GetCriticalItemByCriticalItemIDAsync(ByVal ClientID As Integer, ByVal critItemID As Long) As System.Threading.Tasks.Task(Of CRITITEM)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTrackActivityByTrackActID", ReplyAction:="http://tempuri.org/ITelteNex/GetTrackActivityByTrackActIDResponse")>  _
        Function GetTrackActivityByTrackActID(ByVal ClientID As Integer, ByVal trackActID As Long) As TRACKACT
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTrackActivityByTrackActID", ReplyAction:="http://tempuri.org/ITelteNex/GetTrackActivityByTrackActIDResponse")>  _
        Function GetTrackActivityByTrackActIDAsync(ByVal ClientID As Integer, ByVal trackActID As Long) As System.Threading.Tasks.Task(Of TRACKACT)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemNumberOfDaysForCriticalByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemNumberOfDaysForCriticalByClientIDResponse")>  _
        Function GetCriticalItemNumberOfDaysForCriticalByClientID(ByVal ClientID As Integer, ByVal POREQDITEM As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalItemNumberOfDaysForCriticalByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalItemNumberOfDaysForCriticalByClientIDResponse")>  _
        Function GetCriticalItemNumberOfDaysForCriticalByClientIDAsync(ByVal ClientID As Integer, ByVal POREQDITEM As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllFilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllFilesByClientIDResponse")>  _
        Function GetAllFilesByClientID(ByVal ClientID As Integer) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllFilesByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllFilesByClientIDResponse")>  _
        Function GetAllFilesByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllfilesWithLimitedinfoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllfilesWithLimitedinfoByClientIDResponse")>  _
        Function GetAllfilesWithLimitedinfoByClientID(ByVal ClientID As Integer) As CCMasterWithLimitedInfo()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllfilesWithLimitedinfoByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetAllfilesWithLimitedinfoByClientIDResponse")>  _
        Function GetAllfilesWithLimitedinfoByClientIDAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CCMasterWithLimitedInfo())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllOutsidePartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllOutsidePartnersResponse")>  _
        Function GetAllOutsidePartners() As tlkpOutsidePartner()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllOutsidePartners", ReplyAction:="http://tempuri.org/ITelteNex/GetAllOutsidePartnersResponse")>  _
        Function GetAllOutsidePartnersAsync() As System.Threading.Tasks.Task(Of tlkpOutsidePartner())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Ping", ReplyAction:="http://tempuri.org/ITelteNex/PingResponse")>  _
        Function Ping() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Ping", ReplyAction:="http://tempuri.org/ITelteNex/PingResponse")>  _
        Function PingAsync() As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollaborationAgentDetails", ReplyAction:="http://tempuri.org/ITelteNex/GetCollaborationAgentDetailsResponse")>  _
        Function GetCollaborationAgentDetails(ByVal ccmasterID As Long, ByVal ClientID As Integer) As CollaborationFileDetails
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollaborationAgentDetails", ReplyAction:="http://tempuri.org/ITelteNex/GetCollaborationAgentDetailsResponse")>  _
        Function GetCollaborationAgentDetailsAsync(ByVal ccmasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of CollaborationFileDetails)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetColloborationAgentDetailsbyFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetColloborationAgentDetailsbyFileNoResponse")>  _
        Function GetColloborationAgentDetailsbyFileNo(ByVal FileNo As String, ByVal ClientNo As String) As CollaborationFileDetails
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetColloborationAgentDetailsbyFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetColloborationAgentDetailsbyFileNoResponse")>  _
        Function GetColloborationAgentDetailsbyFileNoAsync(ByVal FileNo As String, ByVal ClientNo As String) As System.Threading.Tasks.Task(Of CollaborationFileDetails)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumbers", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumbersResponse")>  _
        Function GetFileNumbers(ByVal CompanyID As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumbers", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumbersResponse")>  _
        Function GetFileNumbersAsync(ByVal CompanyID As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumbersByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumbersByClientNoResponse")>  _
        Function GetFileNumbersByClientNo(ByVal CompanyID As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNumbersByClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNumbersByClientNoResponse")>  _
        Function GetFileNumbersByClientNoAsync(ByVal CompanyID As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchFileResponse")>  _
        Function SearchFile(ByVal SearchText As String, ByVal ClientID() As Integer) As uspSearchforFile_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchFileResponse")>  _
        Function SearchFileAsync(ByVal SearchText As String, ByVal ClientID() As Integer) As System.Threading.Tasks.Task(Of uspSearchforFile_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchInformantFileResponse")>  _
        Function SearchInformantFile(ByVal SearchText As String, ByVal Email As String) As uspSearchForInformantFile_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchInformantFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchInformantFileResponse")>  _
        Function SearchInformantFileAsync(ByVal SearchText As String, ByVal Email As String) As System.Threading.Tasks.Task(Of uspSearchForInformantFile_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchClosersDocsFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchClosersDocsFileResponse")>  _
        Function SearchClosersDocsFile(ByVal SearchText As String, ByVal ClientID() As Integer) As uspSearchforClosersDocsFile_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchClosersDocsFile", ReplyAction:="http://tempuri.org/ITelteNex/SearchClosersDocsFileResponse")>  _
        Function SearchClosersDocsFileAsync(ByVal SearchText As String, ByVal ClientID() As Integer) As System.Threading.Tasks.Task(Of uspSearchforClosersDocsFile_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNobyCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNobyCCMasterIDResponse")>  _
        Function GetFileNobyCCMasterID(ByVal request As GetFileNobyCCMasterIDRequest) As GetFileNobyCCMasterIDResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileNobyCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileNobyCCMasterIDResponse")>  _
        Function GetFileNobyCCMasterIDAsync(ByVal request As GetFileNobyCCMasterIDRequest) As System.Threading.Tasks.Task(Of GetFileNobyCCMasterIDResponse)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchFiles", ReplyAction:="http://tempuri.org/ITelteNex/SearchFilesResponse")>  _
        Function SearchFiles(ByVal BorrowerLName As String, ByVal LoanAmount As String, ByVal PropertyAddress As String, ByVal PropertyCity As String, ByVal PropState As String, ByVal PropertyZip As String, ByVal lenderLoanNo As String, ByVal FileNo As String) As uspGetFileNoByBorrowerandLoan_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SearchFiles", ReplyAction:="http://tempuri.org/ITelteNex/SearchFilesResponse")>  _
        Function SearchFilesAsync(ByVal BorrowerLName As String, ByVal LoanAmount As String, ByVal PropertyAddress As String, ByVal PropertyCity As String, ByVal PropState As String, ByVal PropertyZip As String, ByVal lenderLoanNo As String, ByVal FileNo As String) As System.Threading.Tasks.Task(Of uspGetFileNoByBorrowerandLoan_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDBasedOnUserNameResponse")>  _
        Function GetCCMasterIDAndClientIDBasedOnUserName(ByVal Email As String) As uspGetCCMasterIDAndClientIDByEmail_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDBasedOnUserNameResponse")>  _
        Function GetCCMasterIDAndClientIDBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDByEmail_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDAndFileNoBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameResponse")>  _
        Function GetCCMasterIDAndClientIDAndFileNoBasedOnUserName(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoByEmail_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDAndFileNoBasedOnUserName", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameResponse")>  _
        Function GetCCMasterIDAndClientIDAndFileNoBasedOnUserNameAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoByEmail_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFilesBasedOnUserEmailResponse")>  _
        Function GetInformantFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantFilesBasedOnUserEmailResponse")>  _
        Function GetInformantFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteFilesBasedOnUserEmailResponse")>  _
        Function GetInformantLiteFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInformantLiteFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetInformantLiteFilesBasedOnUserEmailResponse")>  _
        Function GetInformantLiteFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmail_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosersDocsFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetClosersDocsFilesBasedOnUserEmailResponse")>  _
        Function GetClosersDocsFilesBasedOnUserEmail(ByVal Email As String) As uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClosersDocsFilesBasedOnUserEmail", ReplyAction:="http://tempuri.org/ITelteNex/GetClosersDocsFilesBasedOnUserEmailResponse")>  _
        Function GetClosersDocsFilesBasedOnUserEmailAsync(ByVal Email As String) As System.Threading.Tasks.Task(Of uspGetCCMasterIDAndClientIDandFileNoAndSettlementAgencyByEmailForClosersDocs_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllClosersDocsFilesForClient", ReplyAction:="http://tempuri.org/ITelteNex/GetAllClosersDocsFilesForClientResponse")>  _
        Function GetAllClosersDocsFilesForClient(ByVal ClientID As String) As uspGetAllClosersDocsFilesForClient_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetAllClosersDocsFilesForClient", ReplyAction:="http://tempuri.org/ITelteNex/GetAllClosersDocsFilesForClientResponse")>  _
        Function GetAllClosersDocsFilesForClientAsync(ByVal ClientID As String) As System.Threading.Tasks.Task(Of uspGetAllClosersDocsFilesForClient_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInvestorsJacketNumberByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInvestorsJacketNumberByCCMasterIDAndClientIDResponse")>  _
        Function GetInvestorsJacketNumberByCCMasterIDAndClientID(ByVal policyID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetInvestorsJacketNumberByCCMasterIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetInvestorsJacketNumberByCCMasterIDAndClientIDResponse")>  _
        Function GetInvestorsJacketNumberByCCMasterIDAndClientIDAsync(ByVal policyID As String, ByVal ccmasterid As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithUseCPLAddress", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithUseCPLAddressResponse")>  _
        Function InsertIntoTblCPLJacketWithUseCPLAddress(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal useCPLAddress As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithUseCPLAddress", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithUseCPLAddressResponse")>  _
        Function InsertIntoTblCPLJacketWithUseCPLAddressAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal useCPLAddress As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacket", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketResponse")>  _
        Function InsertIntoTblCPLJacket(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacket", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketResponse")>  _
        Function InsertIntoTblCPLJacketAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJackettwoDocuments", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJackettwoDocumentsResponse")>  _
        Function InsertIntoTblCPLJackettwoDocuments(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal secondDocumentID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJackettwoDocuments", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJackettwoDocumentsResponse")>  _
        Function InsertIntoTblCPLJackettwoDocumentsAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal secondDocumentID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithSuffixAndName", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithSuffixAndNameResponse")>  _
        Function InsertIntoTblCPLJacketWithSuffixAndName(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithSuffixAndName", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithSuffixAndNameResponse")>  _
        Function InsertIntoTblCPLJacketWithSuffixAndNameAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/doesCPLJacketAlreadyHaveACheckNumber", ReplyAction:="http://tempuri.org/ITelteNex/doesCPLJacketAlreadyHaveACheckNumberResponse")>  _
        Function doesCPLJacketAlreadyHaveACheckNumber(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/doesCPLJacketAlreadyHaveACheckNumber", ReplyAction:="http://tempuri.org/ITelteNex/doesCPLJacketAlreadyHaveACheckNumberResponse")>  _
        Function doesCPLJacketAlreadyHaveACheckNumberAsync(ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithCheckNumber", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithCheckNumberResponse")>  _
        Function InsertIntoTblCPLJacketWithCheckNumber(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String, ByVal CheckNumber As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithCheckNumber", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoTblCPLJacketWithCheckNumberResponse")>  _
        Function InsertIntoTblCPLJacketWithCheckNumberAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal productSuffix As String, ByVal productName As String, ByVal CheckNumber As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblCPLJacketWithRequestResponse", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblCPLJacketWithRequestResponseResponse")>  _
        Function insertIntoTblCPLJacketWithRequestResponse(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal RequestXML As String, ByVal ResponseXML As String, ByVal productsuffix As String, ByVal productName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/insertIntoTblCPLJacketWithRequestResponse", ReplyAction:="http://tempuri.org/ITelteNex/insertIntoTblCPLJacketWithRequestResponseResponse")>  _
        Function insertIntoTblCPLJacketWithRequestResponseAsync(ByVal cplorjacket As String, ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal documentid As Long, ByVal partner As String, ByVal createdBy As String, ByVal policyNumber As String, ByVal policyType As String, ByVal policyid As String, ByVal RequestXML As String, ByVal ResponseXML As String, ByVal productsuffix As String, ByVal productName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLsByUnderwriterAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLsByUnderwriterAndCCMasterIDResponse")>  _
        Function GetCPLsByUnderwriterAndCCMasterID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLsByUnderwriterAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLsByUnderwriterAndCCMasterIDResponse")>  _
        Function GetCPLsByUnderwriterAndCCMasterIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getCPLsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesResponse")>  _
        Function getCPLsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getCPLsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesResponse")>  _
        Function getCPLsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJacketsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesResponse")>  _
        Function getJacketsBetweenDates(ByVal fromDate As Date, ByVal toDate As Date) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJacketsBetweenDates", ReplyAction:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesResponse")>  _
        Function getJacketsBetweenDatesAsync(ByVal fromDate As Date, ByVal toDate As Date) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesByClient", ReplyAction:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesByClientResponse")>  _
        Function getCPLsBetweenDatesByClient(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesByClient", ReplyAction:="http://tempuri.org/ITelteNex/getCPLsBetweenDatesByClientResponse")>  _
        Function getCPLsBetweenDatesByClientAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesByClient", ReplyAction:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesByClientResponse")>  _
        Function getJacketsBetweenDatesByClient(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesByClient", ReplyAction:="http://tempuri.org/ITelteNex/getJacketsBetweenDatesByClientResponse")>  _
        Function getJacketsBetweenDatesByClientAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketRequestResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketRequestResponseResponse")>  _
        Function GetCPLJacketRequestResponse(ByVal OrderID As Long, ByVal ClientID As Integer) As tblCPLJacketRequestContent()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketRequestResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketRequestResponseResponse")>  _
        Function GetCPLJacketRequestResponseAsync(ByVal OrderID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCPLJacketRequestContent())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetJacketsByUnderwriterAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetJacketsByUnderwriterAndCCMasterIDResponse")>  _
        Function GetJacketsByUnderwriterAndCCMasterID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As tblCPLJacket()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetJacketsByUnderwriterAndCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetJacketsByUnderwriterAndCCMasterIDResponse")>  _
        Function GetJacketsByUnderwriterAndCCMasterIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal underwriter As String) As System.Threading.Tasks.Task(Of tblCPLJacket())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyIDResponse")>  _
        Function GetCPLJacketDataByCCMasterIDAndPolicyID(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyID As String) As tblCPLJacket
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyID", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyIDResponse")>  _
        Function GetCPLJacketDataByCCMasterIDAndPolicyIDAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyID As String) As System.Threading.Tasks.Task(Of tblCPLJacket)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyNumber", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyNumberResponse")>  _
        Function GetCPLJacketDataByCCMasterIDAndPolicyNumber(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyNumber As String) As tblCPLJacket
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyNumber", ReplyAction:="http://tempuri.org/ITelteNex/GetCPLJacketDataByCCMasterIDAndPolicyNumberResponse")>  _
        Function GetCPLJacketDataByCCMasterIDAndPolicyNumberAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal policyNumber As String) As System.Threading.Tasks.Task(Of tblCPLJacket)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/PartnerKeyValid", ReplyAction:="http://tempuri.org/ITelteNex/PartnerKeyValidResponse")>  _
        Function PartnerKeyValid(ByVal key As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/PartnerKeyValid", ReplyAction:="http://tempuri.org/ITelteNex/PartnerKeyValidResponse")>  _
        Function PartnerKeyValidAsync(ByVal key As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ShowJalsaLorRemittanceReportsButton", ReplyAction:="http://tempuri.org/ITelteNex/ShowJalsaLorRemittanceReportsButtonResponse")>  _
        Function ShowJalsaLorRemittanceReportsButton(ByVal clientid As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ShowJalsaLorRemittanceReportsButton", ReplyAction:="http://tempuri.org/ITelteNex/ShowJalsaLorRemittanceReportsButtonResponse")>  _
        Function ShowJalsaLorRemittanceReportsButtonAsync(ByVal clientid As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ShowWestcorRemittanceReportsButton", ReplyAction:="http://tempuri.org/ITelteNex/ShowWestcorRemittanceReportsButtonResponse")>  _
        Function ShowWestcorRemittanceReportsButton(ByVal clientid As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/ShowWestcorRemittanceReportsButton", ReplyAction:="http://tempuri.org/ITelteNex/ShowWestcorRemittanceReportsButtonResponse")>  _
        Function ShowWestcorRemittanceReportsButtonAsync(ByVal clientid As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/NewCollaboration", ReplyAction:="http://tempuri.org/ITelteNex/NewCollaborationResponse")>  _
        Function NewCollaboration(ByVal ccMasterID As Long, ByVal CollabAgentName As String, ByVal CollabAgentIdentifier As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/NewCollaboration", ReplyAction:="http://tempuri.org/ITelteNex/NewCollaborationResponse")>  _
        Function NewCollaborationAsync(ByVal ccMasterID As Long, ByVal CollabAgentName As String, ByVal CollabAgentIdentifier As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredentials", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredentialsResponse")>  _
        Function GetCollabCredentials(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As tblCollaborationUserCredential
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredentials", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredentialsResponse")>  _
        Function GetCollabCredentialsAsync(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCollaborationUserCredential)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredentialsForStoredCredentials", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredentialsForStoredCredentialsResponse")>  _
        Function GetCollabCredentialsForStoredCredentials(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As tblCollaborationUserCredential
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredentialsForStoredCredentials", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredentialsForStoredCredentialsResponse")>  _
        Function GetCollabCredentialsForStoredCredentialsAsync(ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of tblCollaborationUserCredential)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveCollabcredentials", ReplyAction:="http://tempuri.org/ITelteNex/SaveCollabcredentialsResponse")>  _
        Function SaveCollabcredentials(ByVal userName As String, ByVal Password As String, ByVal APIKey As String, ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveCollabcredentials", ReplyAction:="http://tempuri.org/ITelteNex/SaveCollabcredentialsResponse")>  _
        Function SaveCollabcredentialsAsync(ByVal userName As String, ByVal Password As String, ByVal APIKey As String, ByVal CollabAgentName As String, ByVal UserID As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DecryptALLCollabCreds", ReplyAction:="http://tempuri.org/ITelteNex/DecryptALLCollabCredsResponse")>  _
        Function DecryptALLCollabCreds() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DecryptALLCollabCreds", ReplyAction:="http://tempuri.org/ITelteNex/DecryptALLCollabCredsResponse")>  _
        Function DecryptALLCollabCredsAsync() As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredPassword", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredPasswordResponse")>  _
        Function GetCollabCredPassword(ByVal CollaCredsID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCollabCredPassword", ReplyAction:="http://tempuri.org/ITelteNex/GetCollabCredPasswordResponse")>  _
        Function GetCollabCredPasswordAsync(ByVal CollaCredsID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/EncryptALLCollabCreds", ReplyAction:="http://tempuri.org/ITelteNex/EncryptALLCollabCredsResponse")>  _
        Function EncryptALLCollabCreds() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/EncryptALLCollabCreds", ReplyAction:="http://tempuri.org/ITelteNex/EncryptALLCollabCredsResponse")>  _
        Function EncryptALLCollabCredsAsync() As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDResponse")>  _
        Function GetDocumentsByCCMasterID(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String) As tblDocument()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDResponse")>  _
        Function GetDocumentsByCCMasterIDAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String) As System.Threading.Tasks.Task(Of tblDocument())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndStorageLocation", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndStorageLocationResponse")>  _
        Function GetDocumentsByCCMasterIDAndStorageLocation(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String, ByVal storageLocation As String) As tblDocument()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndStorageLocation", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndStorageLocationResponse")>  _
        Function GetDocumentsByCCMasterIDAndStorageLocationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocType As String, ByVal storageLocation As String) As System.Threading.Tasks.Task(Of tblDocument())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypes", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesResponse")>  _
        Function GetDocumentsByCCMasterIDAndDocTypes(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal DocTypes() As String) As tblDocument()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypes", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesResponse")>  _
        Function GetDocumentsByCCMasterIDAndDocTypesAsync(ccMasterID As Long, ClientID As Integer, DocTypes() As String) As System.Threading.Tasks.Task(Of tblDocument())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationResponse")>  _
        Function GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation(ccMasterID As Long, ClientID As Integer, DocTypes() As String, storageLocation As String) As tblDocument()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationResponse")>  _
        Function GetDocumentsByCCMasterIDAndDocTypesAndStorageLocationAsync(ccMasterID As Long, ClientID As Integer, DocTypes() As String, storageLocation As String) As System.Threading.Tasks.Task(Of tblDocument())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileInfoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileInfoByCCMasterIDResponse")>  _
        Function GetFileInfoByCCMasterID(ccMasterID As Long, clientid As Integer) As uspGetFileInfoByCCMasterID_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileInfoByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileInfoByCCMasterIDResponse")>  _
        Function GetFileInfoByCCMasterIDAsync(ccMasterID As Long, clientid As Integer) As System.Threading.Tasks.Task(Of uspGetFileInfoByCCMasterID_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileInfoWithBSINFOByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileInfoWithBSINFOByCCMasterIDResponse")>  _
        Function GetFileInfoWithBSINFOByCCMasterID(ccMasterID As Long, clientid As Integer) As uspGetFileInfoWithBSINFOByCCMasterID_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileInfoWithBSINFOByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileInfoWithBSINFOByCCMasterIDResponse")>  _
        Function GetFileInfoWithBSINFOByCCMasterIDAsync(ccMasterID As Long, clientid As Integer) As System.Threading.Tasks.Task(Of uspGetFileInfoWithBSINFOByCCMasterID_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddBulletinMessage", ReplyAction:="http://tempuri.org/ITelteNex/AddBulletinMessageResponse")>  _
        Function AddBulletinMessage(ccMasterID As Long, ClientID As Integer, message As String, messageAddedBy As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddBulletinMessage", ReplyAction:="http://tempuri.org/ITelteNex/AddBulletinMessageResponse")>  _
        Function AddBulletinMessageAsync(ccMasterID As Long, ClientID As Integer, message As String, messageAddedBy As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClientFileGroup", ReplyAction:="http://tempuri.org/ITelteNex/AddClientFileGroupResponse")>  _
        Function AddClientFileGroup(ClientID As Integer, groupName As String, sequenceNumber As String, createdBy As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClientFileGroup", ReplyAction:="http://tempuri.org/ITelteNex/AddClientFileGroupResponse")>  _
        Function AddClientFileGroupAsync(ClientID As Integer, groupName As String, sequenceNumber As String, createdBy As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DoesFileGroupAlreadyExistForClient", ReplyAction:="http://tempuri.org/ITelteNex/DoesFileGroupAlreadyExistForClientResponse")>  _
        Function DoesFileGroupAlreadyExistForClient(ClientID As Integer, groupName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DoesFileGroupAlreadyExistForClient", ReplyAction:="http://tempuri.org/ITelteNex/DoesFileGroupAlreadyExistForClientResponse")>  _
        Function DoesFileGroupAlreadyExistForClientAsync(ClientID As Integer, groupName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileGroupByGroupNameAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileGroupByGroupNameAndClientIDResponse")>  _
        Function GetFileGroupByGroupNameAndClientID(ClientID As Integer, groupName As String) As ccLink.ManageClientFileGroupName
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileGroupByGroupNameAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetFileGroupByGroupNameAndClientIDResponse")>  _
        Function GetFileGroupByGroupNameAndClientIDAsync(ClientID As Integer, groupName As String) As System.Threading.Tasks.Task(Of ccLink.ManageClientFileGroupName)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateClientFileGroup", ReplyAction:="http://tempuri.org/ITelteNex/UpdateClientFileGroupResponse")>  _
        Function UpdateClientFileGroup(ClientID As Integer, groupName As String, sequenceNumber As String, updatedBy As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateClientFileGroup", ReplyAction:="http://tempuri.org/ITelteNex/UpdateClientFileGroupResponse")>  _
        Function UpdateClientFileGroupAsync(ClientID As Integer, groupName As String, sequenceNumber As String, updatedBy As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClientRequiredItem", ReplyAction:="http://tempuri.org/ITelteNex/AddClientRequiredItemResponse")>  _
        Function AddClientRequiredItem(ClientID As Integer, payOffReqdItem As String, payOffReqdDays As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddClientRequiredItem", ReplyAction:="http://tempuri.org/ITelteNex/AddClientRequiredItemResponse")>  _
        Function AddClientRequiredItemAsync(ClientID As Integer, payOffReqdItem As String, payOffReqdDays As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDataToBeAddedToCC", ReplyAction:="http://tempuri.org/ITelteNex/AddDataToBeAddedToCCResponse")>  _
        Function AddDataToBeAddedToCC(ClientID As Integer, FileNumber As String, Value As String, Type As String, CreatedByUserID As String, CreatedDateTime As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDataToBeAddedToCC", ReplyAction:="http://tempuri.org/ITelteNex/AddDataToBeAddedToCCResponse")>  _
        Function AddDataToBeAddedToCCAsync(ClientID As Integer, FileNumber As String, Value As String, Type As String, CreatedByUserID As String, CreatedDateTime As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndNumberResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndNumber(ccmasterid As Long, clientid As Integer, policyNumber As String, status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndNumberResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndNumberAsync(ccmasterid As Long, clientid As Integer, policyNumber As String, status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccmasterid As Long, clientid As Integer, CPLJacketID As Long, status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketIDAsync(ccmasterid As Long, clientid As Integer, CPLJacketID As Long, status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID(ccmasterid As Long, clientid As Integer, CPLJacketPolicyID As String, fileID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDResponse")>  _
        Function UpdateTblCPLJacketByCCMasterIDAndCPLJacketPolicyIDAsync(ccmasterid As Long, clientid As Integer, CPLJacketPolicyID As String, fileID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBulletinMessage", ReplyAction:="http://tempuri.org/ITelteNex/GetBulletinMessageResponse")>  _
        Function GetBulletinMessage(ccMasterID As Long, ClientID As Integer) As uspGetBulletinMessageAndCreatingUserByCCMasterID_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBulletinMessage", ReplyAction:="http://tempuri.org/ITelteNex/GetBulletinMessageResponse")>  _
        Function GetBulletinMessageAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of uspGetBulletinMessageAndCreatingUserByCCMasterID_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentMetaData", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentMetaDataResponse")>  _
        Function AddDocumentMetaData(doc As tblDocument, ClientID As Integer) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentMetaData", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentMetaDataResponse")>  _
        Function AddDocumentMetaDataAsync(doc As tblDocument, ClientID As Integer) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentDateTime", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentDateTimeResponse")>  _
        Function UpdateDocumentDateTime(documentID As Long, ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentDateTime", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentDateTimeResponse")>  _
        Function UpdateDocumentDateTimeAsync(documentID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentMetaDataWithTimestamp", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentMetaDataWithTimestampResponse")>  _
        Function AddDocumentMetaDataWithTimestamp(doc As tblDocument, ClientID As Integer) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentMetaDataWithTimestamp", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentMetaDataWithTimestampResponse")>  _
        Function AddDocumentMetaDataWithTimestampAsync(doc As tblDocument, ClientID As Integer) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentSizeByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentSizeByDocumentIDResponse")>  _
        Function UpdateDocumentSizeByDocumentID(documentSize As Long, documentID As Long, ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentSizeByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentSizeByDocumentIDResponse")>  _
        Function UpdateDocumentSizeByDocumentIDAsync(documentSize As Long, documentID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentByDocumentIDResponse")>  _
        Function UpdateDocumentByDocumentID(documentSize As Long, documentID As Long, ClientID As Integer, createdBy As String, uploadedByUserName As String, createdDateTime As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateDocumentByDocumentID", ReplyAction:="http://tempuri.org/ITelteNex/UpdateDocumentByDocumentIDResponse")>  _
        Function UpdateDocumentByDocumentIDAsync(documentSize As Long, documentID As Long, ClientID As Integer, createdBy As String, uploadedByUserName As String, createdDateTime As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateParcelText", ReplyAction:="http://tempuri.org/ITelteNex/UpdateParcelTextResponse")>  _
        Function UpdateParcelText(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateParcelText", ReplyAction:="http://tempuri.org/ITelteNex/UpdateParcelTextResponse")>  _
        Function UpdateParcelTextAsync(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoParcel", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoParcelResponse")>  _
        Function InsertIntoParcel(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertIntoParcel", ReplyAction:="http://tempuri.org/ITelteNex/InsertIntoParcelResponse")>  _
        Function InsertIntoParcelAsync(ccMasterID As Long, clientID As Integer, typeCode As String, propID As Integer, text As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDResponse")>  _
        Function GetParcelByCCMasterID(ccMasterID As Long, clientID As Integer) As PARCEL()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDResponse")>  _
        Function GetParcelByCCMasterIDAsync(ccMasterID As Long, clientID As Integer) As System.Threading.Tasks.Task(Of PARCEL())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndTypeCode", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndTypeCodeResponse")>  _
        Function GetParcelByCCMasterIDAndTypeCode(ccMasterID As Long, clientID As Integer, typeCode As String) As PARCEL
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndTypeCode", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndTypeCodeResponse")>  _
        Function GetParcelByCCMasterIDAndTypeCodeAsync(ccMasterID As Long, clientID As Integer, typeCode As String) As System.Threading.Tasks.Task(Of PARCEL)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndPropID", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndPropIDResponse")>  _
        Function GetParcelByCCMasterIDAndPropID(ccMasterID As Long, clientID As Integer, propID As Integer) As PARCEL()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndPropID", ReplyAction:="http://tempuri.org/ITelteNex/GetParcelByCCMasterIDAndPropIDResponse")>  _
        Function GetParcelByCCMasterIDAndPropIDAsync(ccMasterID As Long, clientID As Integer, propID As Integer) As System.Threading.Tasks.Task(Of PARCEL())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentToCloud", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentToCloudResponse")>  _
        Function AddDocumentToCloud(ccMasterID As Long, ClosingBridgeFileID As Long, ClientID As Integer, FileName As String, DocType As String, FileExtn As String, XML As String, filebytes As Byte(), UserID As String, OrderID As String, price As String, partnerInvoiceNumber As String, orderNumber As String, invoiceFileName As String, invoiceFileExtn As String, lkpdocumenttype As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/AddDocumentToCloud", ReplyAction:="http://tempuri.org/ITelteNex/AddDocumentToCloudResponse")>  _
        Function AddDocumentToCloudAsync(ccMasterID As Long, ClosingBridgeFileID As Long, ClientID As Integer, FileName As String, DocType As String, FileExtn As String, XML As String, filebytes As Byte(), UserID As String, OrderID As String, price As String, partnerInvoiceNumber As String, orderNumber As String, invoiceFileName As String, invoiceFileExtn As String, lkpdocumenttype As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentByDocID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentByDocIDResponse")>  _
        Function GetDocumentByDocID(DocId As Long, ClientID As Integer) As tblDocument
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentByDocID", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentByDocIDResponse")>  _
        Function GetDocumentByDocIDAsync(DocId As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of tblDocument)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentByDocName", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentByDocNameResponse")>  _
        Function GetDocumentByDocName(documentName As String, ClientID As Integer, ccMasterID As Long) As tblDocument
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDocumentByDocName", ReplyAction:="http://tempuri.org/ITelteNex/GetDocumentByDocNameResponse")>  _
        Function GetDocumentByDocNameAsync(documentName As String, ClientID As Integer, ccMasterID As Long) As System.Threading.Tasks.Task(Of tblDocument)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveCCMaster", ReplyAction:="http://tempuri.org/ITelteNex/SaveCCMasterResponse")>  _
        Function SaveCCMaster(FileNo As String, ClientNo As String, master As CCMASTER) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveCCMaster", ReplyAction:="http://tempuri.org/ITelteNex/SaveCCMasterResponse")>  _
        Function SaveCCMasterAsync(FileNo As String, ClientNo As String, master As CCMASTER) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNameByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNameByClientIDResponse")>  _
        Function GetClientNameByClientID(clientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetClientNameByClientID", ReplyAction:="http://tempuri.org/ITelteNex/GetClientNameByClientIDResponse")>  _
        Function GetClientNameByClientIDAsync(clientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFileByFileNoClientNoResponse")>  _
        Function GetFileByFileNoClientNo(FileNo As String, ClientNo As String) As FILE
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetFileByFileNoClientNo", ReplyAction:="http://tempuri.org/ITelteNex/GetFileByFileNoClientNoResponse")>  _
        Function GetFileByFileNoClientNoAsync(FileNo As String, ClientNo As String) As System.Threading.Tasks.Task(Of FILE)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyByCCMasterIDResponse")>  _
        Function GetCountyByCCMasterID(ccMasterID As Long, ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCountyByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetCountyByCCMasterIDResponse")>  _
        Function GetCountyByCCMasterIDAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderNumberResponse")>  _
        Function UpdateTitleSearchOrderNumber(OrderID As String, orderNumber As String, PartnerName As String, ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderNumber", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTitleSearchOrderNumberResponse")>  _
        Function UpdateTitleSearchOrderNumberAsync(OrderID As String, orderNumber As String, PartnerName As String, ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseByCCMasterIDResponse")>  _
        Function GetTitlePartnerResponseByCCMasterID(ccMasterID As Long, ClientID As Integer) As tblTitlePartnerResponse()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseByCCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseByCCMasterIDResponse")>  _
        Function GetTitlePartnerResponseByCCMasterIDAsync(ccMasterID As Long, ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitlePartnerResponse())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitlePartnerResponseByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getTitlePartnerResponseByOrderIDResponse")>  _
        Function getTitlePartnerResponseByOrderID(ccMasterID As Long, OrderID As String, ClientID As Integer) As tblTitlePartnerResponse()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitlePartnerResponseByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getTitlePartnerResponseByOrderIDResponse")>  _
        Function getTitlePartnerResponseByOrderIDAsync(ccMasterID As Long, OrderID As String, ClientID As Integer) As System.Threading.Tasks.Task(Of tblTitlePartnerResponse())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseOrderIDsByDateAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseOrderIDsByDateAndPartnerResponse")>  _
        Function GetTitlePartnerResponseOrderIDsByDateAndPartner(partner As String, createDate As Date) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseOrderIDsByDateAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/GetTitlePartnerResponseOrderIDsByDateAndPartnerResponse")>  _
        Function GetTitlePartnerResponseOrderIDsByDateAndPartnerAsync(partner As String, createDate As Date) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerWithContent", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerWithContentResponse")>  _
        Function getTitleSearchesByCCMasterIDAndPartnerWithContent(ClientID As Integer, CCMasterID As Long, partner As String, includeContent As Boolean) As ccLink.TitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerWithContent", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByCCMasterIDAndPartnerWithContentResponse")>  _
        Function getTitleSearchesByCCMasterIDAndPartnerWithContentAsync(ClientID As Integer, CCMasterID As Long, partner As String, includeContent As Boolean) As System.Threading.Tasks.Task(Of ccLink.TitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByOrderIDResponse")>  _
        Function GetTitleSearchesByOrderID(orderID As String) As tblTitleSearch
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTitleSearchesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/GetTitleSearchesByOrderIDResponse")>  _
        Function GetTitleSearchesByOrderIDAsync(orderID As String) As System.Threading.Tasks.Task(Of tblTitleSearch)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchesByOrderIDResponse")>  _
        Function getAllTitleSearchesByOrderID(orderID As String) As tblTitleSearch()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getAllTitleSearchesByOrderID", ReplyAction:="http://tempuri.org/ITelteNex/getAllTitleSearchesByOrderIDResponse")>  _
        Function getAllTitleSearchesByOrderIDAsync(orderID As String) As System.Threading.Tasks.Task(Of tblTitleSearch())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByOrderIDPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByOrderIDPartnerResponse")>  _
        Function getTitleSearchesByOrderIDPartner(OrderID As String, Partner As String) As tblTitleSearch
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleSearchesByOrderIDPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleSearchesByOrderIDPartnerResponse")>  _
        Function getTitleSearchesByOrderIDPartnerAsync(OrderID As String, Partner As String) As System.Threading.Tasks.Task(Of tblTitleSearch)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDisclosureByFile", ReplyAction:="http://tempuri.org/ITelteNex/GetDisclosureByFileResponse")>  _
        Function GetDisclosureByFile(ByVal ccMasterID As Long, ByVal ClientID As Integer) As DISCLOSURE()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetDisclosureByFile", ReplyAction:="http://tempuri.org/ITelteNex/GetDisclosureByFileResponse")>  _
        Function GetDisclosureByFileAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of DISCLOSURE())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyDocs", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyDocsResponse")>  _
        Function UpdatePolicyDocs(ByVal docs() As System.Tuple(Of String, String), ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdatePolicyDocs", ReplyAction:="http://tempuri.org/ITelteNex/UpdatePolicyDocsResponse")>  _
        Function UpdatePolicyDocsAsync(ByVal docs() As System.Tuple(Of String, String), ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/TalveRiaDuplicateCheck", ReplyAction:="http://tempuri.org/ITelteNex/TalveRiaDuplicateCheckResponse")>  _
        Function TalveRiaDuplicateCheck(ByVal ccMasterid As Long, ByVal Clientid As Integer, ByVal PolicyType As String, ByVal productsuffix As String, ByVal produtName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/TalveRiaDuplicateCheck", ReplyAction:="http://tempuri.org/ITelteNex/TalveRiaDuplicateCheckResponse")>  _
        Function TalveRiaDuplicateCheckAsync(ByVal ccMasterid As Long, ByVal Clientid As Integer, ByVal PolicyType As String, ByVal productsuffix As String, ByVal produtName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/saveTitleCurativeOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/saveTitleCurativeOrderForACCMasterIDResponse")>  _
        Function saveTitleCurativeOrderForACCMasterID(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal Requestcontent As String, ByVal isQuote As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/saveTitleCurativeOrderForACCMasterID", ReplyAction:="http://tempuri.org/ITelteNex/saveTitleCurativeOrderForACCMasterIDResponse")>  _
        Function saveTitleCurativeOrderForACCMasterIDAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal ccMasterID As Long, ByVal orderID As String, ByVal status As String, ByVal userEmail As String, ByVal partner As String, ByVal docType As String, ByVal docIdentifier As String, ByVal userNote As String, ByVal needByDate As String, ByVal Requestcontent As String, ByVal isQuote As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleCurativeOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleCurativeOrdersByCCMasterIDAndPartnerResponse")>  _
        Function getTitleCurativeOrdersByCCMasterIDAndPartner(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As tblTitleCurative()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/getTitleCurativeOrdersByCCMasterIDAndPartner", ReplyAction:="http://tempuri.org/ITelteNex/getTitleCurativeOrdersByCCMasterIDAndPartnerResponse")>  _
        Function getTitleCurativeOrdersByCCMasterIDAndPartnerAsync(ByVal FileNo As String, ByVal ClientNo As String, ByVal CCMasterID As Long, ByVal partner As String) As System.Threading.Tasks.Task(Of tblTitleCurative())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleCurativeStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleCurativeStatusByOrderIDandClientIDResponse")>  _
        Function updateTblTitleCurativeStatusByOrderIDandClientID(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleCurativeStatusByOrderIDandClientID", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleCurativeStatusByOrderIDandClientIDResponse")>  _
        Function updateTblTitleCurativeStatusByOrderIDandClientIDAsync(ByVal orderID As String, ByVal OrderStatus As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetworkFlowFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetworkFlowFilesResponse")>  _
        Function GetworkFlowFiles(ByVal ccMasterID() As Long, ByVal ClientID As Integer) As files()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetworkFlowFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetworkFlowFilesResponse")>  _
        Function GetworkFlowFilesAsync(ByVal ccMasterID() As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of files())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleSearchPlantFileNumber", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleSearchPlantFileNumberResponse")>  _
        Function updateTblTitleSearchPlantFileNumber(ByVal ClientID As Integer, ByVal orderID As String, ByVal plantFileNumber As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleSearchPlantFileNumber", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleSearchPlantFileNumberResponse")>  _
        Function updateTblTitleSearchPlantFileNumberAsync(ByVal ClientID As Integer, ByVal orderID As String, ByVal plantFileNumber As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateccMasterSpecialFieldsForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateccMasterSpecialFieldsForEmailNotificationResponse")>  _
        Function UpdateccMasterSpecialFieldsForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateccMasterSpecialFieldsForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateccMasterSpecialFieldsForEmailNotificationResponse")>  _
        Function UpdateccMasterSpecialFieldsForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCCMasterAllSpecialFieldsForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCCMasterAllSpecialFieldsForEmailNotificationResponse")>  _
        Function UpdateCCMasterAllSpecialFieldsForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date, ByVal secondEscrowApplicable As Boolean, ByVal secondEscrowApplicableDate As Date) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateCCMasterAllSpecialFieldsForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateCCMasterAllSpecialFieldsForEmailNotificationResponse")>  _
        Function UpdateCCMasterAllSpecialFieldsForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal specialEffDate As Date, ByVal escrowApplicable As Boolean, ByVal escrowApplicableDate As Date, ByVal loancommitmentDeadline As Date, ByVal inspectionDeadline As Date, ByVal secondEscrowApplicable As Boolean, ByVal secondEscrowApplicableDate As Date) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateccMasterCustomerAndProcessorForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateccMasterCustomerAndProcessorForEmailNotificationResponse")>  _
        Function UpdateccMasterCustomerAndProcessorForEmailNotification(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal custEmailAddress As String, ByVal processorEmailAddress As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateccMasterCustomerAndProcessorForEmailNotification", ReplyAction:="http://tempuri.org/ITelteNex/UpdateccMasterCustomerAndProcessorForEmailNotificationResponse")>  _
        Function UpdateccMasterCustomerAndProcessorForEmailNotificationAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal custEmailAddress As String, ByVal processorEmailAddress As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveOrderExpressVisitedDateTime", ReplyAction:="http://tempuri.org/ITelteNex/SaveOrderExpressVisitedDateTimeResponse")>  _
        Function SaveOrderExpressVisitedDateTime(ByVal UserID As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/SaveOrderExpressVisitedDateTime", ReplyAction:="http://tempuri.org/ITelteNex/SaveOrderExpressVisitedDateTimeResponse")>  _
        Function SaveOrderExpressVisitedDateTimeAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerUpdatedItemsCountByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerUpdatedItemsCountByUserIDResponse")>  _
        Function GetOrderMakerUpdatedItemsCountByUserID(ByVal UserID As String) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOrderMakerUpdatedItemsCountByUserID", ReplyAction:="http://tempuri.org/ITelteNex/GetOrderMakerUpdatedItemsCountByUserIDResponse")>  _
        Function GetOrderMakerUpdatedItemsCountByUserIDAsync(ByVal UserID As String) As System.Threading.Tasks.Task(Of Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetStates", ReplyAction:="http://tempuri.org/ITelteNex/GetStatesResponse")>  _
        Function GetStates(ByVal ClientID As Integer) As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetStates", ReplyAction:="http://tempuri.org/ITelteNex/GetStatesResponse")>  _
        Function GetStatesAsync(ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserMyFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetUserMyFilesResponse")>  _
        Function GetUserMyFiles(ByVal ClientID As Integer, ByVal UserEmail As String, ByVal UserName As String, ByVal UserId As String) As CCMASTER()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserMyFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetUserMyFilesResponse")>  _
        Function GetUserMyFilesAsync(ByVal ClientID As Integer, ByVal UserEmail As String, ByVal UserName As String, ByVal UserId As String) As System.Threading.Tasks.Task(Of CCMASTER())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserOpenFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetUserOpenFilesResponse")>  _
        Function GetUserOpenFiles(ByVal ClientID As Integer, ByVal UserId As String, ByVal numberOfRecordsReturned As Integer, ByVal searchByFileNumber As String) As uspGetOpenFilesByUserID_Result()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUserOpenFiles", ReplyAction:="http://tempuri.org/ITelteNex/GetUserOpenFilesResponse")>  _
        Function GetUserOpenFilesAsync(ByVal ClientID As Integer, ByVal UserId As String, ByVal numberOfRecordsReturned As Integer, ByVal searchByFileNumber As String) As System.Threading.Tasks.Task(Of uspGetOpenFilesByUserID_Result())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToTblUserOpenFiles", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToTblUserOpenFilesResponse")>  _
        Function InsertInToTblUserOpenFiles(ByVal ClientId As Integer, ByVal CCMasterId As Long, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToTblUserOpenFiles", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToTblUserOpenFilesResponse")>  _
        Function InsertInToTblUserOpenFilesAsync(ByVal ClientId As Integer, ByVal CCMasterId As Long, ByVal UserId As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToTblUserSponsoredByResponse")>  _
        Function InsertInToTblUserSponsoredBy(ByVal UserId As String, ByVal sponsoredByUserID As String, ByVal sponsoredByClient As Integer, ByVal roleName As String, ByVal active As Boolean, ByVal isSettlementAgent As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertInToTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/InsertInToTblUserSponsoredByResponse")>  _
        Function InsertInToTblUserSponsoredByAsync(ByVal UserId As String, ByVal sponsoredByUserID As String, ByVal sponsoredByClient As Integer, ByVal roleName As String, ByVal active As Boolean, ByVal isSettlementAgent As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblUserSponsoredByResponse")>  _
        Function UpdateTblUserSponsoredBy(ByVal sponsoredByClient As Integer, ByVal active As Boolean) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/UpdateTblUserSponsoredByResponse")>  _
        Function UpdateTblUserSponsoredByAsync(ByVal sponsoredByClient As Integer, ByVal active As Boolean) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleSearchOrderStatus", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleSearchOrderStatusResponse")>  _
        Function updateTblTitleSearchOrderStatus(ByVal ClientID As Integer, ByVal orderID As String, ByVal OrderStatus As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/updateTblTitleSearchOrderStatus", ReplyAction:="http://tempuri.org/ITelteNex/updateTblTitleSearchOrderStatusResponse")>  _
        Function updateTblTitleSearchOrderStatusAsync(ByVal ClientID As Integer, ByVal orderID As String, ByVal OrderStatus As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateUseCurrentOrClosingDateInOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/UpdateUseCurrentOrClosingDateInOfficeSettingsResponse")>  _
        Function UpdateUseCurrentOrClosingDateInOfficeSettings(ByVal ClientID As Integer, ByVal CurrentOrClosingDate As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/UpdateUseCurrentOrClosingDateInOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/UpdateUseCurrentOrClosingDateInOfficeSettingsResponse")>  _
        Function UpdateUseCurrentOrClosingDateInOfficeSettingsAsync(ByVal ClientID As Integer, ByVal CurrentOrClosingDate As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateInToPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateInToPersonalSettingsResponse")>  _
        Function InsertOrUpdateInToPersonalSettings(ByVal UserId As String, ByVal NumberOfOpenFiles As Integer, ByVal receiveEmailNotification As Boolean, ByVal receiveTextNotification As Boolean) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateInToPersonalSettings", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateInToPersonalSettingsResponse")>  _
        Function InsertOrUpdateInToPersonalSettingsAsync(ByVal UserId As String, ByVal NumberOfOpenFiles As Integer, ByVal receiveEmailNotification As Boolean, ByVal receiveTextNotification As Boolean) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoOfficeSettingsResponse")>  _
        Function InsertOrUpdateIntoOfficeSettings(ByVal UserId As String, ByVal UserFileGroupName As String, ByVal numberOfMyFiles As String, ByVal ClientID As Integer) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoOfficeSettings", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoOfficeSettingsResponse")>  _
        Function InsertOrUpdateIntoOfficeSettingsAsync(ByVal UserId As String, ByVal UserFileGroupName As String, ByVal numberOfMyFiles As String, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantResponse")>  _
        Function InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant(ByVal UserEmail As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal status As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoTblBuyerRealEstateAgentForInformant", ReplyAction:="http://tempuri.org/ITelteNex/InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantResponse")>  _
        Function InsertOrUpdateIntoTblBuyerRealEstateAgentForInformantAsync(ByVal UserEmail As String, ByVal CCMasterID As Long, ByVal ClientID As Integer, ByVal status As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertCriticalItem", ReplyAction:="http://tempuri.org/ITelteNex/InsertCriticalItemResponse")>  _
        Function InsertCriticalItem(ByVal critItemType As String, ByVal critDate As Date, ByVal CCMasterID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertCriticalItem", ReplyAction:="http://tempuri.org/ITelteNex/InsertCriticalItemResponse")>  _
        Function InsertCriticalItemAsync(ByVal critItemType As String, ByVal critDate As Date, ByVal CCMasterID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientIdAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientIdAndFileNoResponse")>  _
        Function GetCCMasterIdByClientIdAndFileNo(ByVal ClientId As Integer, ByVal FileNo As String) As Long
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientIdAndFileNo", ReplyAction:="http://tempuri.org/ITelteNex/GetCCMasterIdByClientIdAndFileNoResponse")>  _
        Function GetCCMasterIdByClientIdAndFileNoAsync(ByVal ClientId As Integer, ByVal FileNo As String) As System.Threading.Tasks.Task(Of Long)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalDateForAnItemType", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalDateForAnItemTypeResponse")>  _
        Function GetCriticalDateForAnItemType(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCriticalDateForAnItemType", ReplyAction:="http://tempuri.org/ITelteNex/GetCriticalDateForAnItemTypeResponse")>  _
        Function GetCriticalDateForAnItemTypeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetReceivedDateForAnItemType", ReplyAction:="http://tempuri.org/ITelteNex/GetReceivedDateForAnItemTypeResponse")>  _
        Function GetReceivedDateForAnItemType(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetReceivedDateForAnItemType", ReplyAction:="http://tempuri.org/ITelteNex/GetReceivedDateForAnItemTypeResponse")>  _
        Function GetReceivedDateForAnItemTypeAsync(ByVal ccMasterID As Long, ByVal ClientID As Integer, ByVal critType As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRoleOfAnInformantUserForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetRoleOfAnInformantUserForAFileResponse")>  _
        Function GetRoleOfAnInformantUserForAFile(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal userEmail As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetRoleOfAnInformantUserForAFile", ReplyAction:="http://tempuri.org/ITelteNex/GetRoleOfAnInformantUserForAFileResponse")>  _
        Function GetRoleOfAnInformantUserForAFileAsync(ByVal ClientID As Integer, ByVal ccMasterID As Long, ByVal userEmail As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveCriticalItem", ReplyAction:="http://tempuri.org/ITelteNex/RemoveCriticalItemResponse")>  _
        Function RemoveCriticalItem(ByVal critItemsID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveCriticalItem", ReplyAction:="http://tempuri.org/ITelteNex/RemoveCriticalItemResponse")>  _
        Function RemoveCriticalItemAsync(ByVal critItemsID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveMortgageItem", ReplyAction:="http://tempuri.org/ITelteNex/RemoveMortgageItemResponse")>  _
        Function RemoveMortgageItem(ByVal existMortgageID As Long, ByVal ClientID As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveMortgageItem", ReplyAction:="http://tempuri.org/ITelteNex/RemoveMortgageItemResponse")>  _
        Function RemoveMortgageItemAsync(ByVal existMortgageID As Long, ByVal ClientID As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByResponse")>  _
        Function RemoveTblUserSponsoredBy(ByVal UserId As String, ByVal sponsoredByClient As Integer, ByVal roleName As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredBy", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByResponse")>  _
        Function RemoveTblUserSponsoredByAsync(ByVal UserId As String, ByVal sponsoredByClient As Integer, ByVal roleName As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserID", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDResponse")>  _
        Function RemoveTblUserSponsoredByUserID(ByVal UserId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserID", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDResponse")>  _
        Function RemoveTblUserSponsoredByUserIDAsync(ByVal UserId As String) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDAndClientIDResponse")>  _
        Function RemoveTblUserSponsoredByUserIDAndClientID(ByVal UserId As String, ByVal sponsoredByClient As Integer) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDAndClientID", ReplyAction:="http://tempuri.org/ITelteNex/RemoveTblUserSponsoredByUserIDAndClientIDResponse")>  _
        Function RemoveTblUserSponsoredByUserIDAndClientIDAsync(ByVal UserId As String, ByVal sponsoredByClient As Integer) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnCCMasterIdBSFlag", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnCCMasterIdBSFlagResponse")>  _
        Function GetBSInfoBasedOnCCMasterIdBSFlag(ByVal CCMasterId As Long) As BSINFO()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnCCMasterIdBSFlag", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnCCMasterIdBSFlagResponse")>  _
        Function GetBSInfoBasedOnCCMasterIdBSFlagAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of BSINFO())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblPayOffTrackingResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetTblPayOffTrackingResponseResponse")>  _
        Function GetTblPayOffTrackingResponse(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As tblPayoffTrackingPartnerResponse()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblPayOffTrackingResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetTblPayOffTrackingResponseResponse")>  _
        Function GetTblPayOffTrackingResponseAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblPayoffTrackingPartnerResponse())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblERecordingResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetTblERecordingResponseResponse")>  _
        Function GetTblERecordingResponse(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As tblERecordingResponseOrder()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetTblERecordingResponse", ReplyAction:="http://tempuri.org/ITelteNex/GetTblERecordingResponseResponse")>  _
        Function GetTblERecordingResponseAsync(ByVal ccmasterid As Long, ByVal clientid As Integer, ByVal partner As String) As System.Threading.Tasks.Task(Of tblERecordingResponseOrder())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnBSInfoID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnBSInfoIDResponse")>  _
        Function GetBSInfoBasedOnBSInfoID(ByVal BSInfoID As Long) As BSINFO()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnBSInfoID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInfoBasedOnBSInfoIDResponse")>  _
        Function GetBSInfoBasedOnBSInfoIDAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of BSINFO())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromBSInfoBasedOnBSInfoID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromBSInfoBasedOnBSInfoIDResponse")>  _
        Function DeleteFromBSInfoBasedOnBSInfoID(ByVal BSInfoID As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromBSInfoBasedOnBSInfoID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromBSInfoBasedOnBSInfoIDResponse")>  _
        Function DeleteFromBSInfoBasedOnBSInfoIDAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateBSInfo", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateBSInfoResponse")>  _
        Function InsertUpdateBSInfo(ByVal BSInfoId As Long, ByVal DBSInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateBSInfo", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateBSInfoResponse")>  _
        Function InsertUpdateBSInfoAsync(ByVal BSInfoId As Long, ByVal DBSInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorpStateFromBSCorp", ReplyAction:="http://tempuri.org/ITelteNex/GetCorpStateFromBSCorpResponse")>  _
        Function GetCorpStateFromBSCorp(ByVal bsOrder As Integer, ByVal CCMasterId As Long, ByVal BSFlag As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorpStateFromBSCorp", ReplyAction:="http://tempuri.org/ITelteNex/GetCorpStateFromBSCorpResponse")>  _
        Function GetCorpStateFromBSCorpAsync(ByVal bsOrder As Integer, ByVal CCMasterId As Long, ByVal BSFlag As String) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorpInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetCorpInfoResponse")>  _
        Function GetCorpInfo(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal bsOrder As Integer, ByVal BSInfoID As Long) As BSCORP()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetCorpInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetCorpInfoResponse")>  _
        Function GetCorpInfoAsync(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal bsOrder As Integer, ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of BSCORP())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/VerifyBSInfoIDExistsInBSCORP", ReplyAction:="http://tempuri.org/ITelteNex/VerifyBSInfoIDExistsInBSCORPResponse")>  _
        Function VerifyBSInfoIDExistsInBSCORP(ByVal BSInfoID As Long) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/VerifyBSInfoIDExistsInBSCORP", ReplyAction:="http://tempuri.org/ITelteNex/VerifyBSInfoIDExistsInBSCORPResponse")>  _
        Function VerifyBSInfoIDExistsInBSCORPAsync(ByVal BSInfoID As Long) As System.Threading.Tasks.Task(Of Boolean)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateBSCORP", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateBSCORPResponse")>  _
        Function InsertUpdateBSCORP(ByVal BSInfoId As Long, ByVal DBSCORPInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateBSCORP", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateBSCORPResponse")>  _
        Function InsertUpdateBSCORPAsync(ByVal BSInfoId As Long, ByVal DBSCORPInfo As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDResponse")>  _
        Function GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal BSFirst As String, ByVal BSLastName As String, ByVal BSSSnTaxId As String, ByVal BSName As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXID", ReplyAction:="http://tempuri.org/ITelteNex/GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDResponse")>  _
        Function GetBSInoIDBasedOnCCMasterIDBSFLAGBSNAMEBSSSNTAXIDAsync(ByVal CCMasterId As Long, ByVal BSFlag As String, ByVal BSFirst As String, ByVal BSLastName As String, ByVal BSSSnTaxId As String, ByVal BSName As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyInfoResponse")>  _
        Function GetPolicyInfo(ByVal CCMasterId As Long) As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPolicyInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetPolicyInfoResponse")>  _
        Function GetPolicyInfoAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUnderWriterDetails", ReplyAction:="http://tempuri.org/ITelteNex/GetUnderWriterDetailsResponse")>  _
        Function GetUnderWriterDetails(ByVal CCMasterId As Long) As System.Collections.Generic.Dictionary(Of String, String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetUnderWriterDetails", ReplyAction:="http://tempuri.org/ITelteNex/GetUnderWriterDetailsResponse")>  _
        Function GetUnderWriterDetailsAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of System.Collections.Generic.Dictionary(Of String, String))
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetEndorsementInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetEndorsementInfoResponse")>  _
        Function GetEndorsementInfo(ByVal CCMasterId As Long) As TIENDORSEMENT()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetEndorsementInfo", ReplyAction:="http://tempuri.org/ITelteNex/GetEndorsementInfoResponse")>  _
        Function GetEndorsementInfoAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetEndorsementInfoByCCMasterIDEndorsementID", ReplyAction:="http://tempuri.org/ITelteNex/GetEndorsementInfoByCCMasterIDEndorsementIDResponse")>  _
        Function GetEndorsementInfoByCCMasterIDEndorsementID(ByVal CCMasterId As Long, ByVal EndorsementId As Long) As TIENDORSEMENT()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetEndorsementInfoByCCMasterIDEndorsementID", ReplyAction:="http://tempuri.org/ITelteNex/GetEndorsementInfoByCCMasterIDEndorsementIDResponse")>  _
        Function GetEndorsementInfoByCCMasterIDEndorsementIDAsync(ByVal CCMasterId As Long, ByVal EndorsementId As Long) As System.Threading.Tasks.Task(Of TIENDORSEMENT())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateTIEndorsement", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateTIEndorsementResponse")>  _
        Function InsertUpdateTIEndorsement(ByVal TIENDORSEMENTSID As Long, ByVal CCMasterId As Long, ByVal DTIEndorsement As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateTIEndorsement", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateTIEndorsementResponse")>  _
        Function InsertUpdateTIEndorsementAsync(ByVal TIENDORSEMENTSID As Long, ByVal CCMasterId As Long, ByVal DTIEndorsement As System.Collections.Generic.Dictionary(Of String, String), ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDResponse")>  _
        Function DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID(ByVal EndorsementId As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromTIEndorsementBasedOnTIENDORSEMENTSID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDResponse")>  _
        Function DeleteFromTIEndorsementBasedOnTIENDORSEMENTSIDAsync(ByVal EndorsementId As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyCountInforamtion", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyCountInforamtionResponse")>  _
        Function GetPropertyCountInforamtion(ByVal CCMasterId As Long) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetPropertyCountInforamtion", ReplyAction:="http://tempuri.org/ITelteNex/GetPropertyCountInforamtionResponse")>  _
        Function GetPropertyCountInforamtionAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of String())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtion", ReplyAction:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionResponse")>  _
        Function GetSatisfactionInforamtion(ByVal PropertyId As Long, ByVal CCMasterId As Long) As EXISTMTG()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtion", ReplyAction:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionResponse")>  _
        Function GetSatisfactionInforamtionAsync(ByVal PropertyId As Long, ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of EXISTMTG())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionByExistMtgID", ReplyAction:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionByExistMtgIDResponse")>  _
        Function GetSatisfactionInforamtionByExistMtgID(ByVal ExistMtgID As Long) As EXISTMTG()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionByExistMtgID", ReplyAction:="http://tempuri.org/ITelteNex/GetSatisfactionInforamtionByExistMtgIDResponse")>  _
        Function GetSatisfactionInforamtionByExistMtgIDAsync(ByVal ExistMtgID As Long) As System.Threading.Tasks.Task(Of EXISTMTG())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateSatisfaction", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateSatisfactionResponse")>  _
        Function InsertUpdateSatisfaction(ByVal ExistMtgID As Long, ByVal CCMasterId As Long, ByVal etmtg As EXISTMTG, ByVal CommandTypeSent As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateSatisfaction", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateSatisfactionResponse")>  _
        Function InsertUpdateSatisfactionAsync(ByVal ExistMtgID As Long, ByVal CCMasterId As Long, ByVal etmtg As EXISTMTG, ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromSatisfactionInforamtionByExistMtgID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromSatisfactionInforamtionByExistMtgIDResponse")>  _
        Function DeleteFromSatisfactionInforamtionByExistMtgID(ByVal ExistMtgID As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromSatisfactionInforamtionByExistMtgID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromSatisfactionInforamtionByExistMtgIDResponse")>  _
        Function DeleteFromSatisfactionInforamtionByExistMtgIDAsync(ByVal ExistMtgID As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get110DataList", ReplyAction:="http://tempuri.org/ITelteNex/Get110DataListResponse")>  _
        Function Get110DataList(ByVal CCMasterId As Long) As SETLCHRG()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/Get110DataList", ReplyAction:="http://tempuri.org/ITelteNex/Get110DataListResponse")>  _
        Function Get110DataListAsync(ByVal CCMasterId As Long) As System.Threading.Tasks.Task(Of SETLCHRG())
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateGrossIncome", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateGrossIncomeResponse")>  _
        Function InsertUpdateGrossIncome(ByVal SETLCHARGSID As Long, ByVal CCMasterId As Long, ByVal stlchrg As SETLCHRG, ByVal CommandTypeSent As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/InsertUpdateGrossIncome", ReplyAction:="http://tempuri.org/ITelteNex/InsertUpdateGrossIncomeResponse")>  _
        Function InsertUpdateGrossIncomeAsync(ByVal SETLCHARGSID As Long, ByVal CCMasterId As Long, ByVal stlchrg As SETLCHRG, ByVal CommandTypeSent As String) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromGrossIncomeBySETLCHARGSID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromGrossIncomeBySETLCHARGSIDResponse")>  _
        Function DeleteFromGrossIncomeBySETLCHARGSID(ByVal SETLCHARGSID As Long) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/DeleteFromGrossIncomeBySETLCHARGSID", ReplyAction:="http://tempuri.org/ITelteNex/DeleteFromGrossIncomeBySETLCHARGSIDResponse")>  _
        Function DeleteFromGrossIncomeBySETLCHARGSIDAsync(ByVal SETLCHARGSID As Long) As System.Threading.Tasks.Task(Of String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOwnerLenderInstruments", ReplyAction:="http://tempuri.org/ITelteNex/GetOwnerLenderInstrumentsResponse")>  _
        Function GetOwnerLenderInstruments() As RECINSTRUM()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ITelteNex/GetOwnerLenderInstruments", ReplyAction:="http://tempuri.org/ITelteNex/GetOwnerLenderInstrumentsResponse")>  _
        Function GetOwnerLenderInstrumentsAsync() As System.Threading.Tasks.Task(Of RECINSTRUM())
    End Interface
End Namespace
