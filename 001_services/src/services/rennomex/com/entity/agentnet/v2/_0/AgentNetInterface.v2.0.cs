using System;
using System.Runtime.Serialization;
using www.mismo.org.residential._2009.schemas.v32;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_UNDERWRITING_FILEINFO", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_UNDERWRITING_FILEINFO : BaseDataContract
    {

        private int FileIdField;

        private int FileServiceIdField;

        private string FileNumberField;

        private int OfficeIdField;

        private string OfficeNameField;

        private string FileStatusField;

        private System.DateTime OpenDateField;

        private string PropertyAddressField;

        private string RiskField;

        private int sourceFileTypeIdField;

        private string sourceFileTypeField;

        private bool IsMasterFileField;

        private bool IsMechanicLienField;

        private int UWBFileIdField;

        private int FirmIdField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int FileId
        {
            get
            {
                return this.FileIdField;
            }
            set
            {
                this.FileIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int FileServiceId
        {
            get
            {
                return this.FileServiceIdField;
            }
            set
            {
                this.FileServiceIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileNumber
        {
            get
            {
                return this.FileNumberField;
            }
            set
            {
                this.FileNumberField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int OfficeId
        {
            get
            {
                return this.OfficeIdField;
            }
            set
            {
                this.OfficeIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OfficeName
        {
            get
            {
                return this.OfficeNameField;
            }
            set
            {
                this.OfficeNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileStatus
        {
            get
            {
                return this.FileStatusField;
            }
            set
            {
                this.FileStatusField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime OpenDate
        {
            get
            {
                return this.OpenDateField;
            }
            set
            {
                this.OpenDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PropertyAddress
        {
            get
            {
                return this.PropertyAddressField;
            }
            set
            {
                this.PropertyAddressField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Risk
        {
            get
            {
                return this.RiskField;
            }
            set
            {
                this.RiskField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int sourceFileTypeId
        {
            get
            {
                return this.sourceFileTypeIdField;
            }
            set
            {
                this.sourceFileTypeIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string sourceFileType
        {
            get
            {
                return this.sourceFileTypeField;
            }
            set
            {
                this.sourceFileTypeField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMasterFile
        {
            get
            {
                return this.IsMasterFileField;
            }
            set
            {
                this.IsMasterFileField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMechanicLien
        {
            get
            {
                return this.IsMechanicLienField;
            }
            set
            {
                this.IsMechanicLienField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int UWBFileId
        {
            get
            {
                return this.UWBFileIdField;
            }
            set
            {
                this.UWBFileIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int FirmId
        {
            get
            {
                return this.FirmIdField;
            }
            set
            {
                this.FirmIdField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFO : BaseDataContract
    {

        private int TransactionDocumentIdField;

        private int TransactionIdField;

        private int DocumentTypeCdIdField;

        private string DocumentTypeNameField;

        private int DocumentSourceTypeCdIdField;

        private string DocumentNameField;

        private string DocumentDescriptionField;

        private System.DateTime CreatedDateField;

        private string ModifiedByUserNameField;

        private System.DateTime ModifiedDateField;

        private string DocumentSizeField;

        private string FileExtensionField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int TransactionDocumentId
        {
            get
            {
                return this.TransactionDocumentIdField;
            }
            set
            {
                this.TransactionDocumentIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int TransactionId
        {
            get
            {
                return this.TransactionIdField;
            }
            set
            {
                this.TransactionIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int DocumentTypeCdId
        {
            get
            {
                return this.DocumentTypeCdIdField;
            }
            set
            {
                this.DocumentTypeCdIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentTypeName
        {
            get
            {
                return this.DocumentTypeNameField;
            }
            set
            {
                this.DocumentTypeNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int DocumentSourceTypeCdId
        {
            get
            {
                return this.DocumentSourceTypeCdIdField;
            }
            set
            {
                this.DocumentSourceTypeCdIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentName
        {
            get
            {
                return this.DocumentNameField;
            }
            set
            {
                this.DocumentNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentDescription
        {
            get
            {
                return this.DocumentDescriptionField;
            }
            set
            {
                this.DocumentDescriptionField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime CreatedDate
        {
            get
            {
                return this.CreatedDateField;
            }
            set
            {
                this.CreatedDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ModifiedByUserName
        {
            get
            {
                return this.ModifiedByUserNameField;
            }
            set
            {
                this.ModifiedByUserNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ModifiedDate
        {
            get
            {
                return this.ModifiedDateField;
            }
            set
            {
                this.ModifiedDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentSize
        {
            get
            {
                return this.DocumentSizeField;
            }
            set
            {
                this.DocumentSizeField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileExtension
        {
            get
            {
                return this.FileExtensionField;
            }
            set
            {
                this.FileExtensionField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_RECORDING_FEES_REQUEST", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_RECORDING_FEES_REQUEST : BaseDataContract
    {

        private bool IsSecondLevelRequestField;

        private bool Is_CostType_RecordingFeesField;

        private string RecordingCostField;

        private string PropertyStateField;

        private string PropertyCountyField;

        private string PropertyCityField;

        private AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSecondLevelRequest
        {
            get
            {
                return this.IsSecondLevelRequestField;
            }
            set
            {
                this.IsSecondLevelRequestField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool Is_CostType_RecordingFees
        {
            get
            {
                return this.Is_CostType_RecordingFeesField;
            }
            set
            {
                this.Is_CostType_RecordingFeesField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RecordingCost
        {
            get
            {
                return this.RecordingCostField;
            }
            set
            {
                this.RecordingCostField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PropertyState
        {
            get
            {
                return this.PropertyStateField;
            }
            set
            {
                this.PropertyStateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PropertyCounty
        {
            get
            {
                return this.PropertyCountyField;
            }
            set
            {
                this.PropertyCountyField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PropertyCity
        {
            get
            {
                return this.PropertyCityField;
            }
            set
            {
                this.PropertyCityField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS
        {
            get
            {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFO : BaseDataContract
    {

        private string RecordingDocumentNameField;

        private int EstNoOfPagesField;

        private string ConsiderationAmountField;

        private AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONSField;

        private AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATASField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RecordingDocumentName
        {
            get
            {
                return this.RecordingDocumentNameField;
            }
            set
            {
                this.RecordingDocumentNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public int EstNoOfPages
        {
            get
            {
                return this.EstNoOfPagesField;
            }
            set
            {
                this.EstNoOfPagesField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ConsiderationAmount
        {
            get
            {
                return this.ConsiderationAmountField;
            }
            set
            {
                this.ConsiderationAmountField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS
        {
            get
            {
                return this.AGENTNET_ADDITIONAL_QUESTIONSField;
            }
            set
            {
                this.AGENTNET_ADDITIONAL_QUESTIONSField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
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

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE : BaseDataContract
    {

        private string PhoneField;

        private string FaxField;

        private string WebsiteField;

        private string BusinessHoursField;

        private string TotalField;

        private string TotalBuyerField;

        private string TotalSellerField;

        private AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;

        private AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSESField;

        private AGENTNET_PRODUCT_RECORDING_FEES_COSTS AGENTNET_PRODUCT_RECORDING_FEES_COSTSField;

        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENTField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Phone
        {
            get
            {
                return this.PhoneField;
            }
            set
            {
                this.PhoneField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Fax
        {
            get
            {
                return this.FaxField;
            }
            set
            {
                this.FaxField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Website
        {
            get
            {
                return this.WebsiteField;
            }
            set
            {
                this.WebsiteField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string BusinessHours
        {
            get
            {
                return this.BusinessHoursField;
            }
            set
            {
                this.BusinessHoursField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Total
        {
            get
            {
                return this.TotalField;
            }
            set
            {
                this.TotalField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TotalBuyer
        {
            get
            {
                return this.TotalBuyerField;
            }
            set
            {
                this.TotalBuyerField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TotalSeller
        {
            get
            {
                return this.TotalSellerField;
            }
            set
            {
                this.TotalSellerField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS
        {
            get
            {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSES
        {
            get
            {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSESField;
            }
            set
            {
                this.AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESSESField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_COSTS AGENTNET_PRODUCT_RECORDING_FEES_COSTS
        {
            get
            {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_COSTSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_RECORDING_FEES_COSTSField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENT
        {
            get
            {
                return this.DOCUMENTField;
            }
            set
            {
                this.DOCUMENTField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_RECORDING_FEES_OFFICE_ADDRESS : BaseDataContract
    {

        private string Address1Field;

        private string Address2Field;

        private string CityField;

        private string StateField;

        private string TypeField;

        private string ZipField;

        private string AttentionField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Address1
        {
            get
            {
                return this.Address1Field;
            }
            set
            {
                this.Address1Field = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Address2
        {
            get
            {
                return this.Address2Field;
            }
            set
            {
                this.Address2Field = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string City
        {
            get
            {
                return this.CityField;
            }
            set
            {
                this.CityField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string State
        {
            get
            {
                return this.StateField;
            }
            set
            {
                this.StateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Type
        {
            get
            {
                return this.TypeField;
            }
            set
            {
                this.TypeField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Zip
        {
            get
            {
                return this.ZipField;
            }
            set
            {
                this.ZipField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Attention
        {
            get
            {
                return this.AttentionField;
            }
            set
            {
                this.AttentionField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_RECORDING_FEES_COST", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_RECORDING_FEES_COST : BaseDataContract
    {

        private string DocumentNameField;

        private string DocumentKeyField;

        private string DocumentAmountField;

        private string DocumentAmountBuyerField;

        private string DocumentAmountSellerField;

        private string DocumentPayableToField;

        private string DocumentCostTypeField;

        private string DocumentTaxAssessedByField;

        private AGENTNET_TYPE_DATAS QuestionListField;

        private AGENTNET_TYPE_DATAS NotesField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentName
        {
            get
            {
                return this.DocumentNameField;
            }
            set
            {
                this.DocumentNameField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentKey
        {
            get
            {
                return this.DocumentKeyField;
            }
            set
            {
                this.DocumentKeyField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentAmount
        {
            get
            {
                return this.DocumentAmountField;
            }
            set
            {
                this.DocumentAmountField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentAmountBuyer
        {
            get
            {
                return this.DocumentAmountBuyerField;
            }
            set
            {
                this.DocumentAmountBuyerField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentAmountSeller
        {
            get
            {
                return this.DocumentAmountSellerField;
            }
            set
            {
                this.DocumentAmountSellerField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentPayableTo
        {
            get
            {
                return this.DocumentPayableToField;
            }
            set
            {
                this.DocumentPayableToField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentCostType
        {
            get
            {
                return this.DocumentCostTypeField;
            }
            set
            {
                this.DocumentCostTypeField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentTaxAssessedBy
        {
            get
            {
                return this.DocumentTaxAssessedByField;
            }
            set
            {
                this.DocumentTaxAssessedByField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS QuestionList
        {
            get
            {
                return this.QuestionListField;
            }
            set
            {
                this.QuestionListField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS Notes
        {
            get
            {
                return this.NotesField;
            }
            set
            {
                this.NotesField = value;
            }
        }
    }

    [System.Diagnostics.DebuggerStepThrough]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name = "AGENTNET_PRODUCT_PRICING_RESPONSES", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_PRICING_RESPONSES : BaseDataContract
    {

        private AGENTNET_CALCULATION_NOTES AGENTNET_CALCULATION_NOTESField;

        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;

        private AGENTNET_PRODUCT_PRICING_REPONSE[] AGENTNET_PRODUCT_PRICING_REPONSEField;

        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENTField;

        private System.DateTime RateEffectiveDateField;

        private bool IsSimultaniousPriceField;

        private bool IsAutoReportOnHoldField;

        private System.DateTime PolicyComplianceDateField;

        private bool IsPolicyComplianceDateNullField;

        private string IsFileReadyToRemitField;

        private AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT
        {
            get
            {
                return this.AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField;
            }
            set
            {
                this.AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CALCULATION_NOTES AGENTNET_CALCULATION_NOTES
        {
            get
            {
                return this.AGENTNET_CALCULATION_NOTESField;
            }
            set
            {
                this.AGENTNET_CALCULATION_NOTESField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES
        {
            get
            {
                return this.AGENTNET_NAME_VALUESField;
            }
            set
            {
                this.AGENTNET_NAME_VALUESField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_PRICING_REPONSE[] AGENTNET_PRODUCT_PRICING_REPONSE
        {
            get
            {
                return this.AGENTNET_PRODUCT_PRICING_REPONSEField;
            }
            set
            {
                this.AGENTNET_PRODUCT_PRICING_REPONSEField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENT
        {
            get
            {
                return this.DOCUMENTField;
            }
            set
            {
                this.DOCUMENTField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime RateEffectiveDate
        {
            get
            {
                return this.RateEffectiveDateField;
            }
            set
            {
                this.RateEffectiveDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSimultaniousPrice
        {
            get
            {
                return this.IsSimultaniousPriceField;
            }
            set
            {
                this.IsSimultaniousPriceField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsAutoReportOnHold
        {
            get
            {
                return this.IsAutoReportOnHoldField;
            }
            set
            {
                this.IsAutoReportOnHoldField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime PolicyComplianceDate
        {
            get
            {
                return this.PolicyComplianceDateField;
            }
            set
            {
                this.PolicyComplianceDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPolicyComplianceDateNull
        {
            get
            {
                return this.IsPolicyComplianceDateNullField;
            }
            set
            {
                this.IsPolicyComplianceDateNullField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string IsFileReadyToRemit
        {
            get
            {
                return this.IsFileReadyToRemitField;
            }
            set
            {
                this.IsFileReadyToRemitField = value;
            }
        }
    }
}
