using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_ADDITIONAL_QUESTION", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_ADDITIONAL_QUESTION : BaseDataContract
    {

        private string QuestionDescrField;

        private string QuestionIDField;

        private string QuestionTypeField;

        private AGENTNET_ADDITIONAL_QUESTION_ANSWERS AGENTNET_ADDITIONAL_QUESTION_ANSWERSField;

        private string IsDropDownField;

        private string IsRequiredField;

        private string AnswerValueField;

        private string AnswerValueTypeField;

        private string QuestionCodeField;

        private AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATASField;

        private string DefaultAnswerTypeField;

        [DataMember]
        public string QuestionDescr
        {
            get
            {
                return this.QuestionDescrField;
            }
            set
            {
                this.QuestionDescrField = value;
            }
        }

        [DataMember]
        public string DefaultAnswer
        {
            get
            {
                return this.DefaultAnswerTypeField;
            }
            set
            {
                this.DefaultAnswerTypeField = value;
            }
        }

        [DataMember]
        public string QuestionID
        {
            get
            {
                return this.QuestionIDField;
            }
            set
            {
                this.QuestionIDField = value;
            }
        }

        [DataMember]
        public string QuestionType
        {
            get
            {
                return this.QuestionTypeField;
            }
            set
            {
                this.QuestionTypeField = value;
            }
        }

        [DataMember]
        public AGENTNET_ADDITIONAL_QUESTION_ANSWERS AGENTNET_ADDITIONAL_QUESTION_ANSWERS
        {
            get
            {
                return this.AGENTNET_ADDITIONAL_QUESTION_ANSWERSField;
            }
            set
            {
                this.AGENTNET_ADDITIONAL_QUESTION_ANSWERSField = value;
            }
        }

        [DataMember]
        public string IsDropDown
        {
            get
            {
                return this.IsDropDownField;
            }
            set
            {
                this.IsDropDownField = value;
            }
        }

        [DataMember]
        public string IsRequired
        {
            get
            {
                return this.IsRequiredField;
            }
            set
            {
                this.IsRequiredField = value;
            }
        }

        [DataMember]
        public string AnswerValue
        {
            get
            {
                return this.AnswerValueField;
            }
            set
            {
                this.AnswerValueField = value;
            }
        }

        [DataMember]
        public string AnswerValueType
        {
            get
            {
                return this.AnswerValueTypeField;
            }
            set
            {
                this.AnswerValueTypeField = value;
            }
        }

        [DataMember]
        public string QuestionCode
        {
            get
            {
                return this.QuestionCodeField;
            }
            set
            {
                this.QuestionCodeField = value;
            }
        }

        [DataMember]
        public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS
        {
            get
            {
                return this.AGENTNET_TYPE_DATASField;
            }
            set
            {
                this.AGENTNET_TYPE_DATASField = value;
            }
        }
    }
}
