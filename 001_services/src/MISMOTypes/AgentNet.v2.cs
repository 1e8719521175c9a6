namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    using System;
    
    
    /// <summary>
    /// Only DataMember is set on these response types, so the wire element name comes from the
    /// property name. Renaming a property here changes the contract. Members inherited from
    /// BaseResponse are written before this class's own members.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AgentNetJacketDetailResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetJacketDetailResponse : BaseResponse {
        
        /// <summary>
        /// No Order is given, so DataContractSerializer writes the members alphabetically. Moving
        /// this property around in the file has no effect on the wire, but renaming it does.
        /// </summary>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_DETAIL[] AGENTNET_JACKET_DETAIL {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // ProductServiceFieldItemsResponse: the copy in services/.../v2/_0/ProductServiceFieldItemsResponse.cs is built
    /// <summary>
    /// Both arrays sit side by side under the same response. Each field row and each endorsement
    /// row carries its own StateCode, UnderwriterCode and ProductTypeId, so they can be matched up
    /// again after reading.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="ProductServiceFieldItemsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class ProductServiceFieldItemsResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_SERVICE_FIELD[] AGENTNET_PRODUCT_SERVICE_FIELD {
            get;
            set;
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_ENDORSEMENT[] AGENTNET_JACKET_ENDORSEMENT {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="JacketEndorsementsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class JacketEndorsementsResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_ENDORSEMENT[] AGENTNET_JACKET_ENDORSEMENT {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AgentNetBOUploadedDocumentDetailsResponse: the copy in services/.../v2/_0/AgentNetBOUploadedDocumentDetailsResponse.cs is built
    /// <summary>
    /// This response holds a single detail object, not an array like most of its siblings. Callers
    /// must handle null, not an empty array, when nothing came back.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AgentNetBOUploadedDocumentDetailsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetBOUploadedDocumentDetailsResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAIL {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="PartiesResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class PartiesResponse : BaseResponse {
        
        /// <summary>
        /// The property is named in the plural while its item type is singular. With no explicit
        /// Name, "AGENTNET_PARTIES" is the element name on the wire.
        /// </summary>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PARTY[] AGENTNET_PARTIES {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AccountsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AccountsResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ACCOUNT[] AGENTNET_ACCOUNTS {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="BOPSOrdersCompletedResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class BOPSOrdersCompletedResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_COMPL[] AGENTNET_TITLE_SERVICE_COMPLS {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="BOPSOrderUpdateDetailResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class BOPSOrderUpdateDetailResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_UPDATE_DETAIL[] AGENTNET_TITLE_SERVICE_UPDATE_DETAILS {
            get;
            set;
        }
    }
    
    /// <summary>
    /// This is a single wrapper object, not an array. Callers reach the documents through
    /// AGENTNET_TITLE_SERVICE_DOCS, which can be null.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="BOPSDocumentsListResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class BOPSDocumentsListResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DOCS AGENTNET_TITLE_SERVICE_DOCS {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="PolicyImageResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class PolicyImageResponse : BaseResponse {
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_POLICY_IMAGE_DETAIL[] AGENTNET_POLICY_IMAGE_DETAILS {
            get;
            set;
        }
    }
    
    /// <summary>
    /// This response has no members of its own. Everything it carries, such as status or errors,
    /// comes from BaseResponse.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AgentNetStatusResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetStatusResponse : BaseResponse {
    }
    
    /// <summary>
    /// This class and the ones below carry both XmlSerializer and DataContract attributes.
    /// XmlElement names apply only under XmlSerializer, and DataMember names apply only under
    /// DataContractSerializer. A rename must keep both in step.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_TYPE_DATAS_MULTI", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_TYPE_DATAS_MULTI {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="MultipleType", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MultipleType {
            get;
            set;
        }
        
        /// <summary>
        /// With XmlElement on an array, XmlSerializer writes each item as a repeated sibling
        /// element with no wrapper. A null array writes nothing, and a missing element reads back
        /// as null rather than an empty array.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_TYPE_DATAS_COLL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS[] AGENTNET_TYPE_DATAS_COLL {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_NAME_VALUES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_TYPE_DATAS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_TYPE_DATAS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_TYPE_DATA", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATA[] AGENTNET_TYPE_DATA {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_TYPE_DATA: the copy in services/.../v2/_0/AGENTNET_TYPE_DATA.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_TYPE_DATA", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_TYPE_DATA {
        
        /// <summary>
        /// No namespace is given here, unlike the AGENTNET_NAME_VALUES member below. The element
        /// name is set only for XmlSerializer.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("TypeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TypeId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("TypeCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TypeCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ClientTypeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientTypeId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Description")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Description {
            get;
            set;
        }
        
        /// <summary>
        /// This nested name/value block is the same type used on AGENTNET_TYPE_DATAS_MULTI, so a
        /// change to it affects both places.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_NAME_VALUES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_SERVICE_FIELDS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_SERVICE_FIELDS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_PRODUCT_SERVICE_FIELD", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_SERVICE_FIELD[] AGENTNET_PRODUCT_SERVICE_FIELD {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_PRODUCT_SERVICE_FIELD: the copy in services/.../v2/_0/AGENTNET_PRODUCT_SERVICE_FIELD.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_SERVICE_FIELD", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_SERVICE_FIELD {
        
        [System.Xml.Serialization.XmlElementAttribute("StateCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StateCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("UnderwriterCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ProductTypeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductTypeId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ProductTypeName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductTypeName {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("FieldName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FieldName {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("FieldType")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FieldType {
            get;
            set;
        }
        
        /// <summary>
        /// This is a non-nullable bool. If the element is absent, it reads as false, so "not
        /// required" and "not sent" cannot be told apart.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("IsRequired")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsRequired {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("FieldText")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FieldText {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("GroupName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string GroupName {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsChecked")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsChecked {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsMultiLine")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultiLine {
            get;
            set;
        }
        
        /// <summary>
        /// OptionValues repeats as flat "OptionValues" elements under XmlSerializer, one per value.
        /// It is null when the field has no options.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("OptionValues")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string[] OptionValues {
            get;
            set;
        }
    }
