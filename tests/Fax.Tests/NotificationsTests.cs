/*
 * Exercises the notifications app over HTTP against a host already listening on localhost port
 * 8091, then checks the files that host writes under run/notifications in the checkout. Each kind
 * of notification (query string, form post, XML, multipart, SOAP and Web API JSON) is sent with a
 * fresh job id. The stored jobid.txt is read back for "name : value" lines. The last three tests
 * call NotificationRequest and RequestFileWriter in-process to pin down parsing and file-naming
 * rules without the host.
 */
using System;
using System.Collections.Specialized;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using notifications;
using Xunit;

namespace Fax.Tests
{
    /// <summary>005 notifications: each entry point of the app in its host (scripts/services.sh).</summary>
    public class NotificationsTests
    {
        /// <summary>
        /// Shared by all tests; callers block on Result, so each request finishes before its
        /// assertions run.
        /// </summary>
        private static readonly HttpClient http = new HttpClient { BaseAddress = new Uri("http://localhost:8091/") };
        /// <summary>
        /// The folder the host is expected to write into. Tests read results from here rather than
        /// from the HTTP answers.
        /// </summary>
        private static readonly string storage = Path.Combine(TestFiles.Root, "run", "notifications");

        private static string NewJobId()
        {
            // "br" plus 12 hex digits of a new GUID, unique per call, so stored files from earlier
            // runs cannot satisfy an assertion.
            return "br" + Guid.NewGuid().ToString("N").Substring(0, 12);
        }

        private static string Stored(string jobId)
        {
            // Throws if the host has not written the file for this job.
            return File.ReadAllText(Path.Combine(storage, jobId + ".txt"));
        }

        private static HttpResponseMessage Post(string path, HttpContent content)
        {
            return http.PostAsync(path, content).Result;
        }

        private static FormUrlEncodedContent Form(string jobId)
        {
            // PageCount 4 is the value tests look for in files written from this body.
            return new FormUrlEncodedContent(new[]
            {
                new System.Collections.Generic.KeyValuePair<string, string>("FaxJobId", jobId),
                new System.Collections.Generic.KeyValuePair<string, string>("PageCount", "4"),
                new System.Collections.Generic.KeyValuePair<string, string>("StatusDescription", "Success")
            });
        }

        private static MultipartFormDataContent Multipart(string jobId)
        {
            MultipartFormDataContent content = new MultipartFormDataContent();
            content.Add(new StringContent(jobId), "FaxJobId");
            content.Add(new StringContent("1"), "FaxJobStatusId");
            // The file part named "image" carries a one-page TIFF, which the host stores as
            // jobid.tif.
            content.Add(new ByteArrayContent(TestFiles.Tiff(1)), "image", "image.tif");
            return content;
        }

        [Fact]
        public void HttpGetStoresTheQueryFields()
        {
            string jobId = NewJobId();
            HttpResponseMessage response = http.GetAsync("http-get.aspx?FaxJobId=" + jobId + "&AccountId=acct&PageCount=3&FaxJobStatusId=1").Result;

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            // Each stored line is the field name padded to 25 characters, then ": " and the value.
            // AccountId is 9 letters plus 16 spaces.
            Assert.Contains("AccountId                : acct", Stored(jobId));
            Assert.Contains("PageCount                : 3", Stored(jobId));
            // The GET page refuses a POST with 405.
            Assert.Equal(HttpStatusCode.MethodNotAllowed, Post("http-get.aspx?FaxJobId=" + NewJobId(), new StringContent("")).StatusCode);
        }

        [Fact]
        public void HttpPostStoresXmlFormAndMultipartBodies()
        {
            string xmlId = NewJobId(), formId = NewJobId(), multipartId = NewJobId();
            StringContent xml = new StringContent("<FaxInformation><AccountId>acct</AccountId><ErrorCode>0</ErrorCode><ErrorString/>"
                + "<TimeSent>2026-12-15T10:00:00</TimeSent><CallDuration>42</CallDuration><MessageId>" + xmlId + "</MessageId>"
                + "<StatusId>1</StatusId><NumPages>2</NumPages><ReferenceId>ref</ReferenceId><RemoteCSID>5550100</RemoteCSID>"
                + "<Status>Success</Status></FaxInformation>");
            // Plain text/xml with no charset; the charset case is tested separately below.
            xml.Headers.ContentType = new MediaTypeHeaderValue("text/xml");

            Assert.Equal(HttpStatusCode.OK, Post("http-post.aspx", xml).StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("http-post.aspx", Form(formId)).StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("http-post.aspx", Multipart(multipartId)).StatusCode);

            // Stored names differ from the XML elements: CallDuration is stored as
            // FaxDeliveryDuration and RemoteCSID as RemoteFaxCSID, while MessageId names the file.
            Assert.Contains("FaxDeliveryDuration      : 42", Stored(xmlId));
            Assert.Contains("RemoteFaxCSID            : 5550100", Stored(xmlId));
            Assert.Contains("PageCount                : 4", Stored(formId));
            Assert.Contains("FaxJobStatusId           : 1", Stored(multipartId));
            // The multipart image is stored byte for byte beside the text file.
            Assert.Equal(TestFiles.Tiff(1), File.ReadAllBytes(Path.Combine(storage, multipartId + ".tif")));
            // The POST page refuses a GET with 405.
            Assert.Equal(HttpStatusCode.MethodNotAllowed, http.GetAsync("http-post.aspx?FaxJobId=" + NewJobId()).Result.StatusCode);
        }

