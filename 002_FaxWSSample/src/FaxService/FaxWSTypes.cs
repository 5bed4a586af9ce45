using System;
using System.Web.Services;
using System.Xml;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using System.Web.Services.Protocols;
using System.Web.Services.Description;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.Xml.Serialization;


namespace FaxWSSample.FaxService {
    using System.Diagnostics;
    using System.Xml.Serialization;
    using System;
    using System.Web.Services.Protocols;
    using System.ComponentModel;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxJobRecipient {
        
        private string recipFaxNumberField;
        
        private string recipCompanyField;
        
        private string recipTitleField;
        
        private string recipNameField;
        
        private string recipSecureCSIDField;
        
        private string recipFirstNameField;
        
        private string recipLastNameField;
        
        private string recipAddress1Field;
        
        private string recipAddress2Field;
        
        private string recipCityField;
        
        private string recipStateField;
        
        private string recipZipcodeField;
        
        private string recipCountryField;
        
        private string recipVoiceNumberField;
        
        private string recipField1Field;
        
        private string recipField2Field;
        
        private string recipField3Field;
        
        private string recipField4Field;
        
        private string recipField5Field;
        
        private string recipField6Field;
        
        private string recipField7Field;
        
        private string recipField8Field;
        
        private string recipField9Field;
        
        private string recipField10Field;
        
        private string recipField11Field;
        
        private string recipField12Field;
        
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
        
        /// <remarks/>
        public string RecipFirstName {
            get {
                return this.recipFirstNameField;
            }
            set {
                this.recipFirstNameField = value;
            }
        }
        
        /// <remarks/>
        public string RecipLastName {
            get {
                return this.recipLastNameField;
            }
            set {
                this.recipLastNameField = value;
            }
        }
        
        /// <remarks/>
        public string RecipAddress1 {
            get {
                return this.recipAddress1Field;
            }
            set {
                this.recipAddress1Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipAddress2 {
            get {
                return this.recipAddress2Field;
            }
            set {
                this.recipAddress2Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipCity {
            get {
                return this.recipCityField;
            }
            set {
                this.recipCityField = value;
            }
        }
        
        /// <remarks/>
        public string RecipState {
            get {
                return this.recipStateField;
            }
            set {
                this.recipStateField = value;
            }
        }
        
        /// <remarks/>
        public string RecipZipcode {
            get {
                return this.recipZipcodeField;
            }
            set {
                this.recipZipcodeField = value;
            }
        }
        
        /// <remarks/>
        public string RecipCountry {
            get {
                return this.recipCountryField;
            }
            set {
                this.recipCountryField = value;
            }
        }
        
        /// <remarks/>
        public string RecipVoiceNumber {
            get {
                return this.recipVoiceNumberField;
            }
            set {
                this.recipVoiceNumberField = value;
            }
        }
        
        /// <remarks/>
        public string RecipField1 {
            get {
                return this.recipField1Field;
            }
            set {
                this.recipField1Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField2 {
            get {
                return this.recipField2Field;
            }
            set {
                this.recipField2Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField3 {
            get {
                return this.recipField3Field;
            }
            set {
                this.recipField3Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField4 {
            get {
                return this.recipField4Field;
            }
            set {
                this.recipField4Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField5 {
            get {
                return this.recipField5Field;
            }
            set {
                this.recipField5Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField6 {
            get {
                return this.recipField6Field;
            }
            set {
                this.recipField6Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField7 {
            get {
                return this.recipField7Field;
            }
            set {
                this.recipField7Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField8 {
            get {
                return this.recipField8Field;
            }
            set {
                this.recipField8Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField9 {
            get {
                return this.recipField9Field;
            }
            set {
                this.recipField9Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField10 {
            get {
                return this.recipField10Field;
            }
            set {
                this.recipField10Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField11 {
            get {
                return this.recipField11Field;
            }
            set {
                this.recipField11Field = value;
            }
        }
        
        /// <remarks/>
        public string RecipField12 {
            get {
                return this.recipField12Field;
            }
            set {
                this.recipField12Field = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
        
        private string userField1Field;
        
        private string userField2Field;
        
        private string userField3Field;
        
        private string userField4Field;
        
        private string userField5Field;
        
        private string userField6Field;
        
        private string userField7Field;
        
        private string userField8Field;
        
        private string userField9Field;
        
        private string userField10Field;
        
        private string userField11Field;
        
        private string userField12Field;
        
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
        public string UserField6 {
            get {
                return this.userField6Field;
            }
            set {
                this.userField6Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField7 {
            get {
                return this.userField7Field;
            }
            set {
                this.userField7Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField8 {
            get {
                return this.userField8Field;
            }
            set {
                this.userField8Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField9 {
            get {
                return this.userField9Field;
            }
            set {
                this.userField9Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField10 {
            get {
                return this.userField10Field;
            }
            set {
                this.userField10Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField11 {
            get {
                return this.userField11Field;
            }
            set {
                this.userField11Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField12 {
            get {
                return this.userField12Field;
            }
            set {
                this.userField12Field = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class RealTimeFaxStatusEx2 {
        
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
        public string ReferenceId {
            get {
                return this.referenceIdField;
            }
            set {
                this.referenceIdField = value;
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
        
        private string userField6Field;
        
        private string userField7Field;
        
        private string userField8Field;
        
        private string userField9Field;

        private string userField10Field;

        private string userField11Field;

        private string userField12Field;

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
        
        /// <remarks/>
        public string UserField6 {
            get {
                return this.userField6Field;
            }
            set {
                this.userField6Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField7 {
            get {
                return this.userField7Field;
            }
            set {
                this.userField7Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField8 {
            get {
                return this.userField8Field;
            }
            set {
                this.userField8Field = value;
            }
        }
        
        /// <remarks/>
        public string UserField9 {
            get {
                return this.userField9Field;
            }
            set {
                this.userField9Field = value;
            }
        }

        /// <remarks/>
        public string UserField10 {
            get {
                return this.userField10Field;
            }
            set {
                this.userField10Field = value;
            }
        }

        /// <remarks/>
        public string UserField11 {
            get {
                return this.userField11Field;
            }
            set {
                this.userField11Field = value;
            }
        }

        /// <remarks/>
        public string UserField12 {
            get {
                return this.userField12Field;
            }
            set {
                this.userField12Field = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:FaxWS")]
    public partial class FaxBroadcastStatusRequest {
        
        private string jobIdField;
        
        private int startRecipientIdField;
        
        private int endRecipientIdField;

        private int recipientStatusField;

        public FaxBroadcastStatusRequest() {
            this.startRecipientIdField = -1;
            this.endRecipientIdField = -1;
            this.recipientStatusField = -1;
        }
        
        /// <remarks/>
        public string JobId {
            get {
                return this.jobIdField;
            }
            set {
                this.jobIdField = value;
            }
        }
        
        /// <remarks/>
        public int StartRecipientId {
            get {
                return this.startRecipientIdField;
            }
            set {
                this.startRecipientIdField = value;
            }
        }
        
        /// <remarks/>
        public int EndRecipientId {
            get {
                return this.endRecipientIdField;
            }
            set {
                this.endRecipientIdField = value;
            }
        }
        
        /// <remarks/>
        public int RecipientStatus {
            get {
                return this.recipientStatusField;
            }
            set {
                this.recipientStatusField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.SerializableAttribute()]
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
}
