/*
 * Converts JobScheduleStartType values to Int16 codes and back; the reverse direction accepts only
 * the codes 0, 1 and 2.
 */
using System;
using log4net;

namespace FaxSubmissionService
{
    public static class JobScheduleTypeManager
    {
        private static readonly ILog log = LogManager.GetLogger("JobScheduleStartTypeManager");

        /// <summary>
        /// Returns the enum's underlying value as Int16, so it round-trips with
        /// ConvertIntToJobScheduleStartType only while the enum's numbers match the codes 0 to 2
        /// listed there.
        /// </summary>
        internal static Int16 JobScheduleStartTypeToInt(JobScheduleStartType jobScheduleStartType)
        {
            try
            {
                log.DebugFormat("Entering {0}", "JobScheduleStartTypeToInt");
                // Converts the value twice, once for the log message and once for the return.
                log.DebugFormat("Converted from JobScheduleStartType.{0} to integer {1}", jobScheduleStartType.ToString(), Convert.ToInt16(jobScheduleStartType));
                return Convert.ToInt16(jobScheduleStartType);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "JobScheduleStartTypeToInt");
            }
        }

        /// <summary>
        /// Maps 0 to Unknown, 1 to Immediate and 2 to Scheduled. Any other code, such as 3 or -1,
        /// throws a plain Exception naming the id, and finally still logs the exit.
        /// </summary>
        public static JobScheduleStartType ConvertIntToJobScheduleStartType(Int16 jobScheduleStartTypeId)
        {
            try
            {
                log.DebugFormat("Entering {0}", "ConvertIntToJobScheduleStartType");
                switch (jobScheduleStartTypeId)
                {
                    case 0:
                        log.Debug("Converted from 0 integer to JobScheduleStartType.Unknown");
                        return JobScheduleStartType.Unknown;
                    case 1:
                        log.Debug("Converted from 1 integer to JobScheduleStartType.Immediate");
                        return JobScheduleStartType.Immediate;
                    case 2:
                        log.Debug("Converted from 2 integer to JobScheduleStartType.Scheduled");
                        return JobScheduleStartType.Scheduled;
                    default:
                        throw new Exception(string.Format("Unknown JobScheduleStartTypeId {0}", jobScheduleStartTypeId));
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "ConvertIntToJobScheduleStartType");
            }
        }
    }
}