#endif
    
#if MISMOTYPES_REPEATS // AGENTNET_SERVICE_ORDER_FIELDS: the copy in services/.../v2/_0/DataObject.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_FIELDS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_SERVICE_ORDER_FIELDS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_SERVICE_ORDER_FIELD", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELD[] AGENTNET_SERVICE_ORDER_FIELD {
            get;
            set;
        }
    }
#endif
    
#if MISMOTYPES_REPEATS // AGENTNET_SERVICE_ORDER_FIELD: the copy in services/.../v2/_0/DataObject.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_FIELD", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_SERVICE_ORDER_FIELD {
        
        [System.Xml.Serialization.XmlElementAttribute("Name")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Name {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Type")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Type {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Label")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Label {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsRequired")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsRequired {
            get;
            set;
        }
        
        /// <summary>
        /// Sequence is an int, not a nullable int. An absent value reads as 0, so items without a
        /// sequence sort first if callers order by it.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Sequence")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int Sequence {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Text")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Text {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsMultiText")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultiText {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsChecked")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsChecked {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsDisabled")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsDisabled {
            get;
            set;
        }
        
        /// <summary>
        /// DataFields reuses AGENTNET_TYPE_DATA. Each entry can carry its own name/value block.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("DataFields")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATA[] DataFields {
            get;
            set;
        }
        
        /// <summary>
        /// This field is recursive: a field can hold child fields of the same type. Code that walks
        /// it must stop when ChildElements is null.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("ChildElements")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELD[] ChildElements {
            get;
            set;
        }
    }
#endif
    
#if MISMOTYPES_REPEATS // AGENTNET_SERVICE_ORDER_GROUPS: the copy in services/.../v2/_0/DataObject.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_GROUPS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_SERVICE_ORDER_GROUPS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_SERVICE_ORDER_GROUP", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_GROUP[] AGENTNET_SERVICE_ORDER_GROUP {
            get;
            set;
        }
    }
