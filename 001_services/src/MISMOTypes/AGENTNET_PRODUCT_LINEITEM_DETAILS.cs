/*
 * Wraps the line items of one product for serialization.
 */
namespace services.rennomex.com.entity.agentnet.v2._0
{
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_LINEITEM_DETAILS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_LINEITEM_DETAILS : BaseDataContract
	{

	/// <summary>
	/// Each item is written as a repeated AGENTNET_PRODUCT_LINEITEM_DETAIL element, and a null or
	/// empty array produces no elements at all.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_PRODUCT_LINEITEM_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_PRODUCT_LINEITEM_DETAIL[] AGENTNET_PRODUCT_LINEITEM_DETAIL{ get; set;}



	public AGENTNET_PRODUCT_LINEITEM_DETAILS()
	{
	}
}
}
