using System;

namespace FaxSubmissionService
{
  /// <summary>
  /// Represents the status of a fax being sent to a single recipient
  /// </summary>
  public class FaxStatusResult
  {
    private RecipientStatus recipientStatus;
    /// <summary>
    /// Meant to carry error text only when the status is failed; otherwise it may be null.
    /// </summary>
    private string faxError;
    /// <summary>
    /// Nullable because a completion date exists only once a fax has been transmitted; pending or
    /// failed results leave it null.
    /// </summary>
    private DateTime? faxCompletedDate;
    private long faxSubmissionId;
    /// <summary>
    /// Pairs with FaxSubmissionId so a status can be matched both to the service job and to the
    /// local submission.
    /// </summary>
    private string dornerelJobId;

    /// <summary>
    /// Gets or sets the fax status
    /// </summary>
    public RecipientStatus RecipientStatus
    {
      get { return recipientStatus; }
      set { recipientStatus = value; }
    }

    /// <summary>
    /// Gets or sets any fax error information that exists if the fax status is failed
    /// </summary>
    public string FaxError
    {
      get { return faxError; }
      set { faxError = value; }
    }

    /// <summary>
    /// Gets or sets the date the fax was successfully transmitted
    /// </summary>
    public DateTime? FaxCompletedDate
    {
      get { return faxCompletedDate; }
      set { faxCompletedDate = value; }
    }

    /// <summary>
    /// Gets or sets the FaxSubmissionId the result applies to
    /// </summary>
    public long FaxSubmissionId
    {
      get { return faxSubmissionId; }
      set { faxSubmissionId = value; }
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
