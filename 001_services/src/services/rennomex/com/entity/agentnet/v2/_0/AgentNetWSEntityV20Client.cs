namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Diagnostics;
    using System.ServiceModel;
    using System.CodeDom.Compiler;
    
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    public partial class AgentNetWSEntityV20Client : System.ServiceModel.ClientBase<IAgentNetWSEntityV20>, IAgentNetWSEntityV20 {
        
        public AgentNetWSEntityV20Client() {
        }
        
        public AgentNetWSEntityV20Client(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public AgentNetWSEntityV20Client(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public AgentNetWSEntityV20Client(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public AgentNetWSEntityV20Client(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public PartiesResponse GetParties(string LoginId, string Password, string PartyType, string[] searchParam) {
            return base.Channel.GetParties(LoginId, Password, PartyType, searchParam);
        }
        
        public AccountsResponse GetAccounts(string LoginId, string Password, string FirmLocationID, string FirmId) {
            return base.Channel.GetAccounts(LoginId, Password, FirmLocationID, FirmId);
        }
        
        public AgentNetTypeDataItemsResponse GetUnderwriters(string LoginId, string Password, string[] param) {
            return base.Channel.GetUnderwriters(LoginId, Password, param);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLs(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetCreatedCPLs(LoginId, Password, FileNumber, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLsByFileId(string LoginId, string Password, string FileId, string OfficeId) {
            return base.Channel.GetCreatedCPLsByFileId(LoginId, Password, FileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId) {
            return base.Channel.GetCreatedCPLsByClientFileId(LoginId, Password, ClientFileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJackets(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetCreatedJackets(LoginId, Password, FileNumber, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsByFileId(string LoginId, string Password, string FileId, string OfficeId) {
            return base.Channel.GetCreatedJacketsByFileId(LoginId, Password, FileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId) {
            return base.Channel.GetCreatedJacketsByClientFileId(LoginId, Password, ClientFileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetLastResponse(string LoginId, string Password, string CleintRequestID) {
            return base.Channel.GetLastResponse(LoginId, Password, CleintRequestID);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetFileStatusByFileNumber(LoginId, Password, FileNumber, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByFileID(string LoginId, string Password, string FileId, string OfficeId) {
            return base.Channel.GetFileStatusByFileID(LoginId, Password, FileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByClientFileID(string LoginId, string Password, string ClientFileId, string OfficeId) {
            return base.Channel.GetFileStatusByClientFileID(LoginId, Password, ClientFileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetPreviousFileDataByFileNumber(LoginId, Password, FileNumber, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByFileID(string LoginId, string Password, string FileId, string OfficeId) {
            return base.Channel.GetPreviousFileDataByFileID(LoginId, Password, FileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByClientFileID(string LoginId, string Password, string ClientFileId, string OfficeId) {
            return base.Channel.GetPreviousFileDataByClientFileID(LoginId, Password, ClientFileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByFileId(string LoginId, string Password, string FileId) {
            return base.Channel.GetCreatedJacketsAndCPLsByFileId(LoginId, Password, FileId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetCreatedJacketsAndCPLsByFileNumber(LoginId, Password, FileNumber, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId) {
            return base.Channel.GetCreatedJacketsAndCPLsByClientFileId(LoginId, Password, ClientFileId, OfficeId);
        }
        
        public www.mismo.org.residential._2009.schemas.v32.MESSAGE GetBOProductDetailsByFileId(string LoginId, string Password, string FileNumber, string OfficeId) {
            return base.Channel.GetBOProductDetailsByFileId(LoginId, Password, FileNumber, OfficeId);
        }
    }
}
