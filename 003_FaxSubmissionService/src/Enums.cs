/*
 * Defines the codes for job scheduling, fax file format, per-recipient delivery state and
 * submission state. FileType numbers are fixed and have gaps, so conversions must go by value
 * rather than by position.
 */
namespace FaxSubmissionService
{
    public enum JobScheduleStartType
    {
        Unknown=0,
        Immediate,
        Scheduled
    }

    public enum FileType
    {
        Unknown = 0,
        TiffG3 = 1,
        TiffG4 = 2,
        TiffMerge = 4,
        Doc = 100,
        Pdf = 101,
        Rtf = 102,
        Xls = 103,
        Ppt = 104,
        Txt = 105,
        Vsd = 106,
        Gif = 107,
        Jpg = 108,
        TiffColor = 109,
        Html = 111,
        Mhtml = 112,
    }

    public enum RecipientStatus 
    {
        Unknown = 0,
        Success = 1,
        Failure = 2,
        InProgress = 3
    }

    public enum SubmissionStatus
    {
        NotSubmitted = 0,
        Submitting = 1,
        Success = 2,
        Failed = 3
    }

    
}
