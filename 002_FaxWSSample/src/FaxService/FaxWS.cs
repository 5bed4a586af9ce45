namespace FaxWSSample.FaxService {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="FaxWS", Namespace="https://ws.velraro.com/fax/v5/FaxWS.wsdl")]
    public partial class FaxWS : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback GetFaxAccountSettingsOperationCompleted;
        
        private System.Threading.SendOrPostCallback CheckServiceOperationCompleted;
        
        private System.Threading.SendOrPostCallback SimpleSendFaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback SimpleGetFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxExOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxBroadcastOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxBroadcastExOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetRealTimeFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetRealTimeFaxStatusExOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetRealTimeFaxStatusEx2OperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxBroadcastReportOperationCompleted;
        
        private System.Threading.SendOrPostCallback CancelFaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxCoverListOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxBroadcastStatusOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        public FaxWS() {
            this.Url = global::FaxWSSample.Properties.Settings.Default.CSharpSample_FaxService_FaxWS;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public event GetFaxAccountSettingsCompletedEventHandler GetFaxAccountSettingsCompleted;
        
        public event CheckServiceCompletedEventHandler CheckServiceCompleted;
        
        public event SimpleSendFaxCompletedEventHandler SimpleSendFaxCompleted;
        
        public event SimpleGetFaxStatusCompletedEventHandler SimpleGetFaxStatusCompleted;
        
        public event SendFaxCompletedEventHandler SendFaxCompleted;
        
        public event SendFaxExCompletedEventHandler SendFaxExCompleted;
        
        public event SendFaxBroadcastCompletedEventHandler SendFaxBroadcastCompleted;
        
        public event SendFaxBroadcastExCompletedEventHandler SendFaxBroadcastExCompleted;
        
        public event GetFaxStatusCompletedEventHandler GetFaxStatusCompleted;
        
        public event GetRealTimeFaxStatusCompletedEventHandler GetRealTimeFaxStatusCompleted;
        
        public event GetRealTimeFaxStatusExCompletedEventHandler GetRealTimeFaxStatusExCompleted;
        
        public event GetRealTimeFaxStatusEx2CompletedEventHandler GetRealTimeFaxStatusEx2Completed;
        
        public event GetFaxBroadcastReportCompletedEventHandler GetFaxBroadcastReportCompleted;
        
        public event CancelFaxCompletedEventHandler CancelFaxCompleted;
        
        public event GetFaxCoverListCompletedEventHandler GetFaxCoverListCompleted;
        
        public event GetFaxBroadcastStatusCompletedEventHandler GetFaxBroadcastStatusCompleted;
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetFaxAccountSettings(string UserID, string strPIN, out DornerelAccount AccountInfo, out WSError WSError) {
            object[] results = this.Invoke("GetFaxAccountSettings", new object[] {
                        UserID,
                        strPIN});
            AccountInfo = ((DornerelAccount)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetFaxAccountSettings(string UserID, string strPIN, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetFaxAccountSettings", new object[] {
                        UserID,
                        strPIN}, callback, asyncState);
        }
        
        public bool EndGetFaxAccountSettings(System.IAsyncResult asyncResult, out DornerelAccount AccountInfo, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            AccountInfo = ((DornerelAccount)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetFaxAccountSettingsAsync(string UserID, string strPIN) {
            this.GetFaxAccountSettingsAsync(UserID, strPIN, null);
        }
        
        public void GetFaxAccountSettingsAsync(string UserID, string strPIN, object userState) {
            if ((this.GetFaxAccountSettingsOperationCompleted == null)) {
                this.GetFaxAccountSettingsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetFaxAccountSettingsOperationCompleted);
            }
            this.InvokeAsync("GetFaxAccountSettings", new object[] {
                        UserID,
                        strPIN}, this.GetFaxAccountSettingsOperationCompleted, userState);
        }
        
        private void OnGetFaxAccountSettingsOperationCompleted(object arg) {
            if ((this.GetFaxAccountSettingsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetFaxAccountSettingsCompleted(this, new GetFaxAccountSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public string CheckService() {
            object[] results = this.Invoke("CheckService", new object[0]);
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginCheckService(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CheckService", new object[0], callback, asyncState);
        }
        
        public string EndCheckService(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        public void CheckServiceAsync() {
            this.CheckServiceAsync(null);
        }
        
        public void CheckServiceAsync(object userState) {
            if ((this.CheckServiceOperationCompleted == null)) {
                this.CheckServiceOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCheckServiceOperationCompleted);
            }
            this.InvokeAsync("CheckService", new object[0], this.CheckServiceOperationCompleted, userState);
        }
        
        private void OnCheckServiceOperationCompleted(object arg) {
            if ((this.CheckServiceCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CheckServiceCompleted(this, new CheckServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="SimpleFaxSendResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public string SimpleSendFax(string UserID, string strPIN, string RecipientName, string FaxNumber, [System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")] byte[] TIFFJobFile) {
            object[] results = this.Invoke("SimpleSendFax", new object[] {
                        UserID,
                        strPIN,
                        RecipientName,
                        FaxNumber,
                        TIFFJobFile});
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginSimpleSendFax(string UserID, string strPIN, string RecipientName, string FaxNumber, byte[] TIFFJobFile, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SimpleSendFax", new object[] {
                        UserID,
                        strPIN,
                        RecipientName,
                        FaxNumber,
                        TIFFJobFile}, callback, asyncState);
        }
        
        public string EndSimpleSendFax(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        public void SimpleSendFaxAsync(string UserID, string strPIN, string RecipientName, string FaxNumber, byte[] TIFFJobFile) {
            this.SimpleSendFaxAsync(UserID, strPIN, RecipientName, FaxNumber, TIFFJobFile, null);
        }
        
        public void SimpleSendFaxAsync(string UserID, string strPIN, string RecipientName, string FaxNumber, byte[] TIFFJobFile, object userState) {
            if ((this.SimpleSendFaxOperationCompleted == null)) {
                this.SimpleSendFaxOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSimpleSendFaxOperationCompleted);
            }
            this.InvokeAsync("SimpleSendFax", new object[] {
                        UserID,
                        strPIN,
                        RecipientName,
                        FaxNumber,
                        TIFFJobFile}, this.SimpleSendFaxOperationCompleted, userState);
        }
        
        private void OnSimpleSendFaxOperationCompleted(object arg) {
            if ((this.SimpleSendFaxCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SimpleSendFaxCompleted(this, new SimpleSendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="SimpleFaxStatusResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public long SimpleGetFaxStatus(string UserID, string strPIN, string JobId) {
            object[] results = this.Invoke("SimpleGetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        JobId});
            return ((long)(results[0]));
        }
        
        public System.IAsyncResult BeginSimpleGetFaxStatus(string UserID, string strPIN, string JobId, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SimpleGetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        JobId}, callback, asyncState);
        }
        
        public long EndSimpleGetFaxStatus(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((long)(results[0]));
        }
        
        public void SimpleGetFaxStatusAsync(string UserID, string strPIN, string JobId) {
            this.SimpleGetFaxStatusAsync(UserID, strPIN, JobId, null);
        }
        
        public void SimpleGetFaxStatusAsync(string UserID, string strPIN, string JobId, object userState) {
            if ((this.SimpleGetFaxStatusOperationCompleted == null)) {
                this.SimpleGetFaxStatusOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSimpleGetFaxStatusOperationCompleted);
            }
            this.InvokeAsync("SimpleGetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        JobId}, this.SimpleGetFaxStatusOperationCompleted, userState);
        }
        
        private void OnSimpleGetFaxStatusOperationCompleted(object arg) {
            if ((this.SimpleGetFaxStatusCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SimpleGetFaxStatusCompleted(this, new SimpleGetFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxSendResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool SendFax(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobRecipient[] Recipients, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobFile[] FaxJobFiles, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out FaxJobId[] FaxJobIds, out long TTFP, out WSError WSError) {
            object[] results = this.Invoke("SendFax", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles});
            FaxJobIds = ((FaxJobId[])(results[1]));
            TTFP = ((long)(results[2]));
            WSError = ((WSError)(results[3]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginSendFax(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendFax", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles}, callback, asyncState);
        }
        
        public bool EndSendFax(System.IAsyncResult asyncResult, out FaxJobId[] FaxJobIds, out long TTFP, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxJobIds = ((FaxJobId[])(results[1]));
            TTFP = ((long)(results[2]));
            WSError = ((WSError)(results[3]));
            return ((bool)(results[0]));
        }
        
        public void SendFaxAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles) {
            this.SendFaxAsync(UserID, strPIN, Recipients, FaxJobFiles, null);
        }
        
        public void SendFaxAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, object userState) {
            if ((this.SendFaxOperationCompleted == null)) {
                this.SendFaxOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendFaxOperationCompleted);
            }
            this.InvokeAsync("SendFax", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles}, this.SendFaxOperationCompleted, userState);
        }
        
        private void OnSendFaxOperationCompleted(object arg) {
            if ((this.SendFaxCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendFaxCompleted(this, new SendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxSendExResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool SendFaxEx(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobRecipient[] Recipients, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobFile[] FaxJobFiles, FaxJob JobDetails, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out FaxJobId[] FaxJobIds, out long TTFP, out WSError WSError) {
            object[] results = this.Invoke("SendFaxEx", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails});
            FaxJobIds = ((FaxJobId[])(results[1]));
            TTFP = ((long)(results[2]));
            WSError = ((WSError)(results[3]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginSendFaxEx(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxJob JobDetails, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendFaxEx", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails}, callback, asyncState);
        }
        
        public bool EndSendFaxEx(System.IAsyncResult asyncResult, out FaxJobId[] FaxJobIds, out long TTFP, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxJobIds = ((FaxJobId[])(results[1]));
            TTFP = ((long)(results[2]));
            WSError = ((WSError)(results[3]));
            return ((bool)(results[0]));
        }
        
        public void SendFaxExAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxJob JobDetails) {
            this.SendFaxExAsync(UserID, strPIN, Recipients, FaxJobFiles, JobDetails, null);
        }
        
        public void SendFaxExAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxJob JobDetails, object userState) {
            if ((this.SendFaxExOperationCompleted == null)) {
                this.SendFaxExOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendFaxExOperationCompleted);
            }
            this.InvokeAsync("SendFaxEx", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails}, this.SendFaxExOperationCompleted, userState);
        }
        
        private void OnSendFaxExOperationCompleted(object arg) {
            if ((this.SendFaxExCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendFaxExCompleted(this, new SendFaxExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxBroadcastResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool SendFaxBroadcast(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobRecipient[] Recipients, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, out string FaxJobId, out WSError WSError) {
            object[] results = this.Invoke("SendFaxBroadcast", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails});
            FaxJobId = ((string)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginSendFaxBroadcast(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendFaxBroadcast", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails}, callback, asyncState);
        }
        
        public bool EndSendFaxBroadcast(System.IAsyncResult asyncResult, out string FaxJobId, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxJobId = ((string)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void SendFaxBroadcastAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails) {
            this.SendFaxBroadcastAsync(UserID, strPIN, Recipients, FaxJobFiles, JobDetails, null);
        }
        
        public void SendFaxBroadcastAsync(string UserID, string strPIN, FaxJobRecipient[] Recipients, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, object userState) {
            if ((this.SendFaxBroadcastOperationCompleted == null)) {
                this.SendFaxBroadcastOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendFaxBroadcastOperationCompleted);
            }
            this.InvokeAsync("SendFaxBroadcast", new object[] {
                        UserID,
                        strPIN,
                        Recipients,
                        FaxJobFiles,
                        JobDetails}, this.SendFaxBroadcastOperationCompleted, userState);
        }
        
        private void OnSendFaxBroadcastOperationCompleted(object arg) {
            if ((this.SendFaxBroadcastCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendFaxBroadcastCompleted(this, new SendFaxBroadcastCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxBroadcastExResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool SendFaxBroadcastEx(string UserID, string strPIN, [System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary")] byte[] CSVFile, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, out string FaxJobId, out WSError WSError) {
            object[] results = this.Invoke("SendFaxBroadcastEx", new object[] {
                        UserID,
                        strPIN,
                        CSVFile,
                        FaxJobFiles,
                        JobDetails});
            FaxJobId = ((string)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginSendFaxBroadcastEx(string UserID, string strPIN, byte[] CSVFile, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendFaxBroadcastEx", new object[] {
                        UserID,
                        strPIN,
                        CSVFile,
                        FaxJobFiles,
                        JobDetails}, callback, asyncState);
        }
        
        public bool EndSendFaxBroadcastEx(System.IAsyncResult asyncResult, out string FaxJobId, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxJobId = ((string)(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void SendFaxBroadcastExAsync(string UserID, string strPIN, byte[] CSVFile, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails) {
            this.SendFaxBroadcastExAsync(UserID, strPIN, CSVFile, FaxJobFiles, JobDetails, null);
        }
        
        public void SendFaxBroadcastExAsync(string UserID, string strPIN, byte[] CSVFile, FaxJobFile[] FaxJobFiles, FaxBroadcastJob JobDetails, object userState) {
            if ((this.SendFaxBroadcastExOperationCompleted == null)) {
                this.SendFaxBroadcastExOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendFaxBroadcastExOperationCompleted);
            }
            this.InvokeAsync("SendFaxBroadcastEx", new object[] {
                        UserID,
                        strPIN,
                        CSVFile,
                        FaxJobFiles,
                        JobDetails}, this.SendFaxBroadcastExOperationCompleted, userState);
        }
        
        private void OnSendFaxBroadcastExOperationCompleted(object arg) {
            if ((this.SendFaxBroadcastExCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendFaxBroadcastExCompleted(this, new SendFaxBroadcastExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxStatusResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetFaxStatus(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobId[] FaxJobIds, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out FaxStatus[] FaxStatusList, out WSError WSError) {
            object[] results = this.Invoke("GetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds});
            FaxStatusList = ((FaxStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetFaxStatus(string UserID, string strPIN, FaxJobId[] FaxJobIds, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, callback, asyncState);
        }
        
        public bool EndGetFaxStatus(System.IAsyncResult asyncResult, out FaxStatus[] FaxStatusList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxStatusList = ((FaxStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetFaxStatusAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds) {
            this.GetFaxStatusAsync(UserID, strPIN, FaxJobIds, null);
        }
        
        public void GetFaxStatusAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds, object userState) {
            if ((this.GetFaxStatusOperationCompleted == null)) {
                this.GetFaxStatusOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetFaxStatusOperationCompleted);
            }
            this.InvokeAsync("GetFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, this.GetFaxStatusOperationCompleted, userState);
        }
        
        private void OnGetFaxStatusOperationCompleted(object arg) {
            if ((this.GetFaxStatusCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetFaxStatusCompleted(this, new GetFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="RealTimeFaxStatusResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetRealTimeFaxStatus(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobId[] FaxJobIds, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out RealTimeFaxStatus[] FaxStatusList, out WSError WSError) {
            object[] results = this.Invoke("GetRealTimeFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds});
            FaxStatusList = ((RealTimeFaxStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetRealTimeFaxStatus(string UserID, string strPIN, FaxJobId[] FaxJobIds, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetRealTimeFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, callback, asyncState);
        }
        
        public bool EndGetRealTimeFaxStatus(System.IAsyncResult asyncResult, out RealTimeFaxStatus[] FaxStatusList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxStatusList = ((RealTimeFaxStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetRealTimeFaxStatusAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds) {
            this.GetRealTimeFaxStatusAsync(UserID, strPIN, FaxJobIds, null);
        }
        
        public void GetRealTimeFaxStatusAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds, object userState) {
            if ((this.GetRealTimeFaxStatusOperationCompleted == null)) {
                this.GetRealTimeFaxStatusOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetRealTimeFaxStatusOperationCompleted);
            }
            this.InvokeAsync("GetRealTimeFaxStatus", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, this.GetRealTimeFaxStatusOperationCompleted, userState);
        }
        
        private void OnGetRealTimeFaxStatusOperationCompleted(object arg) {
            if ((this.GetRealTimeFaxStatusCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetRealTimeFaxStatusCompleted(this, new GetRealTimeFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="RealTimeFaxStatusExResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetRealTimeFaxStatusEx(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobId[] FaxJobIds, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out RealTimeFaxStatusEx[] FaxStatusList, out WSError WSError) {
            object[] results = this.Invoke("GetRealTimeFaxStatusEx", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds});
            FaxStatusList = ((RealTimeFaxStatusEx[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetRealTimeFaxStatusEx(string UserID, string strPIN, FaxJobId[] FaxJobIds, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetRealTimeFaxStatusEx", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, callback, asyncState);
        }
        
        public bool EndGetRealTimeFaxStatusEx(System.IAsyncResult asyncResult, out RealTimeFaxStatusEx[] FaxStatusList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxStatusList = ((RealTimeFaxStatusEx[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetRealTimeFaxStatusExAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds) {
            this.GetRealTimeFaxStatusExAsync(UserID, strPIN, FaxJobIds, null);
        }
        
        public void GetRealTimeFaxStatusExAsync(string UserID, string strPIN, FaxJobId[] FaxJobIds, object userState) {
            if ((this.GetRealTimeFaxStatusExOperationCompleted == null)) {
                this.GetRealTimeFaxStatusExOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetRealTimeFaxStatusExOperationCompleted);
            }
            this.InvokeAsync("GetRealTimeFaxStatusEx", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, this.GetRealTimeFaxStatusExOperationCompleted, userState);
        }
        
        private void OnGetRealTimeFaxStatusExOperationCompleted(object arg) {
            if ((this.GetRealTimeFaxStatusExCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetRealTimeFaxStatusExCompleted(this, new GetRealTimeFaxStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="RealTimeFaxStatusEx2Response", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetRealTimeFaxStatusEx2(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] FaxJobId[] FaxJobIds, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out RealTimeFaxStatusEx2[] FaxStatusList, out WSError WSError) {
            object[] results = this.Invoke("GetRealTimeFaxStatusEx2", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds});
            FaxStatusList = ((RealTimeFaxStatusEx2[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetRealTimeFaxStatusEx2(string UserID, string strPIN, FaxJobId[] FaxJobIds, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetRealTimeFaxStatusEx2", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, callback, asyncState);
        }
        
        public bool EndGetRealTimeFaxStatusEx2(System.IAsyncResult asyncResult, out RealTimeFaxStatusEx2[] FaxStatusList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxStatusList = ((RealTimeFaxStatusEx2[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetRealTimeFaxStatusEx2Async(string UserID, string strPIN, FaxJobId[] FaxJobIds) {
            this.GetRealTimeFaxStatusEx2Async(UserID, strPIN, FaxJobIds, null);
        }
        
        public void GetRealTimeFaxStatusEx2Async(string UserID, string strPIN, FaxJobId[] FaxJobIds, object userState) {
            if ((this.GetRealTimeFaxStatusEx2OperationCompleted == null)) {
                this.GetRealTimeFaxStatusEx2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetRealTimeFaxStatusEx2OperationCompleted);
            }
            this.InvokeAsync("GetRealTimeFaxStatusEx2", new object[] {
                        UserID,
                        strPIN,
                        FaxJobIds}, this.GetRealTimeFaxStatusEx2OperationCompleted, userState);
        }
        
        private void OnGetRealTimeFaxStatusEx2OperationCompleted(object arg) {
            if ((this.GetRealTimeFaxStatusEx2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetRealTimeFaxStatusEx2Completed(this, new GetRealTimeFaxStatusEx2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetFaxBroadcastReport(string UserID, string strPIN, string JobId, int RecipientType, string RecipAddress, out WSError WSError) {
            object[] results = this.Invoke("GetFaxBroadcastReport", new object[] {
                        UserID,
                        strPIN,
                        JobId,
                        RecipientType,
                        RecipAddress});
            WSError = ((WSError)(results[1]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetFaxBroadcastReport(string UserID, string strPIN, string JobId, int RecipientType, string RecipAddress, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetFaxBroadcastReport", new object[] {
                        UserID,
                        strPIN,
                        JobId,
                        RecipientType,
                        RecipAddress}, callback, asyncState);
        }
        
        public bool EndGetFaxBroadcastReport(System.IAsyncResult asyncResult, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            WSError = ((WSError)(results[1]));
            return ((bool)(results[0]));
        }
        
        public void GetFaxBroadcastReportAsync(string UserID, string strPIN, string JobId, int RecipientType, string RecipAddress) {
            this.GetFaxBroadcastReportAsync(UserID, strPIN, JobId, RecipientType, RecipAddress, null);
        }
        
        public void GetFaxBroadcastReportAsync(string UserID, string strPIN, string JobId, int RecipientType, string RecipAddress, object userState) {
            if ((this.GetFaxBroadcastReportOperationCompleted == null)) {
                this.GetFaxBroadcastReportOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetFaxBroadcastReportOperationCompleted);
            }
            this.InvokeAsync("GetFaxBroadcastReport", new object[] {
                        UserID,
                        strPIN,
                        JobId,
                        RecipientType,
                        RecipAddress}, this.GetFaxBroadcastReportOperationCompleted, userState);
        }
        
        private void OnGetFaxBroadcastReportOperationCompleted(object arg) {
            if ((this.GetFaxBroadcastReportCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetFaxBroadcastReportCompleted(this, new GetFaxBroadcastReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool CancelFax(string UserID, string strPIN, string JobId, out WSError WSError) {
            object[] results = this.Invoke("CancelFax", new object[] {
                        UserID,
                        strPIN,
                        JobId});
            WSError = ((WSError)(results[1]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginCancelFax(string UserID, string strPIN, string JobId, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CancelFax", new object[] {
                        UserID,
                        strPIN,
                        JobId}, callback, asyncState);
        }
        
        public bool EndCancelFax(System.IAsyncResult asyncResult, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            WSError = ((WSError)(results[1]));
            return ((bool)(results[0]));
        }
        
        public void CancelFaxAsync(string UserID, string strPIN, string JobId) {
            this.CancelFaxAsync(UserID, strPIN, JobId, null);
        }
        
        public void CancelFaxAsync(string UserID, string strPIN, string JobId, object userState) {
            if ((this.CancelFaxOperationCompleted == null)) {
                this.CancelFaxOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCancelFaxOperationCompleted);
            }
            this.InvokeAsync("CancelFax", new object[] {
                        UserID,
                        strPIN,
                        JobId}, this.CancelFaxOperationCompleted, userState);
        }
        
        private void OnCancelFaxOperationCompleted(object arg) {
            if ((this.CancelFaxCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CancelFaxCompleted(this, new CancelFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxCoverResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetFaxCoverList(string UserID, string strPIN, [System.Xml.Serialization.XmlArrayItemAttribute("item")] out FaxCover[] FaxCoverList, out WSError WSError) {
            object[] results = this.Invoke("GetFaxCoverList", new object[] {
                        UserID,
                        strPIN});
            FaxCoverList = ((FaxCover[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetFaxCoverList(string UserID, string strPIN, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetFaxCoverList", new object[] {
                        UserID,
                        strPIN}, callback, asyncState);
        }
        
        public bool EndGetFaxCoverList(System.IAsyncResult asyncResult, out FaxCover[] FaxCoverList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            FaxCoverList = ((FaxCover[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetFaxCoverListAsync(string UserID, string strPIN) {
            this.GetFaxCoverListAsync(UserID, strPIN, null);
        }
        
        public void GetFaxCoverListAsync(string UserID, string strPIN, object userState) {
            if ((this.GetFaxCoverListOperationCompleted == null)) {
                this.GetFaxCoverListOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetFaxCoverListOperationCompleted);
            }
            this.InvokeAsync("GetFaxCoverList", new object[] {
                        UserID,
                        strPIN}, this.GetFaxCoverListOperationCompleted, userState);
        }
        
        private void OnGetFaxCoverListOperationCompleted(object arg) {
            if ((this.GetFaxCoverListCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetFaxCoverListCompleted(this, new GetFaxCoverListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="urn:FaxWS", ResponseElementName="FaxBroadcastStatusResponse", ResponseNamespace="urn:FaxWS", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return")]
        public bool GetFaxBroadcastStatus(string UserID, string strPIN, FaxBroadcastStatusRequest request, [System.Xml.Serialization.XmlArrayItemAttribute("item")] [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] out RecipientStatus[] RecipientStatusList, out WSError WSError) {
            object[] results = this.Invoke("GetFaxBroadcastStatus", new object[] {
                        UserID,
                        strPIN,
                        request});
            RecipientStatusList = ((RecipientStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public System.IAsyncResult BeginGetFaxBroadcastStatus(string UserID, string strPIN, FaxBroadcastStatusRequest request, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetFaxBroadcastStatus", new object[] {
                        UserID,
                        strPIN,
                        request}, callback, asyncState);
        }
        
        public bool EndGetFaxBroadcastStatus(System.IAsyncResult asyncResult, out RecipientStatus[] RecipientStatusList, out WSError WSError) {
            object[] results = this.EndInvoke(asyncResult);
            RecipientStatusList = ((RecipientStatus[])(results[1]));
            WSError = ((WSError)(results[2]));
            return ((bool)(results[0]));
        }
        
        public void GetFaxBroadcastStatusAsync(string UserID, string strPIN, FaxBroadcastStatusRequest request) {
            this.GetFaxBroadcastStatusAsync(UserID, strPIN, request, null);
        }
        
        public void GetFaxBroadcastStatusAsync(string UserID, string strPIN, FaxBroadcastStatusRequest request, object userState) {
            if ((this.GetFaxBroadcastStatusOperationCompleted == null)) {
                this.GetFaxBroadcastStatusOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetFaxBroadcastStatusOperationCompleted);
            }
            this.InvokeAsync("GetFaxBroadcastStatus", new object[] {
                        UserID,
                        strPIN,
                        request}, this.GetFaxBroadcastStatusOperationCompleted, userState);
        }
        
        private void OnGetFaxBroadcastStatusOperationCompleted(object arg) {
            if ((this.GetFaxBroadcastStatusCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetFaxBroadcastStatusCompleted(this, new GetFaxBroadcastStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}
