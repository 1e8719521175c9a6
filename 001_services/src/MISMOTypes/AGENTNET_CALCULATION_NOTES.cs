/*
 * Holds a list of free-text calculation notes.
 */
namespace MISMOTypes
{
	using System;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Runtime.Serialization;

	[DataContract(Name="AGENTNET_CALCULATION_NOTES", Namespace="http://services.example/entity/agentnet/v2.0")]
	public class AGENTNET_CALCULATION_NOTES : BaseDataContract
	{

	/// <summary>
	/// Each string becomes its own Notes element with no wrapper, so three notes give three sibling
	/// Notes elements.
	/// </summary>
	[XmlElement("Notes")]
	[DataMember()]
	public System.String[] Notes{ get; set;}



	public AGENTNET_CALCULATION_NOTES()
	{
	}
}
}
