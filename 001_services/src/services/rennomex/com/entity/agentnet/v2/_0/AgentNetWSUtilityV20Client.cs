namespace services.rennomex.com.entity.agentnet.v2._0 {
    using services.rennomex.com.entity.agentnet.v2._0;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    public partial class AgentNetWSUtilityV20Client : System.ServiceModel.ClientBase<services.rennomex.com.entity.agentnet.v2._0.IAgentNetWSUtilityV20>, services.rennomex.com.entity.agentnet.v2._0.IAgentNetWSUtilityV20 {
        
        public AgentNetWSUtilityV20Client() {
        }
        
        public AgentNetWSUtilityV20Client(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public AgentNetWSUtilityV20Client(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public AgentNetWSUtilityV20Client(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public AgentNetWSUtilityV20Client(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse ValidateLogin(string LoginId, string Password) {
            return base.Channel.ValidateLogin(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetGenericServiceTypes(string LoginId, string Password) {
            return base.Channel.GetGenericServiceTypes(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetEndpointByService(string LoginId, string Password, string FileNumber, string FileId, string ServiceName) {
            return base.Channel.GetEndpointByService(LoginId, Password, FileNumber, FileId, ServiceName);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetStatusResponse ChangePassword(string LoginId, string CurrentPassword, string newPassword) {
            return base.Channel.ChangePassword(LoginId, CurrentPassword, newPassword);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetJacketTypes(string LoginId, string Password, string StateCode, string UnderwriterCode, string OfficeId, string VendorSystemName) {
            return base.Channel.GetJacketTypes(LoginId, Password, StateCode, UnderwriterCode, OfficeId, VendorSystemName);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetUnderwritingDocumentTypes(string LoginId, string Password) {
            return base.Channel.GetUnderwritingDocumentTypes(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetUWBDocumentByDocumentId(string LoginId, string Password, string DocumentId) {
            return base.Channel.GetUWBDocumentByDocumentId(LoginId, Password, DocumentId);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetTitleSearchOrderData(string LoginId, string Password, string FileId, string OrderId, string StateCode) {
            return base.Channel.GetTitleSearchOrderData(LoginId, Password, FileId, OrderId, StateCode);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetUWBRequestByTransactionId(string LoginId, string Password, int requestId) {
            return base.Channel.GetUWBRequestByTransactionId(LoginId, Password, requestId);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetPolicySimulCountByState(string LoginId, string Password, string StateCode, string MinEffDate, string OfficeId) {
            return base.Channel.GetPolicySimulCountByState(LoginId, Password, StateCode, MinEffDate, OfficeId);
        }

        public services.rennomex.com.entity.agentnet.v2._0.ProductServiceFieldItemsResponse GetJacketTypeFields(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode, string[] Parms) {
            return base.Channel.GetJacketTypeFields(LoginId, Password, JacketTypeId, StateCode, UnderwriterCode, Parms);
        }

        public services.rennomex.com.entity.agentnet.v2._0.JacketEndorsementsResponse GetJacketTypeEndorsements(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode) {
            return base.Channel.GetJacketTypeEndorsements(LoginId, Password, JacketTypeId, StateCode, UnderwriterCode);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetCPLTypes(string LoginId, string Password, string StateCode, string UnderwriterCode, string[] searchParam) {
            return base.Channel.GetCPLTypes(LoginId, Password, StateCode, UnderwriterCode, searchParam);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetPropertyTypes(string LoginId, string Password) {
            return base.Channel.GetPropertyTypes(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetCounties(string LoginId, string Password, string StateCode) {
            return base.Channel.GetCounties(LoginId, Password, StateCode);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse ValidateCounty(string LoginId, string Password, string StateCode, string CountyName) {
            return base.Channel.ValidateCounty(LoginId, Password, StateCode, CountyName);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetRateTypes(string LoginId, string Password, string JacketTypeId, string StateCode, string UnderwriterCode, string EffectiveDate, bool IsExtendedCoverage, string VendorName, string County, string accountNumuber, string[] OptionalParam) {
            return base.Channel.GetRateTypes(LoginId, Password, JacketTypeId, StateCode, UnderwriterCode, EffectiveDate, IsExtendedCoverage, VendorName, County, accountNumuber, OptionalParam);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetOverrideReasons(string LoginId, string Password) {
            return base.Channel.GetOverrideReasons(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetCPLFeeStates(string LoginId, string Password) {
            return base.Channel.GetCPLFeeStates(LoginId, Password);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetMultiTypeDatasResponse GetMultiTypeDatas(string LoginId, string Password, string MultiType, string[] Params) {
            return base.Channel.GetMultiTypeDatas(LoginId, Password, MultiType, Params);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetGetDataResponse GetServiceOrderFields(string LoginId, string Password, string ClientVersion, string[] Params) {
            return base.Channel.GetServiceOrderFields(LoginId, Password, ClientVersion, Params);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetBOUploadedDocumentDetailsResponse GetBOUploadedDocuments(string LoginId, string Password, string FileId, string OrderId) {
            return base.Channel.GetBOUploadedDocuments(LoginId, Password, FileId, OrderId);
        }

        public services.rennomex.com.entity.agentnet.v2._0.BOPSOrdersCompletedResponse GetBOPSOrdersCompleted(string LoginId, string Password, bool IsGetAll) {
            return base.Channel.GetBOPSOrdersCompleted(LoginId, Password, IsGetAll);
        }

        public services.rennomex.com.entity.agentnet.v2._0.BOPSDocumentsListResponse GetBOPSDocumentsList(string LoginId, string Password, int OrderId, bool bAllDocs) {
            return base.Channel.GetBOPSDocumentsList(LoginId, Password, OrderId, bAllDocs);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetTypeDataItemsResponse GetSecondPartyOfficeLicenseStateByPropertyStateCode(string LoginId, string Password, string StateCode, string SecondPartyRole) {
            return base.Channel.GetSecondPartyOfficeLicenseStateByPropertyStateCode(LoginId, Password, StateCode, SecondPartyRole);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetSpecialMessageResponse GetSpecialMessage(string LoginId, string Password, string MessageType) {
            return base.Channel.GetSpecialMessage(LoginId, Password, MessageType);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetServiceOrderDisclaimerResponse GetServiceOrderDisclaimer(string LoginId, string Password, string MessageType, string ProductId, string ProductName, string FileId, string OrderNumber, string IsRequestUpdate) {
            return base.Channel.GetServiceOrderDisclaimer(LoginId, Password, MessageType, ProductId, ProductName, FileId, OrderNumber, IsRequestUpdate);
        }

        public services.rennomex.com.entity.agentnet.v2._0.BOPSOrderUpdateDetailResponse GetBOPSOrderUpdateDetails(string LoginId, string Password, int OrderId) {
            return base.Channel.GetBOPSOrderUpdateDetails(LoginId, Password, OrderId);
        }

        public services.rennomex.com.entity.agentnet.v2._0.PolicyImageResponse GetPolicyImages(string LoginId, string Password, string ImageType, System.Nullable<System.DateTime> DateFrom, System.Nullable<System.DateTime> DateTo, string SearchValue) {
            return base.Channel.GetPolicyImages(LoginId, Password, ImageType, DateFrom, DateTo, SearchValue);
        }

        public www.mismo.org.residential._2009.schemas.v32.MESSAGE DownloadPolicyImage(string LoginId, string Password, string ImageType, string ImageName) {
            return base.Channel.DownloadPolicyImage(LoginId, Password, ImageType, ImageName);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetStatusResponse UploadPolicyImage(string LoginId, string Password, string ImageType, byte[] ImageData) {
            return base.Channel.UploadPolicyImage(LoginId, Password, ImageType, ImageData);
        }

        public services.rennomex.com.entity.agentnet.v2._0.AgentNetStatusResponse DeletePolicyImage(string LoginId, string Password, string ImageName) {
            return base.Channel.DeletePolicyImage(LoginId, Password, ImageName);
        }
    }
}
