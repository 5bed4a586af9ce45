/*
 * Converts recipient status codes, read as Int32, into RecipientStatus values, and converts those
 * values back into Int16 codes.
 */
using System;
using log4net;

namespace FaxSubmissionService
{
    public static class RecipientStatusManager
    {
        private static readonly ILog log = LogManager.GetLogger("SubmissionStatusManager");
        
        /// <summary>
        /// Accepts 0 to 3 as Unknown, Success, Failure and InProgress; anything else, such as 4,
        /// throws a plain Exception, and finally still logs the exit.
        /// </summary>
        public static RecipientStatus ConvertIntToRecipientStatus(Int32 recipientStatusId)
        {
            try
            {
                log.DebugFormat("Entering {0}", "ConvertIntToSubmissionStatus");
                // Codes come in as Int32 while ConvertRecipientStatusToInt returns Int16, so the
                // accepted codes 0 to 3 fit both widths.
                switch (recipientStatusId)
                {
                    case 0:
                        log.Debug("Converted from 0 integer to RecipientStatus.Unkonwn");
                        return RecipientStatus.Unknown;
                    case 1:
                        log.Debug("Converted from 1 integer to RecipientStatus.Success");
                        return RecipientStatus.Success;
                    case 2:
                        log.Debug("Converted from 2 integer to RecipientStatus.Failure");
                        return RecipientStatus.Failure;
                    case 3:
                        log.Debug("Converted from 3 integer to RecipientStatus.InProgress");
                        return RecipientStatus.InProgress;
                    default:
                        throw new Exception(string.Format("Unknown SubmissionStatusId {0}", recipientStatusId));
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "ConvertIntToSubmissionStatus");
            }
        }

        /// <summary>
        /// Returns the underlying enum value as Int16, which is narrower than the Int32 the reverse
        /// method takes; Convert.ToInt16 throws OverflowException for values outside Int16.
        /// </summary>
        public static Int16 ConvertRecipientStatusToInt(RecipientStatus recipientStatus)
        {
            try
            {
                log.DebugFormat("Converted from RecipientStatus.{0} to integer {1}", recipientStatus.ToString(), Convert.ToInt16(recipientStatus));
                return Convert.ToInt16(recipientStatus);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "ConvertRecipientStatusToInt");
            }
        }
    }
}
