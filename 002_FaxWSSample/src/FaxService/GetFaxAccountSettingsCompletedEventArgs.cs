using System;
using System.Web.Services;
using System.ComponentModel;
using System.Web.Services.Protocols;

namespace FaxWSSample.FaxService {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class GetFaxAccountSettingsCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal GetFaxAccountSettingsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(results[0]));
            }
        }
        
        public FaxWSSample.FaxService.DornerelAccount AccountInfo {
            get {
                this.RaiseExceptionIfNecessary();
                return ((FaxWSSample.FaxService.DornerelAccount)(results[1]));
            }
        }
        
        public FaxWSSample.FaxService.WSError WSError {
            get {
                this.RaiseExceptionIfNecessary();
                return ((FaxWSSample.FaxService.WSError)(results[2]));
            }
        }
    }
}
