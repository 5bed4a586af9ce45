/*
 * Page that stores a notification sent by POST as an XML document, a URL-encoded form, or a
 * multipart form with an optional image file. The content type decides how fields are gathered
 * into a name/value collection, which then becomes a NotificationRequest. A single uploaded file,
 * if present, becomes its image, and RequestFileWriter writes the result. Errors answer 500 with
 * the exception message as both the status description and the body.
 */
using System;
using System.Collections.Specialized;
using System.Web;
using System.Web.UI;
using System.Xml;
using log4net;

namespace notifications
{
public partial class HttpPost : Page
{
    private static ILog log = LogManager.GetLogger(typeof(HttpPost));

	protected void Page_Load(object sender, EventArgs e)
	{
		// Non-POST requests get 405, and Response.End stops processing before the body is read.
		if (Request.HttpMethod != "POST")
		{
            log.WarnFormat("Page requires POST but received {0}, request will be rejected", Request.HttpMethod);
            Response.StatusCode = 405;
            Response.StatusDescription = "HTTP Post Required";
		    Response.End();
		}

        try
        {
            log.Debug("Entering Page_Load");

            NameValueCollection collection = null;

            // Content types are compared by their start, so parameters such as "; charset=utf-8"
            // do not matter. A type no branch names leaves collection null, so the
            // NotificationRequest constructor throws and the caller gets 500.
            if (Request.ContentType.StartsWith("text/xml"))
            {
                System.IO.StreamReader sr = new System.IO.StreamReader(Request.InputStream);
                XmlDocument doc = new XmlDocument();
                // With no resolver, DTD and external entity references in the posted XML are not
                // fetched.
                doc.XmlResolver = null;
                doc.LoadXml(sr.ReadToEnd());

                // Each field comes from a child of the FaxInformation root under a different
                // element name, for example MessageId becomes FaxJobId and NumPages becomes
                // PageCount. If an element is missing, SelectSingleNode returns null, InnerText
                // throws, and the caller gets 500.
                collection = new NameValueCollection();
                collection.Add("AccountId", doc.SelectSingleNode("/FaxInformation/AccountId").InnerText);
                collection.Add("ErrorCode", doc.SelectSingleNode("/FaxInformation/ErrorCode").InnerText);
                collection.Add("ErrorString", doc.SelectSingleNode("/FaxInformation/ErrorString").InnerText);
                collection.Add("FaxDeliveryDateTime", doc.SelectSingleNode("/FaxInformation/TimeSent").InnerText);
                collection.Add("FaxDeliveryDuration", doc.SelectSingleNode("/FaxInformation/CallDuration").InnerText);
                collection.Add("FaxJobId", doc.SelectSingleNode("/FaxInformation/MessageId").InnerText);
                collection.Add("FaxJobStatusId", doc.SelectSingleNode("/FaxInformation/StatusId").InnerText);
                collection.Add("PageCount", doc.SelectSingleNode("/FaxInformation/NumPages").InnerText);
                collection.Add("ReferenceId", doc.SelectSingleNode("/FaxInformation/ReferenceId").InnerText);
                collection.Add("RemoteFaxCSID", doc.SelectSingleNode("/FaxInformation/RemoteCSID").InnerText);
                collection.Add("StatusDescription", doc.SelectSingleNode("/FaxInformation/Status").InnerText);

            }
            else if (Request.ContentType.StartsWith("application/x-www-form-urlencoded"))
            {
                // Params also includes the query string, cookies and server variables, whereas the
                // multipart branch reads form fields only.
                collection = Request.Params;
            }
            else if (Request.ContentType.StartsWith("multipart/form-data"))
            {
                collection = Request.Form;
            }

            NotificationRequest request = new NotificationRequest(collection);

            // Only multipart requests carry files. Exactly one file becomes the image; none or
            // several leave it null.
            if (Request.Files.Count == 1)
            {
                HttpPostedFile file = Request.Files[0];
                request.DeliveredImage = new System.IO.BinaryReader(file.InputStream).ReadBytes(file.ContentLength);
            }
            
            RequestFileWriter writer = new RequestFileWriter(request);
            writer.Write();
        }
        catch (Exception ex)
        {
            log.Error(ex);
            Response.StatusCode = 500;
            Response.StatusDescription = ex.Message;
            Response.Write(ex.Message);
        }
        finally
        {
            log.Debug("Exiting Page_Load");
        }
    }
}
}
