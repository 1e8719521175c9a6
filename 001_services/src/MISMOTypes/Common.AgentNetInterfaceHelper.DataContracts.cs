using System;
using System.Linq;
using System.Runtime;
using System.Runtime.Serialization;
using System.Xml.Serialization;
using System.ServiceModel;

namespace services.rennomex.com.entity.agentnet.v2._0 {
	#region data contracts from latest service version namespace

	#region agentnetservicev2 v2.0

	#region AGENTNET_PRODUCT_UNDERWRITING_RESPONSE

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_UNDERWRITING_RESPONSE: the copy in services/.../v2/_0/AGENTNET_PRODUCT_UNDERWRITING_RESPONSE.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_UNDERWRITING_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_UNDERWRITING_RESPONSE : BaseDataContract
	{
		[DataMember][XmlElement("RequestId", IsNullable=false)]
		public int RequestId { get; set; }
		
		[DataMember][XmlElement("RequestName", IsNullable=false)]
		public string RequestName { get; set; }
		
		[DataMember][XmlElement("RequestStatus", IsNullable=false)]
		public string RequestStatus { get; set; }
		
		/// <summary>
		/// A non-nullable DateTime cannot express absence. If the element is missing, the value
		/// stays DateTime.MinValue, so treat MinValue as "not supplied".
		/// </summary>
		[DataMember][XmlElement("UWBSubmittedDate", IsNullable=false)]
		public System.DateTime UWBSubmittedDate { get; set; }
		
		/// <summary>
		/// This value stays DateTime.MinValue when the element is absent, same as UWBSubmittedDate.
		/// </summary>
		[DataMember][XmlElement("UWBClosingDate", IsNullable=false)]
		public System.DateTime UWBClosingDate { get; set; }
		
		/// <summary>
		/// This value stays DateTime.MinValue when the element is absent, same as UWBSubmittedDate.
		/// </summary>
		[DataMember][XmlElement("UWBModifiedDate", IsNullable=false)]
		public System.DateTime UWBModifiedDate { get; set; }
		
		/// <summary>
		/// Liability travels both as free text here and as a decimal below. Nothing here keeps the
		/// two in step, so the sender must fill both.
		/// </summary>
		[DataMember][XmlElement("Liability", IsNullable=false)]
		public string Liability { get; set; }
		
		/// <summary>
		/// This stays 0 when the element is absent, which is indistinguishable from a real zero
		/// liability.
		/// </summary>
		[DataMember][XmlElement("LiabilityDecimal", IsNullable=false)]
		public decimal LiabilityDecimal { get; set; }
		
		[DataMember][XmlElement("ThirdPartyToken", IsNullable=false)]
		public string ThirdPartyToken { get; set; }
		
		[DataMember][XmlElement("AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS", IsNullable=false)]
		public AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_UNDERWRITING_FILEINFO

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_UNDERWRITING_FILEINFO: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_UNDERWRITING_FILEINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_UNDERWRITING_FILEINFO : BaseDataContract
	{
		/// <summary>
		/// Integer ids default to 0 when their elements are absent, so 0 should be read as "not
		/// supplied" rather than as a real id.
		/// </summary>
		[DataMember][XmlElement("FileId", IsNullable=false)]
		public int FileId { get; set; }
		
		[DataMember][XmlElement("FileServiceId", IsNullable=false)]
		public int FileServiceId { get; set; }
		
		[DataMember][XmlElement("FileNumber", IsNullable=false)]
		public string FileNumber { get; set; }
		
		[DataMember][XmlElement("OfficeId", IsNullable=false)]
		public int OfficeId { get; set; }
		
		[DataMember][XmlElement("OfficeName", IsNullable=false)]
		public string OfficeName { get; set; }
		
		[DataMember][XmlElement("FileStatus", IsNullable=false)]
		public string FileStatus { get; set; }
		
		/// <summary>
		/// OpenDate is carried as a string, unlike the DateTime fields on the response. It is not
		/// parsed here, so its format is whatever the service sends.
		/// </summary>
		[DataMember][XmlElement("OpenDate", IsNullable=false)]
		public string OpenDate { get; set; }
		
		[DataMember][XmlElement("PropertyAddress", IsNullable=false)]
		public string PropertyAddress { get; set; }
		
		[DataMember][XmlElement("Risk", IsNullable=false)]
		public string Risk { get; set; }
		
		/// <summary>
		/// The element names sourceFileTypeId and sourceFileType are lower camel case on the wire.
		/// The XmlElement name must match exactly, because XML names are case sensitive.
		/// </summary>
		[DataMember][XmlElement("sourceFileTypeId", IsNullable=false)]
		public int sourceFileTypeId { get; set; }
		
		[DataMember][XmlElement("sourceFileType", IsNullable=false)]
		public string sourceFileType { get; set; }
		
		/// <summary>
		/// These flags default to false when their elements are absent.
		/// </summary>
		[DataMember][XmlElement("IsMasterFile", IsNullable=false)]
		public bool IsMasterFile { get; set; }
		
		[DataMember][XmlElement("IsMechanicLien", IsNullable=false)]
		public bool IsMechanicLien { get; set; }
		
		[DataMember][XmlElement("UWBFileId", IsNullable=false)]
		public int UWBFileId { get; set; }
		
		[DataMember][XmlElement("FirmId", IsNullable=false)]
		public int FirmId { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_UNDERWRITING_FILEINFOS

	[DataContract(Name="AGENTNET_PRODUCT_UNDERWRITING_FILEINFOS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_UNDERWRITING_FILEINFOS : BaseDataContract
	{
		/// <summary>
		/// Because this is an array with XmlElement and no XmlArray, XmlSerializer writes each file
		/// info as a repeated sibling element with no wrapper element. An empty array and a null
		/// array both produce no elements, so a reader cannot tell them apart.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PRODUCT_UNDERWRITING_FILEINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PRODUCT_UNDERWRITING_FILEINFO[] AGENTNET_PRODUCT_UNDERWRITING_FILEINFO { get; set; }
	}

	#endregion
	#region AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO : BaseDataContract
	{
		[DataMember][XmlElement("TransactionDocumentId", IsNullable=false)]
		public int TransactionDocumentId { get; set; }
		
		[DataMember][XmlElement("TransactionId", IsNullable=false)]
		public int TransactionId { get; set; }
		
		[DataMember][XmlElement("DocumentTypeCdId", IsNullable=false)]
		public int DocumentTypeCdId { get; set; }
		
		[DataMember][XmlElement("DocumentTypeName", IsNullable=false)]
		public string DocumentTypeName { get; set; }
		
		[DataMember][XmlElement("DocumentSourceTypeCdId", IsNullable=false)]
		public int DocumentSourceTypeCdId { get; set; }
		
		[DataMember][XmlElement("DocumentName", IsNullable=false)]
		public string DocumentName { get; set; }
		
		[DataMember][XmlElement("DocumentDescription", IsNullable=false)]
		public string DocumentDescription { get; set; }
		
		/// <summary>
		/// CreatedDate and ModifiedDate are DateTime.MinValue when absent.
		/// </summary>
		[DataMember][XmlElement("CreatedDate", IsNullable=false)]
		public System.DateTime CreatedDate { get; set; }
		
		[DataMember][XmlElement("ModifiedByUserName", IsNullable=false)]
		public string ModifiedByUserName { get; set; }
		
		[DataMember][XmlElement("ModifiedDate", IsNullable=false)]
		public System.DateTime ModifiedDate { get; set; }
		
		/// <summary>
		/// DocumentSize is text, not a number, so callers must parse it before doing any
		/// arithmetic.
		/// </summary>
		[DataMember][XmlElement("DocumentSize", IsNullable=false)]
		public string DocumentSize { get; set; }
		
		[DataMember][XmlElement("FileExtension", IsNullable=false)]
		public string FileExtension { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS

	[DataContract(Name="AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS : BaseDataContract
	{
		/// <summary>
		/// Each document info is written as a repeated flat element in the v2.0 namespace. A
		/// document list without entries comes back as null, not an empty array, so callers must
		/// null-check before iterating.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO[] AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO { get; set; }
	}

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_REQUEST

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_RECORDING_FEES_REQUEST: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_REQUEST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_REQUEST : BaseDataContract
	{
		/// <summary>
		/// Both flags go out as false unless they are set explicitly. A bool property cannot be
		/// left off the message.
		/// </summary>
		[DataMember][XmlElement("IsSecondLevelRequest", IsNullable=false)]
		public bool IsSecondLevelRequest { get; set; }
		
		[DataMember][XmlElement("Is_CostType_RecordingFees", IsNullable=false)]
		public bool Is_CostType_RecordingFees { get; set; }
		
		/// <summary>
		/// RecordingCost and the fee totals are strings, not decimals. Parsing them, and handling
		/// their culture and currency formatting, is left to the caller.
		/// </summary>
		[DataMember][XmlElement("RecordingCost", IsNullable=false)]
		public string RecordingCost { get; set; }
		
		[DataMember][XmlElement("PropertyState", IsNullable=false)]
		public string PropertyState { get; set; }
		
		[DataMember][XmlElement("PropertyCounty", IsNullable=false)]
		public string PropertyCounty { get; set; }
		
		[DataMember][XmlElement("PropertyCity", IsNullable=false)]
		public string PropertyCity { get; set; }
		
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO : BaseDataContract
	{
		[DataMember][XmlElement("RecordingDocumentName", IsNullable=false)]
		public string RecordingDocumentName { get; set; }
		
		/// <summary>
		/// EstNoOfPages is sent as 0 when it is not set, because an int always serializes.
		/// </summary>
		[DataMember][XmlElement("EstNoOfPages", IsNullable=false)]
		public int EstNoOfPages { get; set; }
		
		/// <summary>
		/// ConsiderationAmount is free text and is not validated here.
		/// </summary>
		[DataMember][XmlElement("ConsiderationAmount", IsNullable=false)]
		public string ConsiderationAmount { get; set; }
		
		[DataMember][XmlElement("AGENTNET_ADDITIONAL_QUESTIONS", IsNullable=false)]
		public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS { get; set; }
		
		[DataMember][XmlElement("AGENTNET_TYPE_DATAS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS

	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS : BaseDataContract
	{
		/// <summary>
		/// The same flat repeated-element shape is used whether this list rides on the fee request
		/// or on the fee response.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO[] AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO { get; set; }
	}

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE : BaseDataContract
	{
		[DataMember][XmlElement("Phone", IsNullable=false)]
		public string Phone { get; set; }
		
		[DataMember][XmlElement("Fax", IsNullable=false)]
		public string Fax { get; set; }
		
		[DataMember][XmlElement("Website", IsNullable=false)]
		public string Website { get; set; }
		
		[DataMember][XmlElement("BusinessHours", IsNullable=false)]
		public string BusinessHours { get; set; }
		
		/// <summary>
		/// Total, TotalBuyer and TotalSeller are text. Nothing here checks that buyer plus seller
		/// equals Total.
		/// </summary>
		[DataMember][XmlElement("Total", IsNullable=false)]
		public string Total { get; set; }
		
		[DataMember][XmlElement("TotalBuyer", IsNullable=false)]
		public string TotalBuyer { get; set; }
		
		[DataMember][XmlElement("TotalSeller", IsNullable=false)]
		public string TotalSeller { get; set; }
		
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS { get; set; }
		
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES { get; set; }
		
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_COSTS", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_COSTS AGENTNET_PRODUCT_RECORDING_FEES_COSTS { get; set; }
		
		/// <summary>
		/// This element lives in the MISMO v3.2 namespace rather than the v2.0 namespace used by
		/// the other members. Changing the namespace makes XmlSerializer skip the element on read.
		/// </summary>
		[DataMember][XmlElement("DOCUMENT", Namespace="http://www.mismo.org/residential/2009/schemas/v32", IsNullable=false)]
		public FOREIGN_OBJECT DOCUMENT { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS : BaseDataContract
	{
		[DataMember][XmlElement("Address1", IsNullable=false)]
		public string Address1 { get; set; }
		
		[DataMember][XmlElement("Address2", IsNullable=false)]
		public string Address2 { get; set; }
		
		[DataMember][XmlElement("City", IsNullable=false)]
		public string City { get; set; }
		
		[DataMember][XmlElement("State", IsNullable=false)]
		public string State { get; set; }
		
		[DataMember][XmlElement("Type", IsNullable=false)]
		public string Type { get; set; }
		
		[DataMember][XmlElement("Zip", IsNullable=false)]
		public string Zip { get; set; }
		
		[DataMember][XmlElement("Attention", IsNullable=false)]
		public string Attention { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES

	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES : BaseDataContract
	{
		/// <summary>
		/// Office addresses are written as repeated flat elements. Their order on the wire is the
		/// array order, and nothing here sorts them.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS[] AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS { get; set; }
	}

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_COST

#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_RECORDING_FEES_COST: the copy in services/.../v2/_0/AgentNetInterface.v2.0.cs is built
	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_COST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_COST : BaseDataContract
	{
		[DataMember][XmlElement("DocumentName", IsNullable=false)]
		public string DocumentName { get; set; }
		
		[DataMember][XmlElement("DocumentKey", IsNullable=false)]
		public string DocumentKey { get; set; }
		
		/// <summary>
		/// Amounts are text. DocumentAmountBuyer and DocumentAmountSeller are not reconciled with
		/// DocumentAmount in this type.
		/// </summary>
		[DataMember][XmlElement("DocumentAmount", IsNullable=false)]
		public string DocumentAmount { get; set; }
		
		[DataMember][XmlElement("DocumentAmountBuyer", IsNullable=false)]
		public string DocumentAmountBuyer { get; set; }
		
		[DataMember][XmlElement("DocumentAmountSeller", IsNullable=false)]
		public string DocumentAmountSeller { get; set; }
		
		[DataMember][XmlElement("DocumentPayableTo", IsNullable=false)]
		public string DocumentPayableTo { get; set; }
		
		[DataMember][XmlElement("DocumentCostType", IsNullable=false)]
		public string DocumentCostType { get; set; }
		
		[DataMember][XmlElement("DocumentTaxAssessedBy", IsNullable=false)]
		public string DocumentTaxAssessedBy { get; set; }
		
		/// <summary>
		/// QuestionList and Notes share the AGENTNET_TYPE_DATAS shape. Only the element name tells
		/// them apart on the wire.
		/// </summary>
		[DataMember][XmlElement("QuestionList", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_TYPE_DATAS QuestionList { get; set; }
		
		[DataMember][XmlElement("Notes", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_TYPE_DATAS Notes { get; set; }
		
	}
#endif

	#endregion
	#region AGENTNET_PRODUCT_RECORDING_FEES_COSTS

	[DataContract(Name="AGENTNET_PRODUCT_RECORDING_FEES_COSTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PRODUCT_RECORDING_FEES_COSTS : BaseDataContract
	{
		/// <summary>
		/// Each cost is written as a repeated flat element. Nothing in this type ties a cost to a
		/// document info entry, so any pairing by DocumentKey or DocumentName has to be done by the
		/// caller.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PRODUCT_RECORDING_FEES_COST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PRODUCT_RECORDING_FEES_COST[] AGENTNET_PRODUCT_RECORDING_FEES_COST { get; set; }
	}

	#endregion
	#region AGENTNET_SDN_SEARCH_RESPONSES

	[DataContract(Name="AGENTNET_SDN_SEARCH_RESPONSES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_SDN_SEARCH_RESPONSES : BaseDataContract
	{
		/// <summary>
		/// Search results are written as repeated flat elements in the v2.0 namespace. Having no
		/// results and having a missing list look the same once deserialized.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_SDN_SEARCH_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_SDN_SEARCH_RESPONSE[] AGENTNET_SDN_SEARCH_RESPONSE { get; set; }
	}

	#endregion
	#region AGENTNET_SDN_SEARCH_RESPONSE

	[DataContract(Name="AGENTNET_SDN_SEARCH_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_SDN_SEARCH_RESPONSE : BaseDataContract
	{
		[DataMember][XmlElement("Name", IsNullable=false)]
		public string Name { get; set; }
		
		/// <summary>
		/// SearchDate is carried as a string, so no date parsing happens at this layer.
		/// </summary>
		[DataMember][XmlElement("SearchDate", IsNullable=false)]
		public string SearchDate { get; set; }
		
		[DataMember][XmlElement("Result", IsNullable=false)]
		public string Result { get; set; }
		
	}

	#endregion
	#region AGENTNET_PARTIES

	[DataContract(Name="AGENTNET_PARTIES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public partial class AGENTNET_PARTIES
	{
		/// <summary>
		/// Parties are written as repeated flat AGENTNET_PARTY elements in the v2.0 namespace.
		/// </summary>
		[DataMember][XmlElement("AGENTNET_PARTY", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_PARTY[] AGENTNET_PARTY { get; set; }
	}

	#endregion
	#region AGENTNET_PARTY

	[DataContract(Name="AGENTNET_PARTY", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AGENTNET_PARTY : BaseDataContract
	{
		/// <summary>
		/// PartyId is a string here, although the other ids in these contracts are ints.
		/// </summary>
		[DataMember][XmlElement("PartyId", IsNullable=false)]
		public string PartyId { get; set; }
		
		[DataMember][XmlElement("PartyName", IsNullable=false)]
		public string PartyName { get; set; }
		
		[DataMember][XmlElement("AddressLineText", IsNullable=false)]
		public string AddressLineText { get; set; }
		
		[DataMember][XmlElement("AddressAdditionalLineText", IsNullable=false)]
		public string AddressAdditionalLineText { get; set; }
		
		[DataMember][XmlElement("CityName", IsNullable=false)]
		public string CityName { get; set; }
		
		[DataMember][XmlElement("StateCode", IsNullable=false)]
		public string StateCode { get; set; }
		
		[DataMember][XmlElement("PostalCode", IsNullable=false)]
		public string PostalCode { get; set; }
		
		/// <summary>
		/// PlusFourZipCode is kept apart from PostalCode, so a nine-digit ZIP has to be split
		/// before it is sent.
		/// </summary>
		[DataMember][XmlElement("PlusFourZipCode", IsNullable=false)]
		public string PlusFourZipCode { get; set; }
		
		[DataMember][XmlElement("CountyName", IsNullable=false)]
		public string CountyName { get; set; }
		
		[DataMember][XmlElement("CountryName", IsNullable=false)]
		public string CountryName { get; set; }
		
		[DataMember][XmlElement("AGENTNET_NAME_VALUES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0", IsNullable=false)]
		public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES { get; set; }
		
	}

	#endregion
	#region AgentNetTypeDataItemsResponse

	[DataContract(Name="AgentNetTypeDataItemsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetTypeDataItemsResponse : BaseResponse
	{
		/// <summary>
		/// These wrapper members have no XmlElement attribute. They use the property name as the
		/// member name, and under DataContractSerializer they are ordered alphabetically after any
		/// base members.
		/// </summary>
		[DataMember]
		public AGENTNET_TYPE_DATA[] AGENTNET_TYPE_DATA { get; set; }
	}
	#endregion
	#region AgentNetSpecialMessageResponse

	[DataContract(Name="AgentNetSpecialMessageResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetSpecialMessageResponse : BaseResponse
	{
		[DataMember]
		public AGENTNET_TYPE_DATA AGENTNET_TYPE_DATA { get; set; }
	}
	#endregion
	#region AgentNetMultiTypeDatasResponse

#if MISMOTYPES_REPEATS // AgentNetMultiTypeDatasResponse: the copy in services/.../v2/_0/AgentNetMultiTypeDatasResponse.cs is built
	[DataContract(Name="AgentNetMultiTypeDatasResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetMultiTypeDatasResponse : BaseResponse
	{
		[DataMember]
		public AGENTNET_TYPE_DATAS_MULTI AGENTNET_TYPE_DATAS_MULTI { get; set; }
	}
#endif
	#endregion
	#region AgentNetGetDataResponse

	[DataContract(Name="AgentNetGetDataResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetGetDataResponse : BaseResponse
	{
		[DataMember]
		public AGENTNET_GET_DATA_RESPONSE AGENTNET_GET_DATA_RESPONSE { get; set; }
	}
	#endregion
	#region AgentNetServiceOrderResponse

	/// <summary>
	/// The wire contract name is AgentNetServiceOrderResponse while the class is named
	/// ...DisclaimerResponse. Renaming either one changes how it matches the other side.
	/// </summary>
	[DataContract(Name="AgentNetServiceOrderResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetServiceOrderDisclaimerResponse : BaseResponse
	{
		/// <summary>
		/// The member is named AGENTNET_SERVICE_ORDER_GROUPS on the wire while its items are
		/// AGENTNET_SERVICE_ORDER_GROUP, so the collection name carries the plural.
		/// </summary>
		[DataMember]
		public AGENTNET_SERVICE_ORDER_GROUP[] AGENTNET_SERVICE_ORDER_GROUPS { get; set; }
	}
	#endregion
	#region SDNSearchResponse

	[DataContract(Name="SDNSearchResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class SDNSearchResponse : BaseResponse
	{
		[DataMember]
		public AGENTNET_SDN_SEARCH_RESPONSES AGENTNET_SDN_SEARCH_RESPONSES { get; set; }
	}
	#endregion
	#region AgentNetCPLDetailResponse

	[DataContract(Name="AgentNetCPLDetailResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
	public class AgentNetCPLDetailResponse : BaseResponse
	{
		[DataMember]
		public www.mismo.org.residential._2009.schemas.v32.SERVICE[] SERVICE { get; set; }
	}
	#endregion

	#endregion
	#endregion
}
