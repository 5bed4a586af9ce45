/*
 * Moves faxes stored in the FaxSubmissions table through two polling passes against an external
 * fax web service. ProcessFaxSubmissions reads rows not yet submitted, writes a Submitting status
 * for each, sends it with SendFaxEx and writes back Success with the returned job id or Failed
 * with an error text. GetFinalStatusForSubmittedFaxes reads successfully submitted rows whose
 * delivery status is unset, 0 or 3, asks the service for each job's real-time status and writes
 * the status, error text and delivery date. Every database read or write opens its own connection,
 * and most failures are logged rather than thrown, so one bad row does not stop the pass.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using log4net;
using FaxSubmissionService.FaxService;

namespace FaxSubmissionService
{
    public static class FaxManager
    {
        private static readonly ILog log = LogManager.GetLogger("FaxManager");

        /// <summary>
        /// Returns without sending anything when the list is empty, which also happens when reading
        /// failed before any row was added, since GetFaxSubmissionList logs its error and returns
        /// what it has. There is no catch here, so an exception escaping UpdateFaxResult ends the
        /// loop for the remaining rows; the finally block only logs the exit.
        /// </summary>
        internal static void ProcessFaxSubmissions()
        {
            try
            {
                log.DebugFormat("Entering {0}", "ProcessFaxSubmissions");

                List<FaxSubmission> submissionList = GetFaxSubmissionList();

                if (submissionList.Count < 1)
                {
                    log.Info("No fax submissions found to process");
                    return;
                }
                else
                {
                    log.InfoFormat("Found {0} Fax Submissions to process", submissionList.Count);
                }

                foreach (FaxSubmission faxSubmission in submissionList)
                {
                    // If this first update fails, the fax is not sent and the row stays pending
                    // for the next run.
                    if (!UpdateFaxResult(faxSubmission))
                    {
                        continue;
                    }
                    // SubmitFax does not throw for service or send errors; it records the outcome
                    // on the object for the next call to write.
                    SubmitFax(faxSubmission);
                    // This second write persists Success plus DornerelJobId, or Failed plus
                    // SubmissionError; its return value is ignored, so a failed write here is only
                    // logged inside UpdateFaxResult.
                    UpdateFaxResult(faxSubmission);
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "ProcessFaxSubmissions");
            }
        }

        #region GetFaxSubmissionList
        /// <summary>
        /// Builds one FaxSubmission per pending row, where pending means SubmissionStatusId is NULL
        /// or 0. Any exception is logged and the list built so far is returned, so a row whose
        /// conversion throws, for example a NULL FaxFileData failing the byte[] cast, keeps the
        /// earlier rows in the list but drops itself and all later rows for this pass.
        /// </summary>
        private static List<FaxSubmission> GetFaxSubmissionList()
        {
            List<FaxSubmission> submissionList = new List<FaxSubmission>();

            try
            {
                log.DebugFormat("Entering {0}", "GetFaxSubmissionList");

                using (SqlConnection conn = new SqlConnection(Config.ConnectionString))
                {
                    using (SqlCommand cmd = new SqlCommand())
                    {
                        cmd.Connection = conn;
                        cmd.CommandType = CommandType.Text;
                        cmd.CommandTimeout = 60;
                        cmd.CommandText = @"SELECT	FaxSubmissionId,
															RecipientFaxNumber,
															RecipientName,
															RecipientCompany,
															ReferenceId,
															FaxFileData,
															FaxFileExtension
												FROM	FaxSubmissions
												WHERE	(SubmissionStatusId IS NULL OR SubmissionStatusId = 0)";

                        using (DataTable dt = new DataTable())
                        {
                            conn.Open();
                            // CloseConnection ties the connection's lifetime to the reader; the
                            // surrounding using also closes it when the block ends.
                            dt.Load(cmd.ExecuteReader(CommandBehavior.CloseConnection));
                            if (dt.Rows.Count > 0)
                            {
                                FaxSubmission faxSubmission;

                                foreach (DataRow row in dt.Rows)
                                {
                                    faxSubmission = new FaxSubmission();
                                    faxSubmission.FaxSubmissionId = Convert.ToInt64(row["FaxSubmissionId"]);
                                    faxSubmission.RecipientFaxNumber = row["RecipientFaxNumber"].ToString();
                                    faxSubmission.FaxFileData = (byte[])row["FaxFileData"];
                                    // The stored extension string becomes a FileType here, and
                                    // SubmitFax turns it back into the service's file type id with
                                    // FileTypeToInt.
                                    faxSubmission.FileType = FileTypeManager.ExtensionToFileType(row["FaxFileExtension"].ToString());
                                    // Optional text columns become empty strings instead of
                                    // DBNull.
                                    faxSubmission.RecipientCompany = Utility.DBNullToString(row["RecipientCompany"], "");
                                    faxSubmission.RecipientName = Utility.DBNullToString(row["RecipientName"], "");
                                    faxSubmission.ReferenceId = Utility.DBNullToString(row["ReferenceId"], "");
                                    // Set in memory so that the first UpdateFaxResult in
                                    // ProcessFaxSubmissions writes Submitting before the fax is
                                    // sent.
                                    faxSubmission.SubmissionStatus = SubmissionStatus.Submitting;
                                    submissionList.Add(faxSubmission);
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                log.Error("Error getting list of fax submission to process from database", ex);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "GetFaxSubmissionList");
            }

            return submissionList;
        }
        #endregion

        #region UpdateFaxResult
        /// <summary>
        /// Writes the in-memory submission state to the row and returns whether the UPDATE ran.
        /// SubmissionStatusId is always set; SubmissionError and DornerelJobId join the SET list
        /// only when non-empty, so the first call, before sending, sets just the status and leaves
        /// those columns untouched. Only errors from executing the statement are caught and turned
        /// into false; a missing connection string or a failure to open the connection throws out
        /// of this method.
        /// </summary>
        private static bool UpdateFaxResult(FaxSubmission faxSubmission)
        {
            

            try
            {
                log.DebugFormat("Entering {0} for FaxSubmissionId {1}", "UpdateFaxResult", faxSubmission.FaxSubmissionId);

                using (SqlConnection conn = new SqlConnection(Config.ConnectionString))
                {
                    using (SqlCommand cmd = new SqlCommand())
                    {
                        cmd.Connection = conn;
                        cmd.CommandType = CommandType.Text;
                        cmd.CommandTimeout = 60;
                        cmd.CommandText = @"UPDATE	FaxSubmissions
										SET		SubmissionStatusId = @SubmissionStatusId";

                        if (!string.IsNullOrEmpty(faxSubmission.SubmissionError))
                        {
                            cmd.CommandText += " ,SubmissionError = @SubmissionError";
                            cmd.Parameters.AddWithValue("@SubmissionError", faxSubmission.SubmissionError);
                        }

                        if (!string.IsNullOrEmpty(faxSubmission.DornerelJobId))
                        {
                            cmd.CommandText += " ,DornerelJobId = @DornerelJobId";
                            cmd.Parameters.AddWithValue("@DornerelJobId", faxSubmission.DornerelJobId);
                        }

                        // Appended after the optional SET parts so the clauses stay in order; the
                        // parameters are named, so adding them afterwards works.
                        cmd.CommandText += " WHERE	FaxSubmissionId = @FaxSubmissionId";

                        cmd.Parameters.AddWithValue("@SubmissionStatusId", SubmissionStatusManager.ConvertSubmissionStatusToInt(faxSubmission.SubmissionStatus));
                        cmd.Parameters.AddWithValue("@FaxSubmissionId", faxSubmission.FaxSubmissionId);

                        conn.Open();
                        try
                        {
                            cmd.ExecuteNonQuery();
                            return true;
                        }
                        catch(Exception ex)
                        {
                            log.ErrorFormat("Error updating fax submission information for FaxSubmissionId {0}", faxSubmission.FaxSubmissionId);
                            log.Error("Exception information", ex);
                            return false;
                        }
                    }
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0} for FaxSubmissionId {1}", "UpdateFaxResult", faxSubmission.FaxSubmissionId);
            }
        }
        #endregion

        #region SubmitFax
        /// <summary>
        /// Sends one fax with exactly one recipient and one file, scheduled to start immediately,
        /// and records the outcome on faxSubmission instead of returning it. Any exception, from
        /// reading the credentials to reading the reply, is caught and marks the submission Failed
        /// with the exception message, so ProcessFaxSubmissions still has a result to write.
        /// </summary>
        private static void SubmitFax(FaxSubmission faxSubmission)
        {

            try
            {
                log.DebugFormat("Entering {0}", "SubmitFax");
                log.InfoFormat("Submitting FaxSubmissionId {0}", faxSubmission.FaxSubmissionId);

                FaxWS faxWS = new FaxWS();
                FaxJobRecipient[] faxJobRecipients = new FaxJobRecipient[1];
                FaxJobFile[] faxJobFiles = new FaxJobFile[1];
                FaxJobId[] returnFaxJobIds = null;
                long timeToFreePort = 0;
                WSError wsErr = null;

                FaxJobRecipient faxJobRecipient = new FaxJobRecipient();
                faxJobRecipient.RecipFaxNumber = faxSubmission.RecipientFaxNumber;
                faxJobRecipient.RecipName = faxSubmission.RecipientName;
                faxJobRecipient.RecipCompany = faxSubmission.RecipientCompany;

                faxJobRecipients[0] = faxJobRecipient;

                FaxJob faxJob = new FaxJob();
                faxJob.ReferenceId = faxSubmission.ReferenceId;
                faxJob.JobScheduleStartType = JobScheduleTypeManager.JobScheduleStartTypeToInt(JobScheduleStartType.Immediate);

                FaxJobFile faxJobFile = new FaxJobFile();
                faxJobFile.FileIndex = 1;
                faxJobFile.FileData = faxSubmission.FaxFileData;
                faxJobFile.FileTypeId = FileTypeManager.FileTypeToInt(faxSubmission.FileType);

                faxJobFiles[0] = faxJobFile;

                // SendFaxEx signals failure by returning false, with the details in wsErr, rather
                // than by throwing.
                if (!faxWS.SendFaxEx(Config.FaxWSUsername, Config.FaxWSPassword, faxJobRecipients, faxJobFiles, faxJob, out returnFaxJobIds, out timeToFreePort, out wsErr))
                {
                    //err reporting
                    faxSubmission.SubmissionStatus = SubmissionStatus.Failed;
                    log.ErrorFormat("Web Service Error submitting fax. Error Code: {0} Error String: {1}", wsErr.ErrorCode, wsErr.ErrorString);
                    faxSubmission.SubmissionError = wsErr.ErrorString;
                }
                else
                {
                    // DornerelJobId is what GetFinalStatusForSubmittedFaxes later uses to ask the
                    // service for delivery results.
                    string jobId = returnFaxJobIds[0].JobId;
                    // Only the first returned job id is read, matching the single recipient that
                    // was sent.
                    faxSubmission.SubmissionStatus = SubmissionStatus.Success;
                    faxSubmission.DornerelJobId = jobId;
                    log.InfoFormat("Successfully submitted FaxSubmissionId {0}", faxSubmission.FaxSubmissionId);
                    log.InfoFormat("JobId returned {0}", jobId);
                }
            }
            catch (Exception ex)
            {
                faxSubmission.SubmissionStatus = SubmissionStatus.Failed;
                faxSubmission.SubmissionError = ex.Message;
                log.ErrorFormat("Error submitting FaxSubmissionId {0}. Error {1}", faxSubmission.FaxSubmissionId, faxSubmission.SubmissionError);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "SubmitFax");
            }
        }
        #endregion

        #region GetFinalStatusForSubmittedFaxes
        /// <summary>
        /// Polls the service once for every submitted fax still awaiting a final delivery status.
        /// UpdateFinalStatus runs after each GetFinalStatus even when the status query failed, so
        /// the row is written with whatever values the FaxStatusResult holds at that point. As in
        /// ProcessFaxSubmissions, an exception from opening the write's connection ends the loop.
        /// </summary>
        public static void GetFinalStatusForSubmittedFaxes()
        {
            try
            {
                log.DebugFormat("Entering {0}", "GetFinalStatusForSubmittedFaxes");

                List<FaxStatusResult> faxStatusList = GetFaxStatusResultList();

                if (faxStatusList.Count < 1)
                {
                    log.Info("No submitted faxes waiting for final status");
                    return;
                }
                else
                {
                    log.InfoFormat("Found {0} Fax Submissions waiting for final status", faxStatusList.Count);
                }

                foreach (FaxStatusResult faxStatusResult in faxStatusList)
                {
                    GetFinalStatus(faxStatusResult);
                    UpdateFinalStatus(faxStatusResult);
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "GetFinalStatusForSubmittedFaxes");
            }
        }

        /// <summary>
        /// Selects rows whose SubmissionStatusId is 2 and whose FaxStatusId is NULL, 0 or 3, so a
        /// row is polled again on every pass until a status outside those values is written. Errors
        /// are logged and whatever has been collected is returned, possibly an empty list.
        /// </summary>
        private static List<FaxStatusResult> GetFaxStatusResultList()
        {
            List<FaxStatusResult> faxStatusResults = new List<FaxStatusResult>();

            try
            {
                log.DebugFormat("Entering {0}", "GetFaxStatusList");

                using (SqlConnection conn = new SqlConnection(Config.ConnectionString))
                {
                    using (SqlCommand cmd = new SqlCommand())
                    {
                        cmd.Connection = conn;
                        cmd.CommandType = CommandType.Text;
                        cmd.CommandTimeout = 60;
                        cmd.CommandText = @"SELECT	FaxSubmissionId,
															DornerelJobId
												FROM	FaxSubmissions
												WHERE	SubmissionStatusId = 2
												AND		(FaxStatusId IS NULL OR FaxStatusId IN (0,3))";

                        using (DataTable dt = new DataTable())
                        {
                            conn.Open();
                            dt.Load(cmd.ExecuteReader(CommandBehavior.CloseConnection));
                            if (dt.Rows.Count > 0)
                            {
                                FaxStatusResult faxStatusResult;
                                foreach (DataRow row in dt.Rows)
                                {
                                    faxStatusResult = new FaxStatusResult();
                                    faxStatusResult.FaxSubmissionId = Convert.ToInt64(row["FaxSubmissionId"]);
                                    // A NULL job id becomes an empty string, which is still sent
                                    // to the service as the job id.
                                    faxStatusResult.DornerelJobId = Utility.DBNullToString(row["DornerelJobId"], "");

                                    faxStatusResults.Add(faxStatusResult);
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                log.Error("Error getting list of fax status requests", ex);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "GetFaxStatusList"); 
            }

            return faxStatusResults;
        }

        /// <summary>
        /// Asks the service for the real-time status of one job and fills RecipientStatus, FaxError
        /// and, once delivery has finished, FaxCompletedDate. A false return from the service is
        /// only logged, leaving the result fields as they were. The client is created before the
        /// try, so an exception from its constructor is not caught here.
        /// </summary>
        private static void GetFinalStatus(FaxStatusResult faxStatusResult)
        {
            FaxWS faxWS = new FaxWS();
            FaxJobId[] faxJobIds = new FaxJobId[1];
            RealTimeFaxStatusEx[] retFaxStatus = null;
            WSError wsErr = null;


            try
            {
                log.DebugFormat("Entering {0}", "GetFinalStatus");

                FaxJobId faxJobId = new FaxJobId();
                faxJobId.JobId = faxStatusResult.DornerelJobId;
                faxJobIds[0] = faxJobId;

                log.InfoFormat("Getting final status for DornerelJobId: {0} FaxSubmissionId {1}",faxStatusResult.DornerelJobId, faxStatusResult.FaxSubmissionId);

                if (!faxWS.GetRealTimeFaxStatusEx(Config.FaxWSUsername, Config.FaxWSPassword, faxJobIds, out retFaxStatus, out wsErr))
                {
                    //err reporting
                    log.ErrorFormat("Error obtaining status for fax Error Code: {0} Error String: {1}", wsErr.ErrorCode, wsErr.ErrorString);
                }
                else
                {
                    // One job id was sent, so only the first status entry is read.
                    RealTimeFaxStatusEx thisStatus = retFaxStatus[0];

                    faxStatusResult.RecipientStatus = RecipientStatusManager.ConvertIntToRecipientStatus(thisStatus.FaxJobStatusId);
                    faxStatusResult.FaxError = thisStatus.StatusDescription;
                    
                    log.InfoFormat("FaxSubmissionId {0} has a Fax Status of {1}", faxStatusResult.FaxSubmissionId, faxStatusResult.RecipientStatus);
                 
                    // The delivery date is kept only when the job is no longer InProgress and the
                    // service gave a date string; an in-progress job leaves FaxCompletedDate
                    // unset.
                    if (faxStatusResult.RecipientStatus != RecipientStatus.InProgress &&
                        !String.IsNullOrEmpty(thisStatus.FaxDeliveryDateTime))
                    {
                        // Convert.ToDateTime parses with the current culture; if it throws, the
                        // catch below logs it, but the RecipientStatus and FaxError set above are
                        // kept and still written.
                        faxStatusResult.FaxCompletedDate = Convert.ToDateTime(thisStatus.FaxDeliveryDateTime);
                        log.InfoFormat("FaxSubmissionId {0} has a Fax Completed Date of {1}", faxStatusResult.FaxSubmissionId, faxStatusResult.FaxCompletedDate);
                    }
                }
            }
            catch (Exception ex)
            {
                log.ErrorFormat("Error getting final status for FaxSubmissionId {0}", faxStatusResult.FaxSubmissionId);
                log.Error("Exception Information", ex);
            }
            finally
            {
                log.DebugFormat("Exiting {0}", "GetFinalStatus");
            }
        }

        /// <summary>
        /// Writes the polled status back to the row. FaxStatusId is always set and FaxError only
        /// when non-empty, so a blank description keeps the error already stored. Errors from
        /// running the UPDATE are logged and swallowed, while errors opening the connection
        /// propagate to the caller.
        /// </summary>
        private static void UpdateFinalStatus(FaxStatusResult faxStatusResult)
        {
            try
            {
                log.DebugFormat("Entering {0} for FaxSubmissionId {1}", "UpdateFinalStatus", faxStatusResult.FaxSubmissionId);

                using (SqlConnection conn = new SqlConnection(Config.ConnectionString))
                {
                    using (SqlCommand cmd = new SqlCommand())
                    {
                        cmd.Connection = conn;
                        cmd.CommandType = CommandType.Text;
                        cmd.CommandTimeout = 60;
                        cmd.CommandText = @"UPDATE	FaxSubmissions
										SET		FaxStatusId = @FaxStatusId ";

                        // RecipientStatusManager converts the enum; the stored number decides
                        // whether GetFaxStatusResultList picks the row up again.
                        cmd.Parameters.AddWithValue("@FaxStatusId", RecipientStatusManager.ConvertRecipientStatusToInt(faxStatusResult.RecipientStatus));

                        if (!string.IsNullOrEmpty(faxStatusResult.FaxError))
                        {
                            cmd.CommandText += " ,FaxError = @FaxError ";
                            cmd.Parameters.AddWithValue("@FaxError", faxStatusResult.FaxError);
                        }

                        // An unset (null) FaxCompletedDate leaves the stored date unchanged.
                        if (faxStatusResult.FaxCompletedDate != null)
                        {
                            cmd.CommandText += " ,FaxCompletedDate = @FaxCompletedDate";
                            cmd.Parameters.AddWithValue("@FaxCompletedDate", faxStatusResult.FaxCompletedDate);
                        }

                        cmd.CommandText += " WHERE	FaxSubmissionId = @FaxSubmissionId";

                        cmd.Parameters.AddWithValue("@FaxSubmissionId", faxStatusResult.FaxSubmissionId);

                        conn.Open();
                        try
                        {
                            cmd.ExecuteNonQuery();
                        }
                        catch (Exception ex)
                        {
                            log.ErrorFormat("Error updating final status for FaxSubmissionId {0}", faxStatusResult.FaxSubmissionId);
                            log.Error("Exception information", ex);
                        }
                    }
                }
            }
            finally
            {
                log.DebugFormat("Exiting {0} for FaxSubmissionId {1}", "UpdateFinalStatus", faxStatusResult.FaxSubmissionId);
            }
        }
        #endregion

    }
}
