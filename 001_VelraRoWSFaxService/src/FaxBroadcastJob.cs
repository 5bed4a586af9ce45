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
    public class FaxBroadcastJob {
        
        private int jobScheduleStartTypeField;
        
        private string jobScheduleStartDateField;
        
        private string jobExpiryDateField;
        
        private string senderCSIDField;
        
        private string senderNameField;
        
        private string senderCompanyField;
        
        private string senderPhoneField;
        
        private string senderAddress1Field;
        
        private string senderAddress2Field;
        
        private string senderCityField;
        
        private string senderStateField;
        
        private string senderZipField;
        
        private string senderCountryField;
        
        private string coverNameField;
        
        private string coverSubjectField;
        
        private string resolutionField;
        
        private string userField1Field;
        
        private string userField2Field;
        
        private string userField3Field;
        
        private string userField4Field;
        
        private string userField5Field;
        
        private string exceptionDestinationField;
        
        private string senderFaxField;
        
        private string softwareClientField;
        
        private string coverTextField;
        
        private string userField6Field;
        
        private string userField7Field;
        
        private string userField8Field;
        
        private string userField9Field;
        
        private string userField10Field;
        
        private string userField11Field;
        
        private string userField12Field;
        
        public int JobScheduleStartType {
            get {
                return this.jobScheduleStartTypeField;
            }
            set {
                this.jobScheduleStartTypeField = value;
            }
        }
        
        public string JobScheduleStartDate {
            get {
                return this.jobScheduleStartDateField;
            }
            set {
                this.jobScheduleStartDateField = value;
            }
        }
        
        public string JobExpiryDate {
            get {
                return this.jobExpiryDateField;
            }
            set {
                this.jobExpiryDateField = value;
            }
        }
        
        public string SenderCSID {
            get {
                return this.senderCSIDField;
            }
            set {
                this.senderCSIDField = value;
            }
        }
        
        public string SenderName {
            get {
                return this.senderNameField;
            }
            set {
                this.senderNameField = value;
            }
        }
        
        public string SenderCompany {
            get {
                return this.senderCompanyField;
            }
            set {
                this.senderCompanyField = value;
            }
        }
        
        public string SenderPhone {
            get {
                return this.senderPhoneField;
            }
            set {
                this.senderPhoneField = value;
            }
        }
        
        public string SenderAddress1 {
            get {
                return this.senderAddress1Field;
            }
            set {
                this.senderAddress1Field = value;
            }
        }
        
        public string SenderAddress2 {
            get {
                return this.senderAddress2Field;
            }
            set {
                this.senderAddress2Field = value;
            }
        }
        
        public string SenderCity {
            get {
                return this.senderCityField;
            }
            set {
                this.senderCityField = value;
            }
        }
        
        public string SenderState {
            get {
                return this.senderStateField;
            }
            set {
                this.senderStateField = value;
            }
        }
        
        public string SenderZip {
            get {
                return this.senderZipField;
            }
            set {
                this.senderZipField = value;
            }
        }
        
        public string SenderCountry {
            get {
                return this.senderCountryField;
            }
            set {
                this.senderCountryField = value;
            }
        }
        
        public string CoverName {
            get {
                return this.coverNameField;
            }
            set {
                this.coverNameField = value;
            }
        }
        
        public string CoverSubject {
            get {
                return this.coverSubjectField;
            }
            set {
                this.coverSubjectField = value;
            }
        }
        
        public string Resolution {
            get {
                return this.resolutionField;
            }
            set {
                this.resolutionField = value;
            }
        }
        
        public string UserField1 {
            get {
                return this.userField1Field;
            }
            set {
                this.userField1Field = value;
            }
        }
        
        public string UserField2 {
            get {
                return this.userField2Field;
            }
            set {
                this.userField2Field = value;
            }
        }
        
        public string UserField3 {
            get {
                return this.userField3Field;
            }
            set {
                this.userField3Field = value;
            }
        }
        
        public string UserField4 {
            get {
                return this.userField4Field;
            }
            set {
                this.userField4Field = value;
            }
        }
        
        public string UserField5 {
            get {
                return this.userField5Field;
            }
            set {
                this.userField5Field = value;
            }
        }
        
        public string ExceptionDestination {
            get {
                return this.exceptionDestinationField;
            }
            set {
                this.exceptionDestinationField = value;
            }
        }
        
        public string SenderFax {
            get {
                return this.senderFaxField;
            }
            set {
                this.senderFaxField = value;
            }
        }
        
        public string SoftwareClient {
            get {
                return this.softwareClientField;
            }
            set {
                this.softwareClientField = value;
            }
        }
        
        public string CoverText {
            get {
                return this.coverTextField;
            }
            set {
                this.coverTextField = value;
            }
        }
        
        public string UserField6 {
            get {
                return this.userField6Field;
            }
            set {
                this.userField6Field = value;
            }
        }
        
        public string UserField7 {
            get {
                return this.userField7Field;
            }
            set {
                this.userField7Field = value;
            }
        }
        
        public string UserField8 {
            get {
                return this.userField8Field;
            }
            set {
                this.userField8Field = value;
            }
        }
        
        public string UserField9 {
            get {
                return this.userField9Field;
            }
            set {
                this.userField9Field = value;
            }
        }
        
        public string UserField10 {
            get {
                return this.userField10Field;
            }
            set {
                this.userField10Field = value;
            }
        }
        
        public string UserField11 {
            get {
                return this.userField11Field;
            }
            set {
                this.userField11Field = value;
            }
        }
        
        public string UserField12 {
            get {
                return this.userField12Field;
            }
            set {
                this.userField12Field = value;
            }
        }
    }
}
