using System;
using System.Xml.Serialization;

namespace FaxWSSample.FaxService {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "urn:FaxWS")]
    public class RecipientStatus {
        private string faxJobIdField;

        private int recipientIdField;

        private int recipientStatusIdField;

        private string recipientStatusDescriptionField;

        private string recipientNameField;

        private string recipientCompanyNameField;

        private int deliveryAttemptsField;

        private int deliveryDurationField;

        private int deliverySpeedField;

        private string receiveCSIDField;

        private int pageCountField;

        private string faxNumberField;

        private string startDateField;

        private string endDateField;
        
        public string FaxJobId {
            get {
                return this.faxJobIdField;
            }
            set {
                this.faxJobIdField = value;
            }
        }
        
        public int RecipientId {
            get {
                return this.recipientIdField;
            }
            set {
                this.recipientIdField = value;
            }
        }
        
        public int RecipientStatusId {
            get {
                return this.recipientStatusIdField;
            }
            set {
                this.recipientStatusIdField = value;
            }
        }
        
        public string RecipientStatusDescription {
            get {
                return this.recipientStatusDescriptionField;
            }
            set {
                this.recipientStatusDescriptionField = value;
            }
        }
        
        public string RecipientName {
            get {
                return this.recipientNameField;
            }
            set {
                this.recipientNameField = value;
            }
        }
        
        public string RecipientCompanyName {
            get {
                return this.recipientCompanyNameField;
            }
            set {
                this.recipientCompanyNameField = value;
            }
        }
        
        public int DeliveryAttempts {
            get {
                return this.deliveryAttemptsField;
            }
            set {
                this.deliveryAttemptsField = value;
            }
        }
        
        public int DeliveryDuration {
            get {
                return this.deliveryDurationField;
            }
            set {
                this.deliveryDurationField = value;
            }
        }
        
        public int DeliverySpeed {
            get {
                return this.deliverySpeedField;
            }
            set {
                this.deliverySpeedField = value;
            }
        }
        
        public string ReceiveCSID {
            get {
                return this.receiveCSIDField;
            }
            set {
                this.receiveCSIDField = value;
            }
        }
        
        public int PageCount {
            get {
                return this.pageCountField;
            }
            set {
                this.pageCountField = value;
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
        
        public string StartDate {
            get {
                return this.startDateField;
            }
            set {
                this.startDateField = value;
            }
        }
        
        public string EndDate {
            get {
                return this.endDateField;
            }
            set {
                this.endDateField = value;
            }
        }
    }
}
