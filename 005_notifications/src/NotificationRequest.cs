/*
 * Holds one fax delivery notification as public fields and turns it into the per-job file names
 * and the text that RequestFileWriter writes. It is filled either field by field by the SOAP and
 * JSON entry points, or from a name/value collection built from a query string, a form or XML.
 */
using System;
using System.Collections.Specialized;
using System.Text;

namespace notifications
{
    public class NotificationRequest
    {
        public string AccountId;
        public string ReferenceId;
        public string FaxJobId;
        public int FaxJobStatusId;
        public string StatusDescription;
        public int PageCount;
        public string FaxDeliveryDateTime;
        public int FaxDeliveryDuration;
        public string RemoteFaxCSID;
        public int ErrorCode;
        public string ErrorString;
        /// <summary>
        /// Raw image bytes. The collection constructor never fills this field; only callers that
        /// received a file set it afterwards, and ToString leaves it out.
        /// </summary>
        public byte[] DeliveredImage;

        public NotificationRequest()
        {
        }

        /// <summary>
        /// A missing string key stays null and a missing numeric key becomes 0. A numeric value
        /// that is present but not an integer throws FormatException: an empty PageCount, "abc", or
        /// "5,6" from a repeated key all do.
        /// </summary>
        public NotificationRequest(NameValueCollection collection) : this()
        {
            if (collection == null)
                throw new ArgumentNullException("collection");

            AccountId = collection["AccountId"];
            ErrorCode = collection["ErrorCode"] == null ? 0 : Convert.ToInt32(collection["ErrorCode"]);
            ErrorString = collection["ErrorString"];
            FaxDeliveryDateTime = collection["FaxDeliveryDateTime"];
            FaxDeliveryDuration = collection["FaxDeliveryDuration"] == null ? 0 : Convert.ToInt32(collection["FaxDeliveryDuration"]);
            FaxJobId = collection["FaxJobId"];
            FaxJobStatusId = collection["FaxJobStatusId"] == null ? 0 : Convert.ToInt32(collection["FaxJobStatusId"]);
            PageCount = collection["PageCount"] == null ? 0 : Convert.ToInt32(collection["PageCount"]);
            ReferenceId = collection["ReferenceId"];
            RemoteFaxCSID = collection["RemoteFaxCSID"];
            StatusDescription = collection["StatusDescription"];
        }

        /// <summary>
        /// FaxJobId "1234" gives "1234.txt". A null FaxJobId would give just ".txt", but
        /// RequestFileWriter rejects a null id before this is used.
        /// </summary>
        public string StatusFileName
        {
            get { return FaxJobId + ".txt";  }
        }

        public string DeliveredImageFileName
        {
            get { return FaxJobId + ".tif"; }
        }

        /// <summary>
        /// Writes one line per field, with the name left-aligned in 25 columns: PageCount 3 gives
        /// "PageCount", then 16 spaces, then ": 3". A null string prints as nothing after the
        /// colon.
        /// </summary>
        public override string ToString()
        {
            StringBuilder retval = new StringBuilder();
            retval.AppendLine(string.Format("{0,-25}: {1}", "AccountId", AccountId));
            retval.AppendLine(string.Format("{0,-25}: {1}", "ErrorCode", ErrorCode));
            retval.AppendLine(string.Format("{0,-25}: {1}", "ErrorString", ErrorString));
            retval.AppendLine(string.Format("{0,-25}: {1}", "FaxDeliveryDateTime", FaxDeliveryDateTime));
            retval.AppendLine(string.Format("{0,-25}: {1}", "FaxDeliveryDuration", FaxDeliveryDuration));
            retval.AppendLine(string.Format("{0,-25}: {1}", "FaxJobId", FaxJobId));
            retval.AppendLine(string.Format("{0,-25}: {1}", "FaxJobStatusId", FaxJobStatusId));
            retval.AppendLine(string.Format("{0,-25}: {1}", "PageCount", PageCount));
            retval.AppendLine(string.Format("{0,-25}: {1}", "ReferenceId", ReferenceId));
            retval.AppendLine(string.Format("{0,-25}: {1}", "StatusDescription", StatusDescription));
            retval.AppendLine(string.Format("{0,-25}: {1}", "RemoteFaxCSID", RemoteFaxCSID));

            return retval.ToString();
        }
    }
}
