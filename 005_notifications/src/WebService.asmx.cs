/*
 * Exposes a SOAP operation that takes each notification field as a separate parameter, with the
 * image sent as base64. It copies the parameters into a NotificationRequest and hands it to
 * RequestFileWriter, which uses the configured storage folder. Messages use the wrapped
 * document/literal style under the C3FDNS namespace.
 */
using log4net;
using System.Web;
using System.Web.Services;

namespace notifications
{
    [WebService(Namespace = "C3FDNS")]
    [WebServiceBinding(Name = "FaxDeliveryNotificationServiceSoap", Namespace = "C3FDNS")]
    public class FaxDeliveryNotificationService : System.Web.Services.WebService
    {
        [WebMethod]
        [System.Web.Services.Protocols.SoapDocumentMethod(
            "C3FDNS/FaxDeliveryNotification", 
            RequestNamespace = "C3FDNS", 
            ResponseNamespace = "C3FDNS", 
            Use = System.Web.Services.Description.SoapBindingUse.Literal, 
            ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string FaxDeliveryNotification(
            string AccountId, 
            string ReferenceId, 
            string FaxJobId, 
            int FaxJobStatusId, 
            string StatusDescription, 
            int PageCount, 
            string FaxDeliveryDateTime, 
            int FaxDeliveryDuration, 
            string RemoteFaxCSID, 
            int ErrorCode, 
            string ErrorString, 
            [System.Xml.Serialization.XmlElementAttribute(DataType = "base64Binary")] byte[] DeliveredImage)
        {
            // The request is built directly from typed parameters, so unlike the collection
            // constructor no integer parsing happens here.
            NotificationRequest notificationRequest = new NotificationRequest
            {
                AccountId = AccountId,
                DeliveredImage = DeliveredImage,
                ErrorCode = ErrorCode,
                ErrorString = ErrorString,
                FaxDeliveryDateTime = FaxDeliveryDateTime,
                FaxDeliveryDuration = FaxDeliveryDuration,
                FaxJobId = FaxJobId,
                FaxJobStatusId = FaxJobStatusId,
                PageCount = PageCount,
                ReferenceId = ReferenceId,
                RemoteFaxCSID = RemoteFaxCSID,
                StatusDescription = StatusDescription
            };

            RequestFileWriter writer = new RequestFileWriter(notificationRequest);
            writer.Write();

            // Reached only when Write returns. An exception from Write is not caught here, so it
            // reaches the caller as a SOAP fault.
            return "Success";
        }
    }
}