        [Fact]
        public void HttpPostAnswers500WithTheMessageForABodyItCannotRead()
        {
            // The root element is never closed, so the body cannot be parsed; the host answers 500
            // with a non-empty message.
            StringContent broken = new StringContent("<FaxInformation><MessageId>x</MessageId>");
            broken.Headers.ContentType = new MediaTypeHeaderValue("text/xml");
            HttpResponseMessage response = Post("http-post.aspx", broken);
            Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode);
            Assert.NotEmpty(response.Content.ReadAsStringAsync().Result);

            // This body is well-formed but carries only MessageId; the missing fields also give a
            // 500.
            StringContent missing = new StringContent("<FaxInformation><MessageId>x</MessageId></FaxInformation>");
            missing.Headers.ContentType = new MediaTypeHeaderValue("text/xml");
            Assert.Equal(HttpStatusCode.InternalServerError, Post("http-post.aspx", missing).StatusCode);

        }

        [Fact]
        public void HttpPostReadsXmlAndFormBodiesWhoseContentTypeNamesACharset()
        {
            string xmlId = NewJobId(), formId = NewJobId();
            string xml = "<FaxInformation><AccountId>acct</AccountId><ErrorCode>0</ErrorCode><ErrorString/><TimeSent>2026-12-15T10:00:00</TimeSent>"
                + "<CallDuration>42</CallDuration><MessageId>" + xmlId + "</MessageId><StatusId>1</StatusId><NumPages>2</NumPages>"
                + "<ReferenceId>ref</ReferenceId><RemoteCSID>5550100</RemoteCSID><Status>Success</Status></FaxInformation>";

            // Giving StringContent an encoding adds a charset parameter to the content type, and
            // the body must still be read as XML. The form body is sent the same way.
            Assert.Equal(HttpStatusCode.OK, Post("http-post.aspx", new StringContent(xml, Encoding.UTF8, "text/xml")).StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("http-post.aspx", new StringContent("FaxJobId=" + formId + "&PageCount=6", Encoding.UTF8, "application/x-www-form-urlencoded")).StatusCode);

            // MessageId becomes the stored FaxJobId.
            Assert.Contains("FaxJobId                 : " + xmlId, Stored(xmlId));
            Assert.Contains("PageCount                : 6", Stored(formId));
        }

        [Fact]
        public void SoapNotificationIsStoredAndAnsweredSuccess()
        {
            string jobId = NewJobId();
            StringContent envelope = new StringContent("<?xml version=\"1.0\" encoding=\"utf-8\"?>"
                + "<soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                + "<FaxDeliveryNotification xmlns=\"C3FDNS\"><AccountId>acct</AccountId><FaxJobId>" + jobId + "</FaxJobId>"
                + "<FaxJobStatusId>2</FaxJobStatusId><PageCount>1</PageCount><FaxDeliveryDuration>9</FaxDeliveryDuration>"
                + "<ErrorCode>7</ErrorCode><ErrorString>busy</ErrorString>"
                + "<DeliveredImage>" + Convert.ToBase64String(TestFiles.Tiff(1)) + "</DeliveredImage>"
                + "</FaxDeliveryNotification></soap:Body></soap:Envelope>", Encoding.UTF8, "text/xml");
            // The quoted SOAPAction joins the C3FDNS namespace and the operation name, matching
            // the envelope's FaxDeliveryNotification element.
            envelope.Headers.Add("SOAPAction", "\"C3FDNS/FaxDeliveryNotification\"");

            HttpResponseMessage response = Post("WebService.asmx", envelope);

            Assert.Contains("<FaxDeliveryNotificationResult>Success</FaxDeliveryNotificationResult>", response.Content.ReadAsStringAsync().Result);
            Assert.Contains("ErrorString              : busy", Stored(jobId));
            // The stored image is the base64 DeliveredImage decoded back to the original TIFF
            // bytes.
            Assert.Equal(TestFiles.Tiff(1), File.ReadAllBytes(Path.Combine(storage, jobId + ".tif")));
            // The description served at ?wsdl declares the same namespace.
            Assert.Contains("targetNamespace=\"C3FDNS\"", http.GetStringAsync("WebService.asmx?wsdl").Result);
        }

