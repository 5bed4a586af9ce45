/*
 * Page that stores a notification sent as GET query-string parameters, passing Request.QueryString
 * straight into a NotificationRequest and writing it with RequestFileWriter.
 */
using System;
using System.Web.UI;
using log4net;

namespace notifications
{
public partial class HttpGet : Page
{
    private static ILog log = LogManager.GetLogger(typeof(HttpGet));

	protected void Page_Load(object sender, EventArgs e)
	{
		// Other methods get 405, and Response.End stops the page before the write is attempted.
		if (Request.HttpMethod != "GET")
		{
            log.WarnFormat("Page requires GET but received {0}, request will be rejected", Request.HttpMethod);
            Response.StatusCode = 405;
            Response.StatusDescription = "HTTP Get Required";
		    Response.End();
		}

        try
        {
            log.Debug("Entering Page_Load");

            NotificationRequest request = new NotificationRequest(Request.QueryString);
            RequestFileWriter writer = new RequestFileWriter(request);
            writer.Write();
        }
        catch (Exception ex)
        {
            log.Error(ex);
            // A failure answers 500 with the exception message as the body.
            Response.StatusCode = 500;
            Response.Write(ex.Message);
        }
        finally
        {
            log.Debug("Exiting Page_Load");
        }
    }
}
}
