/*
 * One answer option of a question, held as four text fields with no behavior;
 * AGENTNET_ADDITIONAL_QUESTION_ANSWERS collects these into an array.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_ADDITIONAL_QUESTION_ANSWER", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_ADDITIONAL_QUESTION_ANSWER : BaseDataContract
	{

	[XmlElement()]
	[DataMember()]
	public System.String AnswerID{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AnswerType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AnswerDescr{ get; set;}


	/// <summary>
	/// DataContractSerializer writes members without an Order alphabetically, so AnswerDataType
	/// comes before AnswerDescr on that path even though it is declared last; XmlSerializer keeps
	/// declaration order.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.String AnswerDataType{ get; set;}



	public AGENTNET_ADDITIONAL_QUESTION_ANSWER()
	{
	}
}
}
