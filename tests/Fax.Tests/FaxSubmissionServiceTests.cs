/*
 * Tests the fax submission service against a database reached through SqlClient with Config's
 * connection string. Each test inserts rows into FaxSubmissions, runs FaxManager's passes or the
 * service process, and reads the rows back to check the columns they wrote. Queue, Row and Sql
 * share one path to the database, and Queue gives each row a fresh id from a shared counter.
 * Further tests call the file type, status code, interval and utility converters directly and
 * check their results.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.ServiceProcess;
using System.Threading;
using FaxSubmissionService;
using Xunit;

namespace Fax.Tests
{
    /// <summary>003 FaxSubmissionService: FaxManager against the SQL Server and FaxWS stand-ins.</summary>
    public class FaxSubmissionServiceTests
    {
        /// <summary>
        /// Seeded from the clock's ticks modulo one billion, so the seed wraps every 100 seconds of
        /// clock time. Interlocked.Increment in Queue then gives each call its own id within a run,
        /// even from tests running in parallel.
        /// </summary>
        private static long lastId = DateTime.Now.Ticks % 1000000000;

        /// <summary>
        /// In a second AppDomain (xunit's), Mono's System.Web puts its web configuration system in
        /// place when the first web service proxy is made, and App.config's appSettings then read
        /// as empty; the client configuration system is put back once that has happened.
        /// </summary>
        static FaxSubmissionServiceTests()
        {
            try
            {
                // Making the proxy is the step that switches the configuration system. An
                // ArgumentNullException from the constructor is swallowed, since only that switch
                // is wanted here.
                new FaxSubmissionService.FaxService.FaxWS();
            }
            catch (ArgumentNullException)
            {
            }
            Type manager = typeof(System.Configuration.ConfigurationManager);
            // ClientConfigurationSystem and ChangeConfigurationSystem are not public. The instance
            // is created with nonpublic constructors allowed (the true argument) and passed in
            // through reflection.
            object client = Activator.CreateInstance(manager.Assembly.GetType("System.Configuration.ClientConfigurationSystem"), true);
            manager.GetMethod("ChangeConfigurationSystem", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Static).Invoke(null, new[] { client });
        }

        private static long Queue(string faxNumber, byte[] data, string extension)
        {
            long id = Interlocked.Increment(ref lastId);
            // The insert sets no SubmissionStatusId, so the row starts with a null status. The
            // name is built from the id, so id 42 gives "Test 42".
            Sql("INSERT INTO FaxSubmissions (FaxSubmissionId, RecipientFaxNumber, RecipientName, FaxFileData, FaxFileExtension) VALUES (@Id, @Number, @Name, @Data, @Extension)",
                cmd =>
                {
                    cmd.Parameters.AddWithValue("@Id", id);
                    cmd.Parameters.AddWithValue("@Number", faxNumber);
                    cmd.Parameters.AddWithValue("@Name", "Test " + id);
                    cmd.Parameters.AddWithValue("@Data", data);
                    cmd.Parameters.AddWithValue("@Extension", extension);
                });
            return id;
        }

        private static DataRow Row(long id)
        {
            DataTable table = new DataTable();
            Sql("SELECT * FROM FaxSubmissions WHERE FaxSubmissionId = @Id", cmd =>
            {
                cmd.Parameters.AddWithValue("@Id", id);
                table.Load(cmd.ExecuteReader());
            });
            // An id with no row leaves the table empty, and Rows[0] then throws
            // IndexOutOfRangeException.
            return table.Rows[0];
        }

        private static void Sql(string sql, Action<SqlCommand> run)
        {
            using (SqlConnection connection = new SqlConnection(Config.ConnectionString))
            using (SqlCommand cmd = new SqlCommand(sql, connection))
            {
                connection.Open();
                run(cmd);
                // Row runs its own reader inside the callback. So the statement runs here only
                // when it has parameters and is not a SELECT, and Sql never executes a statement
                // without parameters by itself.
                if (cmd.Parameters.Count > 0 && !sql.StartsWith("SELECT"))
                    cmd.ExecuteNonQuery();
            }
        }

        [Fact]
        public void SendsEachPendingSubmission()
        {
            long sent = Queue("+1 555 0100", TestFiles.Tiff(2), "tif");
            long refused = Queue("no number", new byte[] { 1 }, "pdf");

            // One pass handles both rows. The valid number ends with status 2 and a job id
            // starting "br". The number without digits ends with status 3, the error text and a
            // null job id.
            FaxManager.ProcessFaxSubmissions();

            Assert.Equal(2L, Row(sent)["SubmissionStatusId"]);
            Assert.StartsWith("br", (string)Row(sent)["DornerelJobId"]);
            Assert.Equal(3L, Row(refused)["SubmissionStatusId"]);
            Assert.Equal("Recipient fax number has no digits: no number", Row(refused)["SubmissionError"]);
            Assert.Equal(DBNull.Value, Row(refused)["DornerelJobId"]);
        }

        [Fact]
        public void LeavesEveryRowPendingWhileOneHasAnUnknownExtension()
        {
            long unknown = Queue("555-0100", new byte[] { 1 }, "xyz");
            long other = Queue("555-0100", new byte[] { 1 }, "pdf");
            // A row with an unknown extension keeps the whole pass from marking any row. The
            // finally block deletes both rows so they don't stay pending for later tests' passes.
            try
            {
                FaxManager.ProcessFaxSubmissions();

                Assert.Equal(DBNull.Value, Row(unknown)["SubmissionStatusId"]);
                Assert.Equal(DBNull.Value, Row(other)["SubmissionStatusId"]);
            }
            finally
            {
                Sql("DELETE FROM FaxSubmissions WHERE FaxSubmissionId IN (@Unknown, @Other)", cmd =>
                {
                    cmd.Parameters.AddWithValue("@Unknown", unknown);
                    cmd.Parameters.AddWithValue("@Other", other);
                });
            }
        }

        [Fact]
        public void StoresTheFinalStatusOfSubmittedFaxes()
        {
            long id = Queue("555-0100", TestFiles.Tiff(1), "tiff");
            FaxManager.ProcessFaxSubmissions();

            List<long> seen = new List<long>();
            DateTime end = DateTime.Now.AddSeconds(120);
            // Records the status after each poll, every half second for up to 120 seconds, until
            // code 1 shows up.
            while (!seen.Contains(1L) && DateTime.Now < end)
            {
                FaxManager.GetFinalStatusForSubmittedFaxes();
                seen.Add((long)Row(id)["FaxStatusId"]);
                Thread.Sleep(500);
            }

            // The first reading must be 3. The last is 1 only if the loop ended on success, so a
            // timeout fails here.
            Assert.Equal(3L, seen.First());
            Assert.Equal(1L, seen.Last());
            Assert.Equal("Success", Row(id)["FaxError"]);
            Assert.InRange((DateTime)Row(id)["FaxCompletedDate"], DateTime.Now.AddMinutes(-3), DateTime.Now);
        }

        [Fact]
        public void RunsAsAServiceEveryIntervalUntilStopped()
        {
            string bin = Path.Combine(TestFiles.Root, "003_FaxSubmissionService", "src", "bin", "Debug", "net48");
            string log = Path.Combine(bin, "logs", "FaxSubmissionService.log");
            string lockFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".lock");
            // Only log text written after the current end of the file is checked, so lines from
            // earlier runs can't satisfy the asserts.
            long logStart = File.Exists(log) ? new FileInfo(log).Length : 0;
            long id = Queue("555-0100", new byte[] { 1 }, "pdf");

            ProcessStartInfo start = new ProcessStartInfo("mono-service", "-l:" + lockFile + " -d:" + bin + " FaxSubmissionService.exe") { UseShellExecute = false };
            start.EnvironmentVariables["MONO_IOMAP"] = "all";
            // WaitForExit returns once mono-service has started. The lock file named with -l then
            // holds the process id that kill uses below.
            Process.Start(start).WaitForExit();
            DateTime end = DateTime.Now.AddSeconds(60);
            // Waits up to 60 seconds for the status to rise above 1. A null status comes back as
            // DBNull, not long, so the pattern fails and the loop goes on.
            while (!(Row(id)["SubmissionStatusId"] is long status && status > 1) && DateTime.Now < end)
                Thread.Sleep(500);
            Process.Start("kill", File.ReadAllText(lockFile).Trim()).WaitForExit();
            // kill sends SIGTERM by default. The pause gives the service time to run OnStop and
            // write it to the log before the file is read.
            Thread.Sleep(2000);

            Assert.Equal(2L, Row(id)["SubmissionStatusId"]);
            string written;
            // FileShare.ReadWrite lets the open succeed even if another process still has the log
            // open for writing.
            using (FileStream file = new FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                file.Position = logStart;
                written = new StreamReader(file).ReadToEnd();
            }
            Assert.Contains("Entering OnStart", written);
            Assert.Contains("Successfully submitted FaxSubmissionId " + id, written);
            Assert.Contains("Entering OnStop", written);
        }

        [Fact]
        public void InstallerInstallsTheServiceUnderItsName()
        {
            ServiceInstaller installer = new FaxSubmissionServiceInstaller().Installers.OfType<ServiceInstaller>().Single();
            // The installer must register the same name the service reports for itself.
            Assert.Equal(new FaxSubmissionService.FaxSubmissionService().ServiceName, installer.ServiceName);
        }

        [Theory]
        [InlineData("tif", 1)]
        [InlineData("Pdf", 101)]
        [InlineData("jpeg", 108)]
        [InlineData("MHTML", 112)]
        public void FileTypeCodeComesFromTheExtension(string extension, short code)
        {
            // Extensions are matched without regard to case: Pdf and MHTML map to their codes just
            // as tif and jpeg do.
            Assert.Equal(code, FileTypeManager.FileTypeToInt(FileTypeManager.ExtensionToFileType(extension)));
        }

        [Fact]
        public void FileTypeRefusesOtherExtensions()
        {
            // A leading dot is not stripped, so ".pdf" is refused.
            Assert.Throws<ArgumentException>(() => FileTypeManager.ExtensionToFileType(".pdf"));
        }

        [Fact]
        public void StatusCodesConvertBothWays()
        {
            // Every enum value must come back unchanged from int and back again. The three fixed
            // pairs pin the codes, matching status 2 and recipient status 3 checked in the tests
            // above.
            foreach (SubmissionStatus status in Enum.GetValues(typeof(SubmissionStatus)))
                Assert.Equal(status, SubmissionStatusManager.ConvertIntToSubmissionStatus(SubmissionStatusManager.ConvertSubmissionStatusToInt(status)));
            foreach (RecipientStatus status in Enum.GetValues(typeof(RecipientStatus)))
                Assert.Equal(status, RecipientStatusManager.ConvertIntToRecipientStatus(RecipientStatusManager.ConvertRecipientStatusToInt(status)));
            foreach (JobScheduleStartType type in Enum.GetValues(typeof(JobScheduleStartType)))
                Assert.Equal(type, JobScheduleTypeManager.ConvertIntToJobScheduleStartType(JobScheduleTypeManager.JobScheduleStartTypeToInt(type)));
            Assert.Equal(2, SubmissionStatusManager.ConvertSubmissionStatusToInt(SubmissionStatus.Success));
            Assert.Equal(3, RecipientStatusManager.ConvertRecipientStatusToInt(RecipientStatus.InProgress));
            Assert.Equal(1, JobScheduleTypeManager.JobScheduleStartTypeToInt(JobScheduleStartType.Immediate));
        }

        [Fact]
        public void UnknownStatusCodesAreRefused()
        {
            // Assert.Throws requires exactly Exception, not a subclass, so these converters must
            // throw the base type.
            Assert.Throws<Exception>(() => SubmissionStatusManager.ConvertIntToSubmissionStatus(4));
            Assert.Throws<Exception>(() => RecipientStatusManager.ConvertIntToRecipientStatus(4));
            Assert.Throws<Exception>(() => JobScheduleTypeManager.ConvertIntToJobScheduleStartType(3));
        }

        [Theory]
        [InlineData(40000, 20000)]
        [InlineData(56000, 5000)]
        public void NextIntervalIsTheCheckIntervalLessTheRunWithAFiveSecondFloor(long elapsed, long next)
        {
            // Both cases rely on the 60000 ms interval. 60000 - 40000 gives 20000, while 60000 -
            // 56000 gives 4000, which is raised to the 5000 floor.
            Assert.Equal(60000, Config.CheckInterval);
            Assert.Equal(next, Config.CalculateNextCheckInterval(elapsed));
        }

        [Fact]
        public void UtilityConvertsNullsAndReadsFiles()
        {
            // DBNullToString uses the fallback only for DBNull, and 5 is converted to "5".
            // EmptyOrNullToDBNull treats whitespace-only text as empty.
            Assert.Equal("none", Utility.DBNullToString(DBNull.Value, "none"));
            Assert.Equal("5", Utility.DBNullToString(5, "none"));
            Assert.Equal(DBNull.Value, Utility.EmptyOrNullToDBNull(null));
            Assert.Equal(DBNull.Value, Utility.EmptyOrNullToDBNull("  "));
            Assert.Equal("a", Utility.EmptyOrNullToDBNull("a"));
            // One byte is read back unchanged, while an empty file must give ArgumentException.
            Assert.Equal(new byte[] { 7 }, Utility.GetBytesFromFile(TestFiles.Write(new byte[] { 7 }, ".pdf")));
            Assert.Throws<ArgumentException>(() => Utility.GetBytesFromFile(TestFiles.Write(new byte[0], ".pdf")));
        }
    }
}
