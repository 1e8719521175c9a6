/*
 * Carries the priced result for one product: its identity, rate fields, override details, policy
 * numbers, nested line items, questions, fees and type data, and policy compliance date fields. It
 * has no behavior, and each member is serialized under its own name by XmlSerializer and by
 * DataContractSerializer. Every member of AGENTNET_PRODUCT_PRICING_REQUEST except PolicyCategory
 * has a member here with the same name and type.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_PRICING_REPONSE", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_PRICING_REPONSE : BaseDataContract
	{

	/// <summary>
	/// This flag is separate from the IsSimultaniousPrice member on
	/// AGENTNET_PRODUCT_PRICING_RESPONSES, and nothing here keeps the two in step.
	/// </summary>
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
	public System.String ProductResponseId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String RateType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Decimal LiabilityAmount{ get; set;}


	/// <summary>
	/// EffectiveDate is a non-nullable DateTime, so it is always written, and an absent element
	/// reads back as DateTime.MinValue.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.DateTime EffectiveDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsExtendedCoverage{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StatisticalCode{ get; set;}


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
	public System.String AgentNetProductServiceId{ get; set;}


	/// <summary>
	/// The nested containers are single objects whose arrays hold the items, and a null container
	/// is left out of XmlSerializer output.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_PRODUCT_LINEITEM_DETAILS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILS{ get; set;}


	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTIONS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS{ get; set;}


	[XmlElement(ElementName="AGENTNET_RATE_FEES", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_RATE_FEES AGENTNET_RATE_FEES{ get; set;}


	[XmlElement(ElementName="AGENTNET_TYPE_DATAS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsDisplayTRIDAmount{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String LinkedProductServiceId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String PolicySequence{ get; set;}


	/// <summary>
	/// PolicyComplianceDate is also non-nullable. The two Boolean members after it are separate
	/// fields, and nothing in this class ties them to it.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.DateTime PolicyComplianceDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsPolicyComplianceDateAvailable{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsPolicyComplianceDateNull{ get; set;}



	public AGENTNET_PRODUCT_PRICING_REPONSE()
	{
	}
}
}
