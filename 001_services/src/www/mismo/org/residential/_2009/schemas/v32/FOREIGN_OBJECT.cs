using System;

namespace www.mismo.org.residential._2009.schemas.v32 {

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="FOREIGN_OBJECT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class FOREIGN_OBJECT : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string characterEncodingSetTypeField;
        
        private string characterEncodingSetTypeOtherDescriptionField;
        
        private string embeddedContentXMLField;
        
        private string mIMETypeIdentifierField;
        
        private System.DateTime objectCreatedDatetimeField;
        
        private string objectDescriptionField;
        
        private string objectEncodingTypeField;
        
        private string objectEncodingTypeOtherDescriptionField;
        
        private string objectNameField;
        
        private string objectURIField;
        
        private string originalCreatorDigestValueField;
        
        private REFERENCE[] rEFERENCEField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CharacterEncodingSetType {
            get {
                return this.characterEncodingSetTypeField;
            }
            set {
                this.characterEncodingSetTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CharacterEncodingSetTypeOtherDescription {
            get {
                return this.characterEncodingSetTypeOtherDescriptionField;
            }
            set {
                this.characterEncodingSetTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EmbeddedContentXML {
            get {
                return this.embeddedContentXMLField;
            }
            set {
                this.embeddedContentXMLField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MIMETypeIdentifier {
            get {
                return this.mIMETypeIdentifierField;
            }
            set {
                this.mIMETypeIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ObjectCreatedDatetime {
            get {
                return this.objectCreatedDatetimeField;
            }
            set {
                this.objectCreatedDatetimeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ObjectDescription {
            get {
                return this.objectDescriptionField;
            }
            set {
                this.objectDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ObjectEncodingType {
            get {
                return this.objectEncodingTypeField;
            }
            set {
                this.objectEncodingTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ObjectEncodingTypeOtherDescription {
            get {
                return this.objectEncodingTypeOtherDescriptionField;
            }
            set {
                this.objectEncodingTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ObjectName {
            get {
                return this.objectNameField;
            }
            set {
                this.objectNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ObjectURI {
            get {
                return this.objectURIField;
            }
            set {
                this.objectURIField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OriginalCreatorDigestValue {
            get {
                return this.originalCreatorDigestValueField;
            }
            set {
                this.originalCreatorDigestValueField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public REFERENCE[] REFERENCE {
            get {
                return this.rEFERENCEField;
            }
            set {
                this.rEFERENCEField = value;
            }
        }
    }
}
