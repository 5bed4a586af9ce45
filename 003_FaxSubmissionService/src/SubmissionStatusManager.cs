/*
 * Converts stored submission status codes to SubmissionStatus values and back; the two methods
 * pair up so that a status written as a code reads back as the same value.
 */
using System;
using log4net;

namespace FaxSubmissionService
{
    public static class SubmissionStatusManager
    {
        private static readonly ILog log = LogManager.GetLogger("SubmissionStatusManager");
        
        /// <summary>
        /// Maps 0 to NotSubmitted, 1 to Submitting, 2 to Success and 3 to Failed; for example, a
        /// stored 2 returns Success.
        /// </summary>
        public static SubmissionStatus ConvertIntToSubmissionStatus(Int16 submissionStatusId)
        {
            try
            {
                log.DebugFormat("Entering {0}", "ConvertIntToSubmissionStatus");
                switch (submissionStatusId)
                    {
                        case 0:
                    log.Debug("Converted from 0 integer to SubmissionStatus.Unkonwn");
                    return SubmissionStatus.NotSubmitted;
                        case 1:
                    log.Debug("Converted from 1 integer to SubmissionStatus.Submitting");
                    return SubmissionStatus.Submitting;
                        case 2:
                    log.Debug("Converted from 2 integer to SubmissionStatus.Success");
                    return SubmissionStatus.Success;
                        case 3:
                    log.Debug("Converted from 3 integer to SubmissionStatus.Failed");
                    return SubmissionStatus.Failed;
                    // Any code other than 0 to 3 throws, so a new stored value needs a new case
                    // here.
                    default:
                    throw new Exception(string.Format("Unknown SubmissionStatusId {0}", submissionStatusId));
                }
            }
            finally
            {
                // Runs after both a return and the throw, so every call logs its exit.
                log.DebugFormat("Exiting {0}", "ConvertIntToSubmissionStatus");
            }
        }

        /// <summary>
        /// Returns the enum's underlying value, the code ConvertIntToSubmissionStatus reads back.
        /// </summary>
        public static Int16 ConvertSubmissionStatusToInt(SubmissionStatus submissionStatus)
        {
            // The try has no catch; it exists only so the exit is logged after either a return or
            // an overflow.
            try
            {
                // Convert.ToInt16 throws OverflowException if the enum's underlying value lies
                // outside Int16, so this method relies on the enum's values fitting in that range.
                log.DebugFormat("Converted from SubmissionStatus.{0} to integer {1}", submissionStatus.ToString(), Convert.ToInt16(submissionStatus));
                return Convert.ToInt16(submissionStatus);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "ConvertSubmissionStatusToInt");
            }
        }
    }
}
