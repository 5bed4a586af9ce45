// Stand-in for the fax web service FaxWS (SOAP 1.1, document/literal, namespace urn:FaxWS) that
// 002, 003, 004 and 006 call; the real service cannot be had here. It offers only the operations
// those clients call, under the element names of their proxies, and reuses 001's message types.
// Accounts come from web.config; jobs go to the simulated phone line of FaxLine.cs.
using System;
using System.Configuration;
using System.Linq;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using FaxSubmissionService;
using VelraRoWS.FaxService;

namespace FaxWSStub
{
    [WebService(Namespace = "urn:FaxWS")]
    [WebServiceBinding(Name = "FaxWS", Namespace = "urn:FaxWS")]
    [SoapDocumentService(RoutingStyle = SoapServiceRoutingStyle.RequestElement)]
    public class FaxWS : WebService
    {
        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "FaxSendExResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public bool SendFaxEx(string UserID, string strPIN, [XmlArrayItem("item")] FaxJobRecipient[] Recipients, [XmlArrayItem("item")] FaxJobFile[] FaxJobFiles, FaxJob JobDetails, [XmlArrayItem("item")] out FaxJobId[] FaxJobIds, out long TTFP, out WSError WSError)
        {
            FaxJobIds = null;
            TTFP = 0;
            WSError = CheckAccount(UserID, strPIN) ?? FaxLine.Queue(UserID, Recipients, FaxJobFiles, JobDetails, out FaxJobIds, out TTFP);
            return WSError == null;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "SimpleFaxSendResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public string SimpleSendFax(string UserID, string strPIN, string RecipientName, string FaxNumber, [XmlElement(DataType = "base64Binary")] byte[] TIFFJobFile)
        {
            FaxJobId[] ids = null;
            long ttfp;
            FaxJobRecipient recipient = new FaxJobRecipient { RecipName = RecipientName, RecipFaxNumber = FaxNumber };
            FaxJobFile file = new FaxJobFile { FileIndex = 1, FileTypeId = (int)FileType.TiffG3, FileData = TIFFJobFile };
            if ((CheckAccount(UserID, strPIN) ?? FaxLine.Queue(UserID, new[] { recipient }, new[] { file }, null, out ids, out ttfp)) != null)
                return "";
            return ids[0].JobId;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "RealTimeFaxStatusExResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public bool GetRealTimeFaxStatusEx(string UserID, string strPIN, [XmlArrayItem("item")] FaxJobId[] FaxJobIds, [XmlArrayItem("item")] out RealTimeFaxStatusEx[] FaxStatusList, out WSError WSError)
        {
            FaxStatusList = null;
            WSError = CheckAccount(UserID, strPIN);
            if (WSError == null)
                FaxStatusList = FaxLine.Status(UserID, FaxJobIds);
            return WSError == null;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "RealTimeFaxStatusResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public bool GetRealTimeFaxStatus(string UserID, string strPIN, [XmlArrayItem("item")] FaxJobId[] FaxJobIds, [XmlArrayItem("item")] out RealTimeFaxStatus[] FaxStatusList, out WSError WSError)
        {
            RealTimeFaxStatusEx[] statusList;
            bool result = GetRealTimeFaxStatusEx(UserID, strPIN, FaxJobIds, out statusList, out WSError);
            FaxStatusList = statusList == null ? null : statusList.Select(s => new RealTimeFaxStatus
            {
                FaxJobId = s.FaxJobId,
                FaxJobStatusId = s.FaxJobStatusId,
                StatusDescription = s.StatusDescription,
                RecipientState = s.RecipientState,
                RecipientCurrentPageCount = s.RecipientCurrentPageCount,
                RecipientTotalPageCount = s.RecipientTotalPageCount,
                Error = s.Error
            }).ToArray();
            return result;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "SimpleFaxStatusResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public long SimpleGetFaxStatus(string UserID, string strPIN, string JobId)
        {
            if (CheckAccount(UserID, strPIN) != null)
                return 0;
            return FaxLine.Status(UserID, new[] { new FaxJobId { JobId = JobId } })[0].FaxJobStatusId;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public bool CancelFax(string UserID, string strPIN, string JobId, out WSError WSError)
        {
            WSError = CheckAccount(UserID, strPIN) ?? FaxLine.Cancel(UserID, JobId);
            return WSError == null;
        }

        [WebMethod]
        [SoapDocumentMethod("", RequestNamespace = "urn:FaxWS", ResponseElementName = "FaxCoverResponse", ResponseNamespace = "urn:FaxWS", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement("return")]
        public bool GetFaxCoverList(string UserID, string strPIN, [XmlArrayItem("item")] out FaxCover[] FaxCoverList, out WSError WSError)
        {
            FaxCoverList = null;
            WSError = CheckAccount(UserID, strPIN);
            if (WSError == null)
                FaxCoverList = (ConfigurationManager.AppSettings["Covers:" + UserID] ?? "")
                    .Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries)
                    .Select(name => new FaxCover { FaxCoverName = name.Trim() }).ToArray();
            return WSError == null;
        }

        /// <summary>
        /// Null when the account exists and the PIN is its own; otherwise the error to answer.
        /// </summary>
        private static WSError CheckAccount(string userId, string pin)
        {
            string accountPin = userId == null ? null : ConfigurationManager.AppSettings["Account:" + userId];
            if (accountPin == null || accountPin != pin)
                return FaxLine.Error(101, "Invalid user id or PIN");
            return null;
        }
    }
}
