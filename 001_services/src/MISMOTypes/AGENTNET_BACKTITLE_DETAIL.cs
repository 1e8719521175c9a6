/*
 * Describes one back-title search record: order and document references, owner and policy numbers,
 * a property address and a few flags. The class holds data only, and each member is serialized as
 * an element named after its property. All but two members are strings, so dates and numbers pass
 * through as unparsed text.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_BACKTITLE_DETAIL", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_BACKTITLE_DETAIL : BaseDataContract
	{

	[XmlElement()]
	[DataMember()]
	public System.String FileServiceBackTitleSearchId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String OrderId{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String DocumentType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String DocumentNumber{ get; set;}


	/// <summary>
	/// DocumentEffectiveDate is a string, not a DateTime, so its format is whatever the sender
	/// supplied.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.String DocumentEffectiveDate{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String OwnerNames{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String OwnerPolicyNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String LoanPolicyNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String UnitLotNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String CondoSubdivision{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StreetNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StreetName{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String CityName{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String StateCode{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String PostalCode{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String CountyName{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AdhocUId{ get; set;}


	/// <summary>
	/// Booleans are value types, so XmlSerializer always writes them, and an absent element reads
	/// back as false. A false value therefore cannot be told apart from a missing one.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.Boolean HasLegalDescription{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.Boolean IsDocRestricted{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String CartridgeNumber{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String CartridgeBlip{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String FastOrderNumber{ get; set;}



	public AGENTNET_BACKTITLE_DETAIL()
	{
	}
}
}
