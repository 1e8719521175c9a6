/*
 * Describes one line item of a priced product: its identity, override settings, amounts and
 * display flag, plus nested question, fee and type-data containers. It holds data only. The nested
 * containers are separate objects that stay null unless set, and a null container is left out of
 * XmlSerializer output.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_PRODUCT_LINEITEM_DETAIL", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_LINEITEM_DETAIL : BaseDataContract
	{

	[XmlElement()]
	[DataMember()]
	public System.String LineItemID{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String LineItemType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String LineItemDescr{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsOverride{ get; set;}


	/// <summary>
	/// OverrideAmount and MiscEndorsmentAmount are non-nullable decimals, so they are always
	/// serialized and read back as 0 when the element is missing, whatever IsOverride holds.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.Decimal OverrideAmount{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String OverrideReason{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StatisticalCode{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Decimal MiscEndorsmentAmount{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsDisplayTRIDAmount{ get; set;}


	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTIONS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS{ get; set;}


	[XmlElement(ElementName="AGENTNET_RATE_FEES", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_RATE_FEES AGENTNET_RATE_FEES{ get; set;}


	[XmlElement(ElementName="AGENTNET_TYPE_DATAS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS{ get; set;}



	public AGENTNET_PRODUCT_LINEITEM_DETAIL()
	{
	}
}
}