        [Fact]
        public void WebApiStoresEachKindOfNotification()
        {
            string getId = NewJobId(), postId = NewJobId(), jsonId = NewJobId(), multipartId = NewJobId();

            // One notification per Web API route: query string, form body, JSON and multipart.
            // Distinct ids keep the four files apart.
            Assert.Equal(HttpStatusCode.OK, http.GetAsync("api/notification/get?FaxJobId=" + getId + "&PageCount=2").Result.StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("api/notification/post", Form(postId)).StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("api/notification/json", new StringContent("{\"FaxJobId\":\"" + jsonId + "\",\"PageCount\":5}", Encoding.UTF8, "application/json")).StatusCode);
            Assert.Equal(HttpStatusCode.OK, Post("api/notification/multipart", Multipart(multipartId)).StatusCode);

            Assert.Contains("PageCount                : 2", Stored(getId));
            Assert.Contains("PageCount                : 4", Stored(postId));
            Assert.Contains("PageCount                : 5", Stored(jsonId));
            Assert.True(File.Exists(Path.Combine(storage, multipartId + ".tif")));
        }

        [Fact]
        public void WebApiRefusesWhatItCannotStore()
        {
            // A form body sent to the multipart route is refused with 405 and not stored.
            Assert.Equal(HttpStatusCode.MethodNotAllowed, Post("api/notification/multipart", Form(NewJobId())).StatusCode);
            // Without FaxJobId no file can be named, so the host answers 500.
            Assert.Equal(HttpStatusCode.InternalServerError, Post("api/notification/post", new StringContent("PageCount=1", Encoding.UTF8, "application/x-www-form-urlencoded")).StatusCode);
            // A non-numeric PageCount fails to parse: 500.
            Assert.Equal(HttpStatusCode.InternalServerError, http.GetAsync("api/notification/get?FaxJobId=" + NewJobId() + "&PageCount=many").Result.StatusCode);
            // JSON without FaxJobId is refused the same way as the form body.
            Assert.Equal(HttpStatusCode.InternalServerError, Post("api/notification/json", new StringContent("{\"PageCount\":1}", Encoding.UTF8, "application/json")).StatusCode);
        }

        [Fact]
        public void RequestReadsMissingKeysAsEmptyAndRefusesBadNumbers()
        {
            // Keys not given keep their defaults: null for strings, 0 for numbers.
            NotificationRequest request = new NotificationRequest(new NameValueCollection { { "FaxJobId", "br1" } });
            Assert.Null(request.AccountId);
            Assert.Equal(0, request.PageCount);
            // Both file names are the job id with a .txt or .tif extension.
            Assert.Equal("br1.txt", request.StatusFileName);
            Assert.Equal("br1.tif", request.DeliveredImageFileName);

            // A key that is present with an empty value is parsed rather than treated as missing,
            // so an empty PageCount throws.
            Assert.Throws<FormatException>(() => new NotificationRequest(new NameValueCollection { { "PageCount", "" } }));
            Assert.Throws<FormatException>(() => new NotificationRequest(new NameValueCollection { { "ErrorCode", "abc" } }));
            // 2147483648 is one more than int.MaxValue, so parsing overflows.
            Assert.Throws<OverflowException>(() => new NotificationRequest(new NameValueCollection { { "FaxDeliveryDuration", "2147483648" } }));
            Assert.Throws<ArgumentNullException>(() => new NotificationRequest(null));
        }

        [Fact]
        public void WriterRefusesRequestsItCannotNameAFileFor()
        {
            // The folder ends in a slash so folder + file name forms a path, as the next test
            // does.
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) + "/";
            // Each of these is refused: no request, a request with no job id, and job ids that
            // would climb out of the folder or into a subfolder.
            Assert.Throws<InvalidOperationException>(() => new RequestFileWriter(null, folder).Write());
            Assert.Throws<InvalidOperationException>(() => new RequestFileWriter(new NotificationRequest(), folder).Write());
            foreach (string jobId in new[] { "../escape", "sub/br1" })
                Assert.Throws<InvalidOperationException>(() => new RequestFileWriter(new NotificationRequest { FaxJobId = jobId }, folder).Write());
            // Every refusal happens before the folder would be created.
            Assert.False(Directory.Exists(folder));
        }

        [Fact]
        public void WriterCreatesItsFolderAndWritesTheFields()
        {
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) + "/";
            // The folder does not exist beforehand; creating it is left to Write.
            new RequestFileWriter(new NotificationRequest { FaxJobId = "br7", RemoteFaxCSID = "csid", DeliveredImage = new byte[] { 1, 2 } }, folder).Write();

            string[] lines = File.ReadAllLines(folder + "br7.txt");
            // All 11 field lines are written even though only two fields were set. FaxJobId is the
            // sixth line and RemoteFaxCSID the last.
            Assert.Equal(11, lines.Length);
            Assert.Equal("FaxJobId                 : br7", lines[5]);
            Assert.Equal("RemoteFaxCSID            : csid", lines[10]);
            // The image bytes go to jobid.tif unchanged.
            Assert.Equal(new byte[] { 1, 2 }, File.ReadAllBytes(folder + "br7.tif"));
        }
    }
}
