namespace services.rennomex.com.entity.agentnet.v2._0 {
    /// <summary>
    /// Agent net entity service v2.0
    /// </summary>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://services.rennomex.com/entity/agentnet/v2.0", ConfigurationName="IAgentNetWSEntityV20")]
    public interface IAgentNetWSEntityV20 {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetParties", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPartiesRespons" +
            "e")]
        PartiesResponse GetParties(string LoginId, string Password, string PartyType, string[] searchParam);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetAccounts", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetAccountsRespons" +
            "e")]
        AccountsResponse GetAccounts(string LoginId, string Password, string FirmLocationID, string FirmId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetUnderwrit" +
            "ers", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetUnderwriters" +
            "Response")]
        AgentNetTypeDataItemsResponse GetUnderwriters(string LoginId, string Password, string[] param);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCP" +
            "Ls", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCPLsRe" +
            "sponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLs(string LoginId, string Password, string FileNumber, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCP" +
            "LsByFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCPLs" +
            "ByFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLsByFileId(string LoginId, string Password, string FileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCP" +
            "LsByClientFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedCPLs" +
            "ByClientFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedCPLsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "ckets", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJacket" +
            "sResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJackets(string LoginId, string Password, string FileNumber, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "cketsByFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJac" +
            "ketsByFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsByFileId(string LoginId, string Password, string FileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "cketsByClientFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJac" +
            "ketsByClientFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetLastRespo" +
            "nse", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetLastResponse" +
            "Response")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetLastResponse(string LoginId, string Password, string CleintRequestID);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatu" +
            "sByFileNumber", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatusBy" +
            "FileNumberResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatu" +
            "sByFileID", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatusBy" +
            "FileIDResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByFileID(string LoginId, string Password, string FileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatu" +
            "sByClientFileID", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetFileStatusBy" +
            "ClientFileIDResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetFileStatusByClientFileID(string LoginId, string Password, string ClientFileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPrevious" +
            "FileDataByFileNumber", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPreviousFileD" +
            "ataByFileNumberResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPrevious" +
            "FileDataByFileID", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPreviousFileD" +
            "ataByFileIDResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByFileID(string LoginId, string Password, string FileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPrevious" +
            "FileDataByClientFileID", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetPreviousFileD" +
            "ataByClientFileIDResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetPreviousFileDataByClientFileID(string LoginId, string Password, string ClientFileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "cketsAndCPLsByFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJac" +
            "ketsAndCPLsByFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByFileId(string LoginId, string Password, string FileId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "cketsAndCPLsByFileNumber", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJac" +
            "ketsAndCPLsByFileNumberResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByFileNumber(string LoginId, string Password, string FileNumber, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJa" +
            "cketsAndCPLsByClientFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetCreatedJac" +
            "ketsAndCPLsByClientFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetCreatedJacketsAndCPLsByClientFileId(string LoginId, string Password, string ClientFileId, string OfficeId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetBOProduc" +
            "tDetailsByFileId", ReplyAction="http://services.rennomex.com/entity/agentnet/v2.0/IAgentNetWSEntityV20/GetBOProductD" +
            "etailsByFileIdResponse")]
        www.mismo.org.residential._2009.schemas.v32.MESSAGE GetBOProductDetailsByFileId(string LoginId, string Password, string FileNumber, string OfficeId); 
    }
}
