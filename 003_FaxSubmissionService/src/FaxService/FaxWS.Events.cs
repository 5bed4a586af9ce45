#pragma warning disable 1591

namespace FaxSubmissionService.FaxService {
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="FaxWSBinding", Namespace="http://tempuri.org/")]
    public partial class FaxWS : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback CancelFaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxBroadcastReportOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxCoverListOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetRealTimeFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetRealTimeFaxStatusExOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxBroadcastOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxBroadcastExOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendFaxExOperationCompleted;
        
        private System.Threading.SendOrPostCallback SimpleGetFaxStatusOperationCompleted;
        
        private System.Threading.SendOrPostCallback SimpleSendFaxOperationCompleted;
        
        /// <remarks/>
        public FaxWS() {
            this.Url = System.Configuration.ConfigurationManager.AppSettings["FaxWSUrl"];
        }
        
        /// <remarks/>
        public event CancelFaxCompletedEventHandler CancelFaxCompleted;
        
        /// <remarks/>
        public event GetFaxBroadcastReportCompletedEventHandler GetFaxBroadcastReportCompleted;
        
        /// <remarks/>
        public event GetFaxCoverListCompletedEventHandler GetFaxCoverListCompleted;
        
        /// <remarks/>
        public event GetFaxStatusCompletedEventHandler GetFaxStatusCompleted;
        
        /// <remarks/>
        public event GetRealTimeFaxStatusCompletedEventHandler GetRealTimeFaxStatusCompleted;
        
        /// <remarks/>
        public event GetRealTimeFaxStatusExCompletedEventHandler GetRealTimeFaxStatusExCompleted;
        
        /// <remarks/>
        public event SendFaxBroadcastCompletedEventHandler SendFaxBroadcastCompleted;
        
        /// <remarks/>
        public event SendFaxBroadcastExCompletedEventHandler SendFaxBroadcastExCompleted;
        
        /// <remarks/>
        public event SendFaxCompletedEventHandler SendFaxCompleted;
        
        /// <remarks/>
        public event SendFaxExCompletedEventHandler SendFaxExCompleted;
        
        /// <remarks/>
        public event SimpleGetFaxStatusCompletedEventHandler SimpleGetFaxStatusCompleted;
        
        /// <remarks/>
        public event SimpleSendFaxCompletedEventHandler SimpleSendFaxCompleted;
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void CancelFaxCompletedEventHandler(object sender, CancelFaxCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void GetFaxBroadcastReportCompletedEventHandler(object sender, GetFaxBroadcastReportCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void GetFaxCoverListCompletedEventHandler(object sender, GetFaxCoverListCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void GetFaxStatusCompletedEventHandler(object sender, GetFaxStatusCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void GetRealTimeFaxStatusCompletedEventHandler(object sender, GetRealTimeFaxStatusCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void GetRealTimeFaxStatusExCompletedEventHandler(object sender, GetRealTimeFaxStatusExCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SendFaxBroadcastCompletedEventHandler(object sender, SendFaxBroadcastCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SendFaxBroadcastExCompletedEventHandler(object sender, SendFaxBroadcastExCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SendFaxCompletedEventHandler(object sender, SendFaxCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SendFaxExCompletedEventHandler(object sender, SendFaxExCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SimpleGetFaxStatusCompletedEventHandler(object sender, SimpleGetFaxStatusCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")]
    public delegate void SimpleSendFaxCompletedEventHandler(object sender, SimpleSendFaxCompletedEventArgs e);
}
