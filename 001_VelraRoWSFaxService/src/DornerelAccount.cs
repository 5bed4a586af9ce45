using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Web.Services;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace VelraRoWS.FaxService {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public class DornerelAccount {
        
        private string userIdField;
        
        private string pinField;
        
        private string defaultCSIDField;
        
        private int sendDeliveryConfirmationField;
        
        private DID[] dIDListField;
        
        public string UserId {
            get {
                return this.userIdField;
            }
            set {
                this.userIdField = value;
            }
        }
        
        public string Pin {
            get {
                return this.pinField;
            }
            set {
                this.pinField = value;
            }
        }
        
        public string DefaultCSID {
            get {
                return this.defaultCSIDField;
            }
            set {
                this.defaultCSIDField = value;
            }
        }
        
        public int SendDeliveryConfirmation {
            get {
                return this.sendDeliveryConfirmationField;
            }
            set {
                this.sendDeliveryConfirmationField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        [System.Xml.Serialization.XmlArrayItemAttribute("item")]
        public DID[] DIDList {
            get {
                return this.dIDListField;
            }
            set {
                this.dIDListField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public class DID {
        
        private int portNumberField;
        
        private bool portNumberFieldSpecified;
        
        private string didField;
        
        private string defaultCSIDField;
        
        private int sendDeliveryConfirmationField;
        
        private bool processInboundField;
        
        private string lineSpecificCredentialsField;
        
        public int PortNumber {
            get {
                return this.portNumberField;
            }
            set {
                this.portNumberField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool PortNumberSpecified {
            get {
                return this.portNumberFieldSpecified;
            }
            set {
                this.portNumberFieldSpecified = value;
            }
        }
        
        public string did {
            get {
                return this.didField;
            }
            set {
                this.didField = value;
            }
        }
        
        public string DefaultCSID {
            get {
                return this.defaultCSIDField;
            }
            set {
                this.defaultCSIDField = value;
            }
        }
        
        public int SendDeliveryConfirmation {
            get {
                return this.sendDeliveryConfirmationField;
            }
            set {
                this.sendDeliveryConfirmationField = value;
            }
        }
        
        public bool ProcessInbound {
            get {
                return this.processInboundField;
            }
            set {
                this.processInboundField = value;
            }
        }
        
        public string LineSpecificCredentials {
            get {
                return this.lineSpecificCredentialsField;
            }
            set {
                this.lineSpecificCredentialsField = value;
            }
        }
    }
}
