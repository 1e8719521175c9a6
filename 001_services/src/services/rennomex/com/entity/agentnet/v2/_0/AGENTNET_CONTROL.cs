namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CONTROL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CONTROL : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string ControlIdField;
        
        private string ControlTypeField;
        
        private string ControlValueField;
        
        private string GroupNameField;
        
        private bool IsCheckedField;
        
        private bool IsMultiLineField;
        
        private bool IsProtectedField;
        
        private bool IsRequiredField;
        
        private bool IsSameLineField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlId {
            get {
                return this.ControlIdField;
            }
            set {
                this.ControlIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlType {
            get {
                return this.ControlTypeField;
            }
            set {
                this.ControlTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ControlValue {
            get {
                return this.ControlValueField;
            }
            set {
                this.ControlValueField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string GroupName {
            get {
                return this.GroupNameField;
            }
            set {
                this.GroupNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsChecked {
            get {
                return this.IsCheckedField;
            }
            set {
                this.IsCheckedField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultiLine {
            get {
                return this.IsMultiLineField;
            }
            set {
                this.IsMultiLineField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsProtected {
            get {
                return this.IsProtectedField;
            }
            set {
                this.IsProtectedField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsRequired {
            get {
                return this.IsRequiredField;
            }
            set {
                this.IsRequiredField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSameLine {
            get {
                return this.IsSameLineField;
            }
            set {
                this.IsSameLineField = value;
            }
        }
    }
}
