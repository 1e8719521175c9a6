/*
 * Response contract with a result flag and a status. The constructor creates STATUS so it is never
 * null on a new instance.
 */
using System.Runtime.Serialization;

namespace MISMOTypes
{
    [DataContract(Name = "BaseResponse", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class BaseResponse : BaseDataContract
    {
        public BaseResponse()
        {
            STATUS = new STATUS();
        }

        [DataMember]
        public bool Result { get; set; }

        [DataMember]
        public STATUS STATUS { get; set; }
    }
}
