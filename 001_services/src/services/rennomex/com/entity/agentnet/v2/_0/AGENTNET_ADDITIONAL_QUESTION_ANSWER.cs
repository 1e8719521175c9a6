using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_ADDITIONAL_QUESTION_ANSWER", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_ADDITIONAL_QUESTION_ANSWER : BaseDataContract
    {

        private string AnswerDataTypeField;

        private string AnswerDescrField;

        private string AnswerIDField;

        private string AnswerTypeField;

        [DataMember]
        public string AnswerDataType
        {
            get
            {
                return this.AnswerDataTypeField;
            }
            set
            {
                this.AnswerDataTypeField = value;
            }
        }

        [DataMember]
        public string AnswerDescr
        {
            get
            {
                return this.AnswerDescrField;
            }
            set
            {
                this.AnswerDescrField = value;
            }
        }

        [DataMember]
        public string AnswerID
        {
            get
            {
                return this.AnswerIDField;
            }
            set
            {
                this.AnswerIDField = value;
            }
        }

        [DataMember]
        public string AnswerType
        {
            get
            {
                return this.AnswerTypeField;
            }
            set
            {
                this.AnswerTypeField = value;
            }
        }
    }
}
