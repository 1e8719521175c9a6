/*
 * Carries one question and its answers as plain data with no logic. Each member is an
 * auto-property marked for both XmlSerializer and DataContractSerializer, so either serializer
 * reads and writes the same shape.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_ADDITIONAL_QUESTION", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_ADDITIONAL_QUESTION : BaseDataContract
	{

	[XmlElement()]
	[DataMember()]
	public System.String QuestionID{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String QuestionType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String QuestionDescr{ get; set;}


	[XmlElement(ElementName="AGENTNET_ADDITIONAL_QUESTION_ANSWERS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_ADDITIONAL_QUESTION_ANSWERS AGENTNET_ADDITIONAL_QUESTION_ANSWERS{ get; set;}


	/// <summary>
	/// IsDropDown and IsRequired are strings, not Booleans, so whatever text arrives is kept as is,
	/// with no parsing or validation.
	/// </summary>
	[XmlElement()]
	[DataMember()]
	public System.String IsDropDown{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String IsRequired{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AnswerValue{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String AnswerValueType{ get; set;}


	[XmlElement()]
	[DataMember()]
	public System.String QuestionCode{ get; set;}


	[XmlElement(ElementName="AGENTNET_TYPE_DATAS", Namespace="http://services.example/entity/agentnet/v2.0")]
	[DataMember()]
	public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS{ get; set;}



	/// <summary>
	/// XmlSerializer builds objects through a public parameterless constructor, so this one must
	/// stay.
	/// </summary>
	public AGENTNET_ADDITIONAL_QUESTION()
	{
	}
}
}
