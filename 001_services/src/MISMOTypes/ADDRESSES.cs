/*
 * Models a MISMO v32 address container for both data contract and XML serialization.
 */
using System.Runtime.Serialization;
using System.Xml.Serialization;

namespace www.mismo.org.residential._2009.schemas.v32
{
    [DataContract(Name="ADDRESSES", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class ADDRESSES
    {
        /// <summary>
        /// Each array item is written as a sibling ADDRESS element, with no wrapper.
        /// </summary>
        [DataMember]
        [XmlElement("ADDRESS")]
        public ADDRESS[] ADDRESS { get; set; }
    }
}
