/*
 * Wraps the answer options of one question.
 */
namespace services.rennomex.com.entity.agentnet.v2._0
{
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_ADDITIONAL_QUESTION_ANSWERS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_ADDITIONAL_QUESTION_ANSWERS : BaseDataContract
	{

	/// <summary>
	/// XmlSerializer emits one AGENTNET_ADDITIONAL_QUESTION_ANSWER element per array item directly
	/// under the parent, while DataContractSerializer nests the items inside a wrapper element
	/// named after the member.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTION_ANSWER", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTION_ANSWER[] AGENTNET_ADDITIONAL_QUESTION_ANSWER{ get; set;}



	public AGENTNET_ADDITIONAL_QUESTION_ANSWERS()
	{
	}
}
}
