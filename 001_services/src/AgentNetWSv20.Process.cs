/// <summary>
/// Agent net process service v2.0
/// </summary>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
[System.ServiceModel.ServiceContractAttribute(Namespace="http://services.rennomex.com/process/fullfillment/agentnet/v2.0", ConfigurationName="IAgentNetWSProcessV20")]
public interface IAgentNetWSProcessV20 {
    
    [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/process/fullfillment/agentnet/v2.0/IAgentNetWSProcessV20/Pr" +
        "ocessRequest", ReplyAction="http://services.rennomex.com/process/fullfillment/agentnet/v2.0/IAgentNetWSProcessV20/Pr" +
        "ocessRequestResponse")]
    www.mismo.org.residential._2009.schemas.v32.MESSAGE ProcessRequest(www.mismo.org.residential._2009.schemas.v32.MESSAGE message);
    
    [System.ServiceModel.OperationContractAttribute(Action="http://services.rennomex.com/process/fullfillment/agentnet/v2.0/IAgentNetWSProcessV20/Pr" +
        "ocessRequestWithLogin", ReplyAction="http://services.rennomex.com/process/fullfillment/agentnet/v2.0/IAgentNetWSProcessV20/Pr" +
        "ocessRequestWithLoginResponse")]
    www.mismo.org.residential._2009.schemas.v32.MESSAGE ProcessRequestWithLogin(string LoginId, string Password, www.mismo.org.residential._2009.schemas.v32.MESSAGE message);
}
