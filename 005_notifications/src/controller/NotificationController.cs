/*
 * Offers four Web API endpoints that take a fax notification as a query string, a URL-encoded
 * form, a JSON body or a multipart upload. Each turns its input into a NotificationRequest and
 * stores it with RequestFileWriter. Every action answers 200 after a successful write and 500
 * after any exception, which is logged rather than rethrown. Get can also answer 400, and
 * Multipart 405, before anything is written.
 */
using log4net;
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Net;
using System.Net.Http;
using System.Net.Http.Formatting;
using System.Web;
using System.Web.Http;

namespace notifications.controller
{
    public class NotificationController : ApiController
    {
        private ILog log = LogManager.GetLogger(typeof(NotificationController));

        [HttpGet]
        [Route("api/notification/get")]
        public HttpResponseMessage Get(NotificationRequest request)
        {
            try
            {
                log.Debug("Entering get");

                // The query pairs are read from this request property; without it the action
                // answers 400 and writes nothing.
                if (!Request.Properties.ContainsKey("MS_QueryNameValuePairs"))
                {
                    log.Warn("Request did not contain any query name value pairs");
                    return new HttpResponseMessage(HttpStatusCode.BadRequest);
                }

                IEnumerable<KeyValuePair<string, string>> keyValuePairs =
                    (IEnumerable<KeyValuePair<string, string>>)Request.Properties["MS_QueryNameValuePairs"];

                NameValueCollection collection = new NameValueCollection();
                // Add keeps repeated keys by joining their values with commas. So
                // ?PageCount=2&PageCount=3 becomes "2,3", which fails integer parsing and yields
                // 500.
                foreach (KeyValuePair<string, string> kvp in keyValuePairs)
                {
                    collection.Add(kvp.Key, kvp.Value);
                }

                // The bound request parameter is replaced by one built from the query pairs.
                request = new NotificationRequest(collection);
                RequestFileWriter writer = new RequestFileWriter(request);
                writer.Write();
            }
            catch (Exception e)
            {
                log.Error(e);
                return new HttpResponseMessage(HttpStatusCode.InternalServerError);
            }
            finally
            {
                log.Debug("Exiting get");
            }

            return new HttpResponseMessage(HttpStatusCode.OK);
        }

        [HttpPost]
        [Route("api/notification/post")]
        public HttpResponseMessage Post(FormDataCollection formDataCollection)
        {
            try
            {
                log.Debug("Entering post");

                NameValueCollection collection = new NameValueCollection();
                foreach (KeyValuePair<string, string> kvp in formDataCollection)
                {
                    collection.Add(kvp.Key, kvp.Value);
                }
                
                NotificationRequest request = new NotificationRequest(collection);
                RequestFileWriter writer = new RequestFileWriter(request);
                writer.Write();
            }
            catch (Exception e)
            {
                log.Error(e);
                return new HttpResponseMessage(HttpStatusCode.InternalServerError);
            }
            finally
            {
                log.Debug("Exiting post");
            }

            return new HttpResponseMessage(HttpStatusCode.OK);
        }

        [Route("api/notification/json")]
        [HttpPost]
        public HttpResponseMessage Json(NotificationRequest request)
        {
            try
            {
                log.Debug("Entering post");

                RequestFileWriter writer = new RequestFileWriter(request);
                writer.Write();
            }
            catch (Exception e)
            {
                log.Error(e);
                return new HttpResponseMessage(HttpStatusCode.InternalServerError);
            }
            finally
            {
                log.Debug("Exiting post");
            }

            return new HttpResponseMessage(HttpStatusCode.OK);
        }

        [Route("api/notification/multipart")]
        public HttpResponseMessage Multipart()
        {
            try
            {
                log.Debug("Entering multipart");

                // A body that is not multipart gets 405 and nothing is written.
                if (!Request.Content.IsMimeMultipartContent())
                {
                    return new HttpResponseMessage(HttpStatusCode.MethodNotAllowed);
                }

                HttpRequest request = HttpContext.Current.Request;
                // Params merges the query string, form fields, cookies and server variables, so a
                // field can arrive either in the URL or in the form.
                NameValueCollection collection = request.Params;

                NotificationRequest notificationRequest = new NotificationRequest(collection);
                RequestFileWriter writer = new RequestFileWriter(notificationRequest);

                // Exactly one uploaded file becomes the image; none or several leave
                // DeliveredImage null. Setting it after the writer is built still works, because
                // the writer reads the same object when Write runs.
                if (request.Files.Count == 1)
                {
                    HttpPostedFile file = request.Files[0];
                    notificationRequest.DeliveredImage = new System.IO.BinaryReader(file.InputStream).ReadBytes(file.ContentLength);
                }
                
                writer.Write();
            }
            catch (Exception e)
            {
                log.Error(e);
                return new HttpResponseMessage(HttpStatusCode.InternalServerError);
            }
            finally
            {
                log.Debug("Exiting multipart");
            }

            return new HttpResponseMessage(HttpStatusCode.OK);
        }
    }
}
