namespace FaxSubmissionService
{
  /// <summary>
  /// Represents a fax submission instance
  /// </summary>
  public class FaxSubmission
  {
    private static readonly log4net.ILog log = log4net.LogManager.GetLogger("FaxSubmission");

    /// <summary>
    /// Key that ties this submission to its database row and to any FaxStatusResult reported for
    /// it.
    /// </summary>
    private long faxSubmissionId;
    private string recipientName;
    private string recipientCompany;
    private string recipientFaxNumber;
    private string referenceId;
    /// <summary>
    /// Holds the whole document in memory; its format must agree with FileType.
    /// </summary>
    private byte[] faxFileData;
    private FileType fileType;
    /// <summary>
    /// Job id returned by the fax service; it stays null until a submission succeeds and is needed
    /// later to look up delivery status.
    /// </summary>
    private string dornerelJobId;

    /// <summary>
    /// Every new submission starts as NotSubmitted until the sending code changes it.
    /// </summary>
    private SubmissionStatus submissionStatus = SubmissionStatus.NotSubmitted;
    /// <summary>
    /// Starts empty rather than null, so readers can use the error text without a null check.
    /// </summary>
    private string submissionError = "";

    /// <summary>
    /// Gets or sets the Fax Submission Id
    /// </summary>
    public long FaxSubmissionId
    {
      get { return faxSubmissionId; }
      set { faxSubmissionId = value; }
    }

    /// <summary>
    /// Gets or sets the recipient name
    /// </summary>
    public string RecipientName
    {
      get { return recipientName; }
      set { recipientName = value; }
    }

    /// <summary>
    /// Gets or sets the recipient company
    /// </summary>
    public string RecipientCompany
    {
      get { return recipientCompany; }
      set { recipientCompany = value; }
    }

    /// <summary>
    /// Gets or sets the recipient fax number
    /// </summary>
    public string RecipientFaxNumber
    {
      get { return recipientFaxNumber; }
      set { recipientFaxNumber = value; }
    }

    /// <summary>
    /// Gets or sets the consumer provided reference id
    /// </summary>
    public string ReferenceId
    {
      get { return referenceId; }
      set { referenceId = value; }
    }

    /// <summary>
    /// Gets or sets the data for the fax file to be sent
    /// </summary>
    public byte[] FaxFileData
    {
      get { return faxFileData; }
      set { faxFileData = value; }
    }

    /// <summary>
    /// Gets or sets the file type of the data to be sent
    /// </summary>
    public FileType FileType
    {
      get { return fileType; }
      set { fileType = value; }
    }

    /// <summary>
    /// Gets or sets the current submission status
    /// </summary>
    public SubmissionStatus SubmissionStatus
    {
      get { return submissionStatus; }
      set { submissionStatus = value; }
    }

    /// <summary>
    /// Gets or sets any fax submision error encountered
    /// </summary>
    public string SubmissionError
    {
      get { return submissionError; }
      set { submissionError = value; }
    }

    /// <summary>
    /// Gets or sets the unique dornerel JobId
    /// </summary>
    public string DornerelJobId
    {
      get { return dornerelJobId; }
      set { dornerelJobId = value; }
    }
  }
}
