// Stand-in for the fax web service FaxWS: the recipient type, the one message type that 001
// (VelraRoWS.FaxService) does not hold. Only the members the stand-in reads.
namespace FaxWSStub
{
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "urn:FaxWS")]
    public class FaxJobRecipient
    {
        public string RecipFaxNumber;
        public string RecipName;
    }
}
