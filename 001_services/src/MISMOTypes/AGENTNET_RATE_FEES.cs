/*
 * Wraps a list of rate fee entries.
 */
namespace services.rennomex.com.entity.agentnet.v2._0
{
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_RATE_FEES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_RATE_FEES : BaseDataContract
	{

	/// <summary>
	/// Under XmlSerializer the fees are written as repeated AGENTNET_RATE_FEE elements with no
	/// wrapper, and a null array writes nothing.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_RATE_FEE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_RATE_FEE[] AGENTNET_RATE_FEE{ get; set;}



	public AGENTNET_RATE_FEES()
	{
	}
}
}
