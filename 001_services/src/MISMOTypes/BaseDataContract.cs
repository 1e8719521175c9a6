/*
 * Base class for contracts in the AgentNet namespace. Through IExtensibleDataObject it keeps
 * elements the data contract serializer does not recognize, so they can be written back out again.
 */
using System.Runtime.Serialization;
using System.Xml.Serialization;

namespace MISMOTypes
{
    [DataContract(Name = "BaseDataContract", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class BaseDataContract : IExtensibleDataObject
    {
        /// <summary>
        /// Same namespace value as the DataContract attribute above.
        /// </summary>
        public const string AGENTNET_NAMESPACE = "http://services.rennomex.com/entity/agentnet/v2.0";

        private ExtensionDataObject extensionDataObjectValue;

        [XmlElement("ExtensionData")]
        public ExtensionDataObject ExtensionData
        {
            get
            {
                return extensionDataObjectValue;
            }
            set
            {
                extensionDataObjectValue = value;
            }
        }
    }
}
