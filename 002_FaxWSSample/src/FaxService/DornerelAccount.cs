using System;
using System.Xml.Serialization;

namespace FaxWSSample.FaxService {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "urn:FaxWS")]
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
        
        [System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)]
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
}
