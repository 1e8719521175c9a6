namespace services.rennomex.com.entity.agentnet.v2._0 {
    /// <summary>
    /// Agent Net Utility service v2.0
    /// </summary>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://services.rennomex.com/utility/agentnet/v2.0", ConfigurationName="IAgentNetWSUtilityV20")]
    public interface IAgentNetWSUtilityV20 {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ValidateL" +
            "ogin", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ValidateLogin" +
            "Response")]
        AgentNetTypeDataItemsResponse ValidateLogin(string LoginId, string Password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetGeneric" +
            "ServiceTypes", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetGenericSe" +
            "rviceTypes")]
        AgentNetTypeDataItemsResponse GetGenericServiceTypes(string LoginId, string Password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetEndpoin" +
            "tByService", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetEndpointBy" +
            "ServiceResponse")]
        AgentNetGetDataResponse GetEndpointByService(string LoginId, string Password, string FileNumber, string FileId, string ServiceName);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ChangePass" +
            "word", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ChangePasswordRes" +
            "ponse")]
        AgentNetStatusResponse ChangePassword(string LoginId, string CurrentPassword, string newPassword);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketT" +
            "ypes", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketTypesRe" +
            "sponse")]
        AgentNetTypeDataItemsResponse GetJacketTypes(string LoginId, string Password, string StateCode, string UnderwriterCode, string OfficeId, string VendorSystemName);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUnderwritingDocumentTypes", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUnderwritingDocumentTypesResponse")]
        AgentNetTypeDataItemsResponse GetUnderwritingDocumentTypes(string LoginId, string Password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUWBDocu" +
            "mentByDocumentId", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUWBDoc" +
            "umentByDocumentIdResponse")]
        AgentNetGetDataResponse GetUWBDocumentByDocumentId(string LoginId, string Password, string DocumentId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetTitleSe" +
            "archOrderData", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetTitleSea" +
            "rchOrderDataResponse")]
        AgentNetGetDataResponse GetTitleSearchOrderData(string LoginId, string Password, string FileId, string OrderId, string StateCode);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUWBRequ" +
            "estByTransactionId", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetUWBReque" +
            "stByTransactionIdResponse")]
        AgentNetGetDataResponse GetUWBRequestByTransactionId(string LoginId, string Password, int requestId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPolicySi" +
            "mulCountByState", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPolicySimul" +
            "CountByStateResponse")]
        AgentNetGetDataResponse GetPolicySimulCountByState(string LoginId, string Password, string StateCode, string MinEffDate, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketT" +
            "ypeFields", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketType" +
            "FieldsResponse")]
        ProductServiceFieldItemsResponse GetJacketTypeFields(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode, string[] Parms);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketT" +
            "ypeEndorsements", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetJacketType" +
            "EndorsementsResponse")]
        JacketEndorsementsResponse GetJacketTypeEndorsements(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCPLTyp" +
            "es", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCPLTypesRespo" +
            "nse")]
        AgentNetTypeDataItemsResponse GetCPLTypes(string LoginId, string Password, string StateCode, string UnderwriterCode, string[] searchParam);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPropert" +
            "yTypes", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPropertyTyp" +
            "esResponse")]
        AgentNetTypeDataItemsResponse GetPropertyTypes(string LoginId, string Password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCounti" +
            "es", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCountiesRespo" +
            "nse")]
        AgentNetTypeDataItemsResponse GetCounties(string LoginId, string Password, string StateCode);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ValidateCo" +
            "unty", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/ValidateCounty" +
            "Response")]
        AgentNetTypeDataItemsResponse ValidateCounty(string LoginId, string Password, string StateCode, string CountyName);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetRateTyp" +
            "es", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetRateTypesRes" +
            "ponse")]
        AgentNetGetDataResponse GetRateTypes(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode, string EffectiveDate, bool IsExtendedCoverage, string VendorName, string County, string accountNumuber, string[] OptionalParam);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetOverri" +
            "deReasons", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetOverrideRe" +
            "asonsResponse")]
        AgentNetTypeDataItemsResponse GetOverrideReasons(string LoginId, string Password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetMultiTy" +
            "peDatas", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetMultiTypeD" +
            "atasResponse")]
        AgentNetMultiTypeDatasResponse GetMultiTypeDatas(string LoginId, string Password, string MultiType, string[] Params);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetServic" +
            "eOrderFields", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetServiceOrde" +
            "rFieldsResponse")]
        AgentNetGetDataResponse GetServiceOrderFields(string LoginId, string Password, string ClientVersion, params string[] Params);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCPLFeeStates", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetCPLFeeStatesResponse")]
        AgentNetTypeDataItemsResponse GetCPLFeeStates(string LoginId, string Password);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOUploadedDocuments", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOUploadedDocumentsResponse")]
        AgentNetBOUploadedDocumentDetailsResponse GetBOUploadedDocuments(string LoginId, string Password, string FileId, string OrderId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetSecond" +
            "PartyOfficeLicenseStateByPropertyStateCode", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetSecond" +
            "PartyOfficeLicenseStateByPropertyStateCodeResponse")]
        AgentNetTypeDataItemsResponse GetSecondPartyOfficeLicenseStateByPropertyStateCode(string LoginId, string Password, string StateCode, string SecondPartyRole);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSOrdersCompleted", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSOrdersCompletedResponse")]
        BOPSOrdersCompletedResponse GetBOPSOrdersCompleted(string LoginId, string Password, bool IsGetAll);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSDocumentsList", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSDocumentsListResponse")]
        BOPSDocumentsListResponse GetBOPSDocumentsList(string LoginId, string Password, int OrderId, bool bAllDocs);

        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetSpecia" +
            "lMessage", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetSpecialMess" +
            "ageResponse")]
        AgentNetSpecialMessageResponse GetSpecialMessage(string LoginId, string Password, string MessageType);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetServiceOrderDisclaimer", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/AgentNetServiceOrderDisclaimerResponse")]
        AgentNetServiceOrderDisclaimerResponse GetServiceOrderDisclaimer(string LoginId, string Password, string MessageType, string ProductId, string ProductName, string FileId, string OrderNumber, string IsRequestUpdate);

        [System.ServiceModel.OperationContractAttribute(Action = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSOrderUpdateDetails", ReplyAction = "http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetBOPSOrderUpdateDetailsResponse")]
        BOPSOrderUpdateDetailResponse GetBOPSOrderUpdateDetails(string LoginId, string Password, int OrderId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPolicyImag" +
            "esList", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/GetPolicyImagesR" +
            "esponse")]
        PolicyImageResponse GetPolicyImages(string LoginId, string Password, string ImageType, System.Nullable<System.DateTime> DateFrom, System.Nullable<System.DateTime> DateTo, string SearchValue);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/DownloadP" +
            "olicyImageList", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/DownloadPoli" +
            "cyImageResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE DownloadPolicyImage(string LoginId, string Password, string ImageType, string ImageName);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/UploadPol" +
            "icyImageList", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/UploadPolicyIma" +
            "geResponse")]
        AgentNetStatusResponse UploadPolicyImage(string LoginId, string Password, string ImageType, byte[] ImageData);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/DeletePol" +
            "icyImageList", ReplyAction="http://services.rennomex.com/utility/agentnet/v2.0/IAgentNetWSUtilityV20/DeletePolicyI" +
            "mageResponse")]
        AgentNetStatusResponse DeletePolicyImage(string LoginId, string Password, string ImageName);
    }
}