#endif
    
#if MISMOTYPES_REPEATS // AGENTNET_SERVICE_ORDER_GROUP: the copy in services/.../v2/_0/DataObject.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_GROUP", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_SERVICE_ORDER_GROUP {
        
        [System.Xml.Serialization.XmlElementAttribute("Name")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Name {
            get;
            set;
        }
        
        /// <summary>
        /// ServiceID is a plain int, so a missing value reads as 0.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("ServiceID")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int ServiceID {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Type")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Type {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Text")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Text {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Sequence")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int Sequence {
            get;
            set;
        }
        
        /// <summary>
        /// A group holds its fields through the AGENTNET_SERVICE_ORDER_FIELDS wrapper, not through
        /// a bare array. That adds one extra element level in the XML.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_SERVICE_ORDER_FIELDS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELDS AGENTNET_SERVICE_ORDER_FIELDS {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_JACKET_ENDORSEMENTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_JACKET_ENDORSEMENTS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_JACKET_ENDORSEMENT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_ENDORSEMENT[] AGENTNET_JACKET_ENDORSEMENT {
            get;
            set;
        }
    }
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRICING_ENDORSEMENTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRICING_ENDORSEMENTS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_PRICING_ENDORSEMENT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRICING_ENDORSEMENT[] AGENTNET_PRICING_ENDORSEMENT {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_JACKET_ENDORSEMENT: the copy in services/.../v2/_0/AGENTNET_JACKET_ENDORSEMENT.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_JACKET_ENDORSEMENT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_JACKET_ENDORSEMENT {
        
        [System.Xml.Serialization.XmlElementAttribute("StateCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StateCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("UnderwriterCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ProductTypeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductTypeId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("EndorsementId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EndorsementId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("EndorsementName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EndorsementName {
            get;
            set;
        }
        
        /// <summary>
        /// This is a non-nullable bool, so a missing IsPreSelected reads as false.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("IsPreSelected")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPreSelected {
            get;
            set;
        }
        
        /// <summary>
        /// The controls for one endorsement come through the AGENTNET_CONTROLS wrapper. It can be
        /// null when no controls are sent.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_CONTROLS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CONTROLS AGENTNET_CONTROLS {
            get;
            set;
        }
        
        /// <summary>
        /// Two codes are kept side by side, one on the AgentNet side and one on the client side.
        /// Code that maps endorsements must use the matching one and not swap them.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("AgentNetEndorCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetEndorCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ClientEndorCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientEndorCode {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CONTROLS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CONTROLS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_CONTROL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CONTROL[] AGENTNET_CONTROL {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_CONTROL: the copy in services/.../v2/_0/AGENTNET_CONTROL.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CONTROL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CONTROL {
        
        [System.Xml.Serialization.XmlElementAttribute("ControlId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ControlType")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlType {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsRequired")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsRequired {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("ControlValue")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlValue {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsChecked")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsChecked {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsMultiLine")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultiLine {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IsSameLine")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSameLine {
            get;
            set;
        }
        
        /// <summary>
        /// Like the other flags here, this is non-nullable and defaults to false when absent.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("IsProtected")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsProtected {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("GroupName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string GroupName {
            get;
            set;
        }
    }
#endif
    
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_ACCOUNTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_ACCOUNTS {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_ACCOUNT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ACCOUNT[] AGENTNET_ACCOUNT {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_ACCOUNT: the copy in services/.../v2/_0/AGENTNET_ACCOUNT.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_ACCOUNT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_ACCOUNT {
        
        [System.Xml.Serialization.XmlElementAttribute("OfficeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int OfficeId {
            get;
            set;
        }
        
        /// <summary>
        /// Under XmlSerializer this element is written as "FirmId". The DataContract name comes
        /// from the property name, "FirmID". The two serializers therefore use different casings
        /// for the same value.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("FirmId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int FirmID {
            get;
            set;
        }
        
        /// <summary>
        /// AccountNumber is an int. An account number with leading zeros or letters would not fit,
        /// and a missing value reads as 0.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("AccountNumber")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int AccountNumber {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("JurisdictionStateCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string JurisdictionStateCode {
            get;
            set;
        }
        
        /// <summary>
        /// This has the same split as FirmID: the XML element is "UnderwriterId" and the
        /// DataContract name is "UnderwriterID".
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("UnderwriterId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int UnderwriterID {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("UnderwriterCode")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterCode {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("UnderwriterName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterName {
            get;
            set;
        }
    }
#endif
    
#if MISMOTYPES_REPEATS // AGENTNET_CPL_DETAIL: the copy in services/.../v2/_0/AGENTNET_CPL_DETAIL.cs is built
    /// <summary>
    /// The CPL types derive from BaseDataContract, not BaseResponse. Their base members are
    /// serialized before the members declared here.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CPL_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CPL_DETAIL : BaseDataContract {
        
        [System.Xml.Serialization.XmlElementAttribute("FileServiceCPLId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileServiceCPLId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CplGroupId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CplGroupId {
            get;
            set;
        }
        
        /// <summary>
        /// ClosingDate is a non-nullable DateTime. If it is absent, it reads as DateTime.MinValue,
        /// so callers should treat that value as "no date".
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("ClosingDate")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ClosingDate {
            get;
            set;
        }
        
        /// <summary>
        /// The property and class are named "...COVERRED_PARTIES", but the DataContract name of the
        /// type is "AGENTNET_CPL_COVERRED_PARTYS". Under DataContractSerializer, the type name on
        /// the wire is the contract name, not the class name.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_CPL_COVERRED_PARTIES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CPL_COVERRED_PARTIES AGENTNET_CPL_COVERRED_PARTIES {
            get;
            set;
        }
    }
#endif
    
    /// <summary>
    /// Named after its contract, "AGENTNET_CPL_COVERRED_PARTYS", as AGENTNET_CPL_DETAIL names it; the
    /// member that holds it there is still AGENTNET_CPL_COVERRED_PARTIES. Keep the contract name as it
    /// is, or existing peers will stop matching.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CPL_COVERRED_PARTYS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CPL_COVERRED_PARTYS : BaseDataContract {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_CPL_COVERRED_PARTY", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CPL_COVERRED_PARTY[] AGENTNET_CPL_COVERRED_PARTY {
            get;
            set;
        }
    }
    
#if MISMOTYPES_REPEATS // AGENTNET_CPL_COVERRED_PARTY: the copy in services/.../v2/_0/AGENTNET_CPL_COVERRED_PARTY.cs is built
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CPL_COVERRED_PARTY", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CPL_COVERRED_PARTY : BaseDataContract {
        
        [System.Xml.Serialization.XmlElementAttribute("CoveredPartyId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CoveredPartyTypeName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyTypeName {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CoveredPartyName")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyName {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CPLTypeId")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLTypeId {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CPLItemNumber")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLItemNumber {
            get;
            set;
        }
        
        /// <summary>
        /// EffectiveDate is a string, unlike ClosingDate. It is passed through as text, and any
        /// parsing or format handling falls to the caller.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("EffectiveDate")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EffectiveDate {
            get;
            set;
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CPLSerialNumber")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLSerialNumber {
            get;
            set;
        }
        
        /// <summary>
        /// This element is in the MISMO 3.2 namespace, not the AgentNet one. XmlSerializer writes
        /// DOCUMENT with that namespace, and readers must look for it there.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(ElementName="DOCUMENT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENT {
            get;
            set;
        }
    }
#endif
    
    /// <summary>
    /// This wrapper holds the back-title rows as repeated AGENTNET_BACKTITLE_DETAIL elements with
    /// no extra level. A null array writes no elements.
    /// </summary>
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_BACKTITLE_DETAILS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_BACKTITLE_DETAILS : BaseDataContract {
        
        [System.Xml.Serialization.XmlElementAttribute(ElementName="AGENTNET_BACKTITLE_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_BACKTITLE_DETAIL[] AGENTNET_BACKTITLE_DETAIL {
            get;
            set;
        }
    }
}
