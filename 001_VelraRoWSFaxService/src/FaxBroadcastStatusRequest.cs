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
    public class FaxBroadcastStatusRequest {
        
        private string jobIdField;
        
        private int startRecipientIdField;
        
        private int endRecipientIdField;
        
        private int recipientStatusField;
        
        public FaxBroadcastStatusRequest() {
            this.startRecipientIdField = -1;
            this.endRecipientIdField = -1;
            this.recipientStatusField = -1;
        }
        
        public string JobId {
            get {
                return this.jobIdField;
            }
            set {
                this.jobIdField = value;
            }
        }
        
        public int StartRecipientId {
            get {
                return this.startRecipientIdField;
            }
            set {
                this.startRecipientIdField = value;
            }
        }
        
        public int EndRecipientId {
            get {
                return this.endRecipientIdField;
            }
            set {
                this.endRecipientIdField = value;
            }
        }
        
        public int RecipientStatus {
            get {
                return this.recipientStatusField;
            }
            set {
                this.recipientStatusField = value;
            }
        }
    }
}
