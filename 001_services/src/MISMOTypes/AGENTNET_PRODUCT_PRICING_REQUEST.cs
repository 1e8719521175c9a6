/*
 * Describes one product to be priced: its identity, rate type, liability amount, effective date,
 * coverage and override options, prior and linked policy references, and nested line items and
 * questions. A batch of these travels in AGENTNET_PRODUCT_PRICING_REQUESTS. The class holds data
 * only, and both serializers it supports map each member to an element of the same name.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_PRICING_REQUEST", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_PRICING_REQUEST : BaseDataContract
	{

	[XmlElement()]
	[DataMember()]
	public System.Boolean IsSimultaniousPrice{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String ProductID{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String ProductName{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String ProductType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AgentNetProductServiceId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String RateType{ get; set;}


	/// <summary>
	/// LiabilityAmount is a decimal, so it is always serialized and is 0 when it is not set or is
	/// missing from input.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.Decimal LiabilityAmount{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.DateTime EffectiveDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsExtendedCoverage{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StatisticalCode{ get; set;}


	/// <summary>
	/// IsOverride, OverrideAmount and OverrideReason are independent fields, and nothing here
	/// requires an amount or a reason when the flag is true.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.Boolean IsOverride{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Decimal OverrideAmount{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String OverrideReason{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String PriorPolicyNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String NonEJacketPolicyNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String LinkedProductServiceId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String PolicySequence{ get; set;}


	/// <summary>
	/// PolicyCategory is the only member here with no same-named counterpart in
	/// AGENTNET_PRODUCT_PRICING_REPONSE.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.String PolicyCategory{ get; set;}


	[XmlElement(ElementName="AGENTNET_PRODUCT_LINEITEM_DETAILS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILS{ get; set;}


	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTIONS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS{ get; set;}



	public AGENTNET_PRODUCT_PRICING_REQUEST()
	{
	}
}
}
