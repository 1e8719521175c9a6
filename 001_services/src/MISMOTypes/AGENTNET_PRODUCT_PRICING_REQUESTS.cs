/*
 * Groups a batch of product pricing requests with batch-level fields: a rate effective date, two
 * flags, name-value pairs and policy compliance date fields. It holds data only.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_PRICING_REQUESTS", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_PRICING_REQUESTS : BaseDataContract
	{

	/// <summary>
	/// Each request is written as a repeated AGENTNET_PRODUCT_PRICING_REQUEST element in the given
	/// namespace, with no wrapper element.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_PRODUCT_PRICING_REQUEST", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_PRODUCT_PRICING_REQUEST[] AGENTNET_PRODUCT_PRICING_REQUEST{ get; set;}


	/// <summary>
	/// RateEffectiveDate and PolicyComplianceDate are non-nullable DateTimes, so they always
	/// serialize, and a missing element reads back as DateTime.MinValue.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.DateTime RateEffectiveDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsSimultaniousPrice{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsAutoReportOnHold{ get; set;}


	[XmlElement(ElementName="AGENTNET_NAME_VALUES", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.DateTime PolicyComplianceDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsPolicyComplianceDateNull{ get; set;}



	public AGENTNET_PRODUCT_PRICING_REQUESTS()
	{
	}
}
}
