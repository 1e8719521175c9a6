using System.Runtime.Serialization;
using System.Xml.Serialization;

namespace www.mismo.org.residential._2009.schemas.v32
{
    /// <summary>
    /// This is used to communicate information about versions of the sending and receiving systems.
    /// </summary>
    [DataContract(Name = "ABOUT_VERSIONS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
    public class ABOUT_VERSIONS
    {
        /// <summary>
        /// With XmlElement, XmlSerializer writes each array item as a repeated ABOUT_VERSION
        /// element directly under ABOUT_VERSIONS, with no wrapper.
        /// </summary>
        [XmlElement("ABOUT_VERSION")]
        [DataMember]
        public ABOUT_VERSION[] ABOUT_VERSION { get; set; }
    }
}
