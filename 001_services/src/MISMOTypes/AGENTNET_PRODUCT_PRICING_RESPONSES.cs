/*
 * Groups the pricing results for a batch, one AGENTNET_PRODUCT_PRICING_REPONSE per product. It
 * repeats the batch-level fields of AGENTNET_PRODUCT_PRICING_REQUESTS except the policy compliance
 * ones, and adds calculation notes and a document object.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_PRICING_RESPONSES", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_PRICING_RESPONSES : BaseDataContract
	{

	/// <summary>
	/// The element name and the property name both keep the REPONSE spelling, so XML input must use
	/// that spelling to bind.
	/// </summary>
	[XmlElement(ElementName="AGENTNET_PRODUCT_PRICING_REPONSE", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_PRODUCT_PRICING_REPONSE[] AGENTNET_PRODUCT_PRICING_REPONSE{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.DateTime RateEffectiveDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsSimultaniousPrice{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsAutoReportOnHold{ get; set;}


	[XmlElement(ElementName="AGENTNET_CALCULATION_NOTES", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_CALCULATION_NOTES AGENTNET_CALCULATION_NOTES{ get; set;}


	/// <summary>
	/// DOCUMENT is the only member placed in an XML namespace different from the rest of this
	/// class, so input must use that namespace for the element to bind.
	/// </summary>
	[XmlElement(ElementName="DOCUMENT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
	[DataMember()]
	public FOREIGN_OBJECT DOCUMENT{ get; set;}


	[XmlElement(ElementName="AGENTNET_NAME_VALUES", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES{ get; set;}



	public AGENTNET_PRODUCT_PRICING_RESPONSES()
	{
	}
}
}
