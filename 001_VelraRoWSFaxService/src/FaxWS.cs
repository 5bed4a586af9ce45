namespace VelraRoWS.FaxService {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    
    
    /// <summary>
    /// Proxy for the fax web service; its address is the VelraRoWS_FaxService_FaxWS setting of the
    /// program's config file.
    /// </summary>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="FaxWS", Namespace="https://ws.velraro.com/fax/v5/FaxWS.wsdl")]
    public partial class FaxWS : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        public FaxWS() {
            this.Url = global::VelraRoWS.Properties.Settings.Default.VelraRoWS_FaxService_FaxWS;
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
    }
}
