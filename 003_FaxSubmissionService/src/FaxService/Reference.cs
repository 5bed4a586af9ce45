namespace FaxSubmissionService.FaxService {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxJobRecipient {
        
        private string recipFaxNumberField;
        
        private string recipCompanyField;
        
        private string recipTitleField;
        
        private string recipNameField;
        
        private string recipSecureCSIDField;
        
        /// <remarks/>
        public string RecipFaxNumber {
            get {
                return this.recipFaxNumberField;
            }
            set {
                this.recipFaxNumberField = value;
            }
        }
        
        /// <remarks/>
        public string RecipCompany {
            get {
                return this.recipCompanyField;
            }
            set {
                this.recipCompanyField = value;
            }
        }
        
        /// <remarks/>
        public string RecipTitle {
            get {
                return this.recipTitleField;
            }
            set {
                this.recipTitleField = value;
            }
        }
        
        /// <remarks/>
        public string RecipName {
            get {
                return this.recipNameField;
            }
            set {
                this.recipNameField = value;
            }
        }
        
        /// <remarks/>
        public string RecipSecureCSID {
            get {
                return this.recipSecureCSIDField;
            }
            set {
                this.recipSecureCSIDField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxCover {
        
        private string faxCoverNameField;
        
        /// <remarks/>
        public string FaxCoverName {
            get {
                return this.faxCoverNameField;
            }
            set {
                this.faxCoverNameField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class RealTimeFaxStatusEx {
        
        private string faxJobIdField;
        
        private int faxJobStatusIdField;
        
        private string statusDescriptionField;
        
        private int recipientStateField;
        
        private int recipientCurrentPageCountField;
        
        private int recipientTotalPageCountField;
        
        private string faxDeliveryDateTimeField;
        
        private int faxDeliveryDurationField;
        
        private string remoteFaxCSIDField;
        
        private WSError errorField;
        
        /// <remarks/>
        public string FaxJobId {
            get {
                return this.faxJobIdField;
            }
            set {
                this.faxJobIdField = value;
            }
        }
        
        /// <remarks/>
        public int FaxJobStatusId {
            get {
                return this.faxJobStatusIdField;
            }
            set {
                this.faxJobStatusIdField = value;
            }
        }
        
        /// <remarks/>
        public string StatusDescription {
            get {
                return this.statusDescriptionField;
            }
            set {
                this.statusDescriptionField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientState {
            get {
                return this.recipientStateField;
            }
            set {
                this.recipientStateField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientCurrentPageCount {
            get {
                return this.recipientCurrentPageCountField;
            }
            set {
                this.recipientCurrentPageCountField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientTotalPageCount {
            get {
                return this.recipientTotalPageCountField;
            }
            set {
                this.recipientTotalPageCountField = value;
            }
        }
        
        /// <remarks/>
        public string FaxDeliveryDateTime {
            get {
                return this.faxDeliveryDateTimeField;
            }
            set {
                this.faxDeliveryDateTimeField = value;
            }
        }
        
        /// <remarks/>
        public int FaxDeliveryDuration {
            get {
                return this.faxDeliveryDurationField;
            }
            set {
                this.faxDeliveryDurationField = value;
            }
        }
        
        /// <remarks/>
        public string RemoteFaxCSID {
            get {
                return this.remoteFaxCSIDField;
            }
            set {
                this.remoteFaxCSIDField = value;
            }
        }
        
        /// <remarks/>
        public WSError Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class WSError {
        
        private int errorCodeField;
        
        private string errorStringField;
        
        /// <remarks/>
        public int ErrorCode {
            get {
                return this.errorCodeField;
            }
            set {
                this.errorCodeField = value;
            }
        }
        
        /// <remarks/>
        public string ErrorString {
            get {
                return this.errorStringField;
            }
            set {
                this.errorStringField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class RealTimeFaxStatus {
        
        private string faxJobIdField;
        
        private int faxJobStatusIdField;
        
        private string statusDescriptionField;
        
        private int recipientStateField;
        
        private int recipientCurrentPageCountField;
        
        private int recipientTotalPageCountField;
        
        private WSError errorField;
        
        /// <remarks/>
        public string FaxJobId {
            get {
                return this.faxJobIdField;
            }
            set {
                this.faxJobIdField = value;
            }
        }
        
        /// <remarks/>
        public int FaxJobStatusId {
            get {
                return this.faxJobStatusIdField;
            }
            set {
                this.faxJobStatusIdField = value;
            }
        }
        
        /// <remarks/>
        public string StatusDescription {
            get {
                return this.statusDescriptionField;
            }
            set {
                this.statusDescriptionField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientState {
            get {
                return this.recipientStateField;
            }
            set {
                this.recipientStateField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientCurrentPageCount {
            get {
                return this.recipientCurrentPageCountField;
            }
            set {
                this.recipientCurrentPageCountField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientTotalPageCount {
            get {
                return this.recipientTotalPageCountField;
            }
            set {
                this.recipientTotalPageCountField = value;
            }
        }
        
        /// <remarks/>
        public WSError Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxStatus {
        
        private string faxJobIdField;
        
        private int faxJobStatusIdField;
        
        private string statusDescriptionField;
        
        private WSError errorField;
        
        /// <remarks/>
        public string FaxJobId {
            get {
                return this.faxJobIdField;
            }
            set {
                this.faxJobIdField = value;
            }
        }
        
        /// <remarks/>
        public int FaxJobStatusId {
            get {
                return this.faxJobStatusIdField;
            }
            set {
                this.faxJobStatusIdField = value;
            }
        }
        
        /// <remarks/>
        public string StatusDescription {
            get {
                return this.statusDescriptionField;
            }
            set {
                this.statusDescriptionField = value;
            }
        }
        
        /// <remarks/>
        public WSError Error {
            get {
                return this.errorField;
            }
            set {
                this.errorField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxBroadcastJob {
        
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

        /// <remarks/>
        public int JobScheduleStartType {
            get {
                return this.jobScheduleStartTypeField;
            }
            set {
                this.jobScheduleStartTypeField = value;
            }
        }
        
        /// <remarks/>
        public string JobScheduleStartDate {
            get {
                return this.jobScheduleStartDateField;
            }
            set {
                this.jobScheduleStartDateField = value;
            }
        }
        
        /// <remarks/>
        public string JobExpiryDate {
            get {
                return this.jobExpiryDateField;
            }
            set {
                this.jobExpiryDateField = value;
            }
        }
        
        /// <remarks/>
        public string SenderCSID {
            get {
                return this.senderCSIDField;
            }
            set {
                this.senderCSIDField = value;
            }
        }
        
        /// <remarks/>
        public string SenderName {
            get {
                return this.senderNameField;
            }
            set {
                this.senderNameField = value;
            }
        }
        
        /// <remarks/>
        public string SenderCompany {
            get {
                return this.senderCompanyField;
            }
            set {
                this.senderCompanyField = value;
            }
        }
        
        /// <remarks/>
        public string SenderPhone {
            get {
                return this.senderPhoneField;
            }
            set {
                this.senderPhoneField = value;
            }
        }
        
        /// <remarks/>
        public string SenderAddress1 {
            get {
                return this.senderAddress1Field;
            }
            set {
                this.senderAddress1Field = value;
            }
        }
        
        /// <remarks/>
        public string SenderAddress2 {
            get {
                return this.senderAddress2Field;
            }
            set {
                this.senderAddress2Field = value;
            }
        }
        
        /// <remarks/>
        public string SenderCity {
            get {
                return this.senderCityField;
            }
            set {
                this.senderCityField = value;
            }
        }
        
        /// <remarks/>
        public string SenderState {
            get {
                return this.senderStateField;
            }
            set {
                this.senderStateField = value;
            }
        }
        
        /// <remarks/>
        public string SenderZip {
            get {
                return this.senderZipField;
            }
            set {
                this.senderZipField = value;
            }
        }
        
        /// <remarks/>
        public string SenderCountry {
            get {
                return this.senderCountryField;
            }
            set {
                this.senderCountryField = value;
            }
        }
        
        /// <remarks/>
        public string CoverName {
            get {
                return this.coverNameField;
            }
            set {
                this.coverNameField = value;
            }
        }
        
        /// <remarks/>
        public string CoverSubject {
            get {
                return this.coverSubjectField;
            }
            set {
                this.coverSubjectField = value;
            }
        }
        
        /// <remarks/>
        public string Resolution {
            get {
                return this.resolutionField;
            }
            set {
                this.resolutionField = value;
            }
        }
        
        /// <remarks/>
        public string UserField1 {
            get {
                return this.userField1Field;
            }
            set {
                this.userField1Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField2 {
            get {
                return this.userField2Field;
            }
            set {
                this.userField2Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField3 {
            get {
                return this.userField3Field;
            }
            set {
                this.userField3Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField4 {
            get {
                return this.userField4Field;
            }
            set {
                this.userField4Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField5 {
            get {
                return this.userField5Field;
            }
            set {
                this.userField5Field = value;
            }
        }
        
        /// <remarks/>
        public string ExceptionDestination {
            get {
                return this.exceptionDestinationField;
            }
            set {
                this.exceptionDestinationField = value;
            }
        }
        
        /// <remarks/>
        public string SenderFax {
            get {
                return this.senderFaxField;
            }
            set {
                this.senderFaxField = value;
            }
        }
        
        /// <remarks/>
        public string SoftwareClient {
            get {
                return this.softwareClientField;
            }
            set {
                this.softwareClientField = value;
            }
        }
        
        /// <remarks/>
        public string CoverText {
            get {
                return this.coverTextField;
            }
            set {
                this.coverTextField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxJob {
        
        private int jobScheduleStartTypeField;
        
        private string jobScheduleStartDateField;
        
        private string jobExpiryDateField;
        
        private string senderCSIDField;
        
        private string senderNameField;
        
        private string senderCompanyField;
        
        private string senderPhoneField;
        
        private string coverTextField;
        
        private string coverNameField;
        
        private string coverSubjectField;
        
        private string referenceIdField;
        
        private string resolutionField;
        
        private string senderFaxField;
        
        private string softwareClientField;
        
        private int notifyTypeField;
        
        private int notifyIncludeDeliveredImageField;
        
        private string notifyDestinationField;
        
        private string notifyAuthUserField;
        
        private string notifyAuthPasswordField;
        
        /// <remarks/>
        public int JobScheduleStartType {
            get {
                return this.jobScheduleStartTypeField;
            }
            set {
                this.jobScheduleStartTypeField = value;
            }
        }
        
        /// <remarks/>
        public string JobScheduleStartDate {
            get {
                return this.jobScheduleStartDateField;
            }
            set {
                this.jobScheduleStartDateField = value;
            }
        }
        
        /// <remarks/>
        public string JobExpiryDate {
            get {
                return this.jobExpiryDateField;
            }
            set {
                this.jobExpiryDateField = value;
            }
        }
        
        /// <remarks/>
        public string SenderCSID {
            get {
                return this.senderCSIDField;
            }
            set {
                this.senderCSIDField = value;
            }
        }
        
        /// <remarks/>
        public string SenderName {
            get {
                return this.senderNameField;
            }
            set {
                this.senderNameField = value;
            }
        }
        
        /// <remarks/>
        public string SenderCompany {
            get {
                return this.senderCompanyField;
            }
            set {
                this.senderCompanyField = value;
            }
        }
        
        /// <remarks/>
        public string SenderPhone {
            get {
                return this.senderPhoneField;
            }
            set {
                this.senderPhoneField = value;
            }
        }
        
        /// <remarks/>
        public string CoverText {
            get {
                return this.coverTextField;
            }
            set {
                this.coverTextField = value;
            }
        }
        
        /// <remarks/>
        public string CoverName {
            get {
                return this.coverNameField;
            }
            set {
                this.coverNameField = value;
            }
        }
        
        /// <remarks/>
        public string CoverSubject {
            get {
                return this.coverSubjectField;
            }
            set {
                this.coverSubjectField = value;
            }
        }
        
        /// <remarks/>
        public string ReferenceId {
            get {
                return this.referenceIdField;
            }
            set {
                this.referenceIdField = value;
            }
        }
        
        /// <remarks/>
        public string Resolution {
            get {
                return this.resolutionField;
            }
            set {
                this.resolutionField = value;
            }
        }
        
        /// <remarks/>
        public string SenderFax {
            get {
                return this.senderFaxField;
            }
            set {
                this.senderFaxField = value;
            }
        }
        
        /// <remarks/>
        public string SoftwareClient {
            get {
                return this.softwareClientField;
            }
            set {
                this.softwareClientField = value;
            }
        }
        
        /// <remarks/>
        public int NotifyType {
            get {
                return this.notifyTypeField;
            }
            set {
                this.notifyTypeField = value;
            }
        }
        
        /// <remarks/>
        public int NotifyIncludeDeliveredImage {
            get {
                return this.notifyIncludeDeliveredImageField;
            }
            set {
                this.notifyIncludeDeliveredImageField = value;
            }
        }
        
        /// <remarks/>
        public string NotifyDestination {
            get {
                return this.notifyDestinationField;
            }
            set {
                this.notifyDestinationField = value;
            }
        }
        
        /// <remarks/>
        public string NotifyAuthUser {
            get {
                return this.notifyAuthUserField;
            }
            set {
                this.notifyAuthUserField = value;
            }
        }
        
        /// <remarks/>
        public string NotifyAuthPassword {
            get {
                return this.notifyAuthPasswordField;
            }
            set {
                this.notifyAuthPasswordField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxJobId {
        
        private string jobIdField;
        
        /// <remarks/>
        public string JobId {
            get {
                return this.jobIdField;
            }
            set {
                this.jobIdField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxJobFile {
        
        private int fileIndexField;
        
        private int fileTypeIdField;
        
        private byte[] fileDataField;
        
        /// <remarks/>
        public int FileIndex {
            get {
                return this.fileIndexField;
            }
            set {
                this.fileIndexField = value;
            }
        }
        
        /// <remarks/>
        public int FileTypeId {
            get {
                return this.fileTypeIdField;
            }
            set {
                this.fileTypeIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")]
        public byte[] FileData {
            get {
                return this.fileDataField;
            }
            set {
                this.fileDataField = value;
            }
        }
    }
}
