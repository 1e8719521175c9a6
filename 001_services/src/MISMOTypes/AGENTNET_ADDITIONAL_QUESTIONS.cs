/*
 * Wraps a list of questions so they serialize as one group.
 */
namespace services.rennomex.com.entity.agentnet.v2._0
{
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_ADDITIONAL_QUESTIONS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public partial class AGENTNET_ADDITIONAL_QUESTIONS : BaseDataContract
	{

	/// <summary>
	/// With XmlElement on an array, XmlSerializer writes each question as a repeated sibling
	/// element with no extra wrapper, and a null array writes nothing.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTION", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTION[] AGENTNET_ADDITIONAL_QUESTION{ get; set;}



	public AGENTNET_ADDITIONAL_QUESTIONS()
	{
	}
}
}
