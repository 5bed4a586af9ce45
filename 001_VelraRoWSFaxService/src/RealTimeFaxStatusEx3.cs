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
    public class RealTimeFaxStatusEx3 {
        
        private string faxJobIdField;
        
        private int faxJobStatusIdField;
        
        private string statusDescriptionField;
        
        private int recipientStateField;
        
        private int recipientCurrentPageCountField;
        
        private int recipientTotalPageCountField;
        
        private string faxDeliveryDateTimeField;
        
        private int faxDeliveryDurationField;
        
        private string remoteFaxCSIDField;
        
        private string referenceIdField;
        
        private string faxNumberField;
        
        private string faxSubmitDateTimeField;
        
        private string faxStartDateTimeField;
        
        private int faxDeliveryAttemptsField;
        
        private WSError errorField;
        
        public string FaxJobId {
            get {
                return this.faxJobIdField;
            }
            set {
                this.faxJobIdField = value;
            }
        }
        
        public int FaxJobStatusId {
            get {
                return this.faxJobStatusIdField;
            }
            set {
                this.faxJobStatusIdField = value;
            }
        }
        
        public string StatusDescription {
            get {
                return this.statusDescriptionField;
            }
            set {
                this.statusDescriptionField = value;
            }
        }
        
        public int RecipientState {
            get {
                return this.recipientStateField;
            }
            set {
                this.recipientStateField = value;
            }
        }
        
        public int RecipientCurrentPageCount {
            get {
                return this.recipientCurrentPageCountField;
            }
            set {
                this.recipientCurrentPageCountField = value;
            }
        }
        
        public int RecipientTotalPageCount {
            get {
                return this.recipientTotalPageCountField;
            }
            set {
                this.recipientTotalPageCountField = value;
            }
        }
        
        public string FaxDeliveryDateTime {
            get {
                return this.faxDeliveryDateTimeField;
            }
            set {
                this.faxDeliveryDateTimeField = value;
            }
        }
        
        public int FaxDeliveryDuration {
            get {
                return this.faxDeliveryDurationField;
            }
            set {
                this.faxDeliveryDurationField = value;
            }
        }
        
        public string RemoteFaxCSID {
            get {
                return this.remoteFaxCSIDField;
            }
            set {
                this.remoteFaxCSIDField = value;
            }
        }
        
        public string ReferenceId {
            get {
                return this.referenceIdField;
            }
            set {
                this.referenceIdField = value;
            }
        }
        
        public string FaxNumber {
            get {
                return this.faxNumberField;
            }
            set {
                this.faxNumberField = value;
            }
        }
        
        public string FaxSubmitDateTime {
            get {
                return this.faxSubmitDateTimeField;
            }
            set {
                this.faxSubmitDateTimeField = value;
            }
        }
        
        public string FaxStartDateTime {
            get {
                return this.faxStartDateTimeField;
            }
            set {
                this.faxStartDateTimeField = value;
            }
        }
        
        public int FaxDeliveryAttempts {
            get {
                return this.faxDeliveryAttemptsField;
            }
            set {
                this.faxDeliveryAttemptsField = value;
            }
        }
        
        public WSError Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public class WSError {
        
        private int errorCodeField;
        
        private string errorStringField;
        
        public int ErrorCode {
            get {
                return this.errorCodeField;
            }
            set {
                this.errorCodeField = value;
            }
        }
        
        public string ErrorString {
            get {
                return this.errorStringField;
            }
            set {
                this.errorStringField = value;
            }
        }
    }
}
