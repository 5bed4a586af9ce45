/*
 * Checks the RealTimeStatusEx window Form1 and its VelraRoWS proxy against the fax web service.
 * Through the extern alias it uses the FaxWSSample proxy to queue and cancel jobs directly. Jobs
 * are scheduled an hour ahead, so their status is predictable: 3 with 0 of 1 pages while waiting,
 * or 2 once cancelled. Window types the credentials and the FileName value before each test body,
 * and the tests put either one job id or the path of a file of ids there.
 */
extern alias FaxWSSample;

using System;
using System.IO;
using FaxWSSample::FaxWSSample.FaxService;
using RealTimeStatusEx;
using Xunit;

namespace Fax.Tests
{
    /// <summary>006 RealTimeStatusEx: Form1 against the FaxWS stand-in.</summary>
    public class RealTimeStatusExTests
    {
        /// <summary>Queues a one-page fax scheduled an hour ahead, so it stays waiting.</summary>
        private static string QueueJob()
        {
            FaxJobId[] ids;
            long ttfp;
            WSError error;
            // The start date is local time, formatted to the second with no zone.
            FaxJob job = new FaxJob { JobScheduleStartType = 2, JobScheduleStartDate = DateTime.Now.AddHours(1).ToString("yyyy-MM-ddTHH:mm:ss") };
            // One recipient and one one-byte document, so exactly one job id comes back in ids.
            Assert.True(new FaxWS().SendFaxEx("demo", "1234", new[] { new FaxJobRecipient { RecipFaxNumber = "555-0100" } },
                new[] { new FaxJobFile { FileIndex = 1, FileTypeId = 101, FileData = new byte[] { 1 } } }, job, out ids, out ttfp, out error));
            return ids[0].JobId;
        }

        private static void Window(string fileName, Action<Form1> test, string pin = "1234")
        {
            // Each body gets a fresh Form1 with the three fields already filled; a wrong pin can
            // be passed for the refusal case.
            WindowDriver.Run(() => new Form1(), form =>
            {
                form.Type("UserId", "demo");
                form.Type("Password", pin);
                form.Type("FileName", fileName);
                test(form);
            });
        }

        [Fact]
        public void ProxyAsksForTheRealTimeStatusOfJobIds()
        {
            string jobId = QueueJob();
            VelraRoWS.FaxService.RealTimeFaxStatusEx[] statusList;
            VelraRoWS.FaxService.WSError error;

            Assert.True(new VelraRoWS.FaxService.FaxWS().GetRealTimeFaxStatusEx("demo", "1234",
                new[] { new VelraRoWS.FaxService.FaxJobId { JobId = jobId }, new VelraRoWS.FaxService.FaxJobId { JobId = "br0" } }, out statusList, out error));
            // Results come back in request order; the unknown br0 gets status 0.
            Assert.Equal(new[] { jobId, "br0" }, new[] { statusList[0].FaxJobId, statusList[1].FaxJobId });
            Assert.Equal(new[] { 3, 0 }, new[] { statusList[0].FaxJobStatusId, statusList[1].FaxJobStatusId });
            // The queued job's one page is its total page count.
            Assert.Equal(1, statusList[0].RecipientTotalPageCount);
        }

        [Fact]
        public void StatusOfAJobId()
        {
            string jobId = QueueJob();
            Window(jobId, form =>
            {
                form.Press("RequestStatus");
                // A row is the job id, the status id and the description joined with no
                // separators.
                Assert.Equal(new[] { jobId + "3In Progress: (0 of 1)" }, form.Items("Results"));
            });
            Window(jobId, form =>
            {
                form.Press("RequestStatus");
                Assert.Equal("Get Fax Status failed with error: Invalid user id or PIN", WindowDriver.LastMessage);
            }, "0000");
        }

        [Fact]
        public void StatusOfAFileOfJobIds()
        {
            string waiting = QueueJob(), cancelled = QueueJob();
            WSError error;
            Assert.True(new FaxWS().CancelFax("demo", "1234", cancelled, out error));
            // Ids are read one per line with surrounding spaces trimmed. br-unknown produces no
            // row.
            string file = TestFiles.Write(System.Text.Encoding.ASCII.GetBytes(waiting + "\n  " + cancelled + " \nbr-unknown\n"), ".txt");
            Window(file, form =>
            {
                form.Press("RequestStatus");
                Assert.Equal(new[] { waiting + "3In Progress: (0 of 1)", cancelled + "2Failed: cancelled" }, form.Items("Results"));
            });
        }

        [Fact]
        public void BrowseForTheFile()
        {
            string file = TestFiles.Write(new byte[0], ".txt");
            Window("", form =>
            {
                WindowDriver.FileToOpen = file;
                form.Press("Browse");
                // The dialog's answer ends up in the FileName box.
                Assert.Equal(file, form.Find<System.Windows.Forms.TextBox>("FileName").Text);
            });
        }

        [Fact]
        public void RefusesEmptyFieldsAndUnreadableOrEmptyFiles()
        {
            string empty = TestFiles.Write(new byte[0], ".txt");
            string missing = Path.Combine(Path.GetTempPath(), "no-such-file.txt");
            Window("", form =>
            {
                form.Press("RequestStatus");
                // Credentials are filled but FileName is empty, so only this check fails. The next
                // two presses show the order of checks: a blank password is caught before the
                // empty file name, and an empty user id before the password.
                Assert.Equal("Please Specify a Job Id (brxxx) or data file", WindowDriver.LastMessage);
                form.Type("Password", " ");
                form.Press("RequestStatus");
                Assert.Equal("Please Enter Password", WindowDriver.LastMessage);
                form.Type("UserId", "");
                form.Press("RequestStatus");
                Assert.Equal("Please Enter User ID", WindowDriver.LastMessage);

                form.Type("UserId", "demo");
                form.Type("Password", "1234");
                form.Type("FileName", missing);
                form.Press("RequestStatus");
                // There is no space between the colon and the path.
                Assert.Equal("The file could not be read:" + missing, WindowDriver.LastMessage);
                form.Type("FileName", empty);
                form.Press("RequestStatus");
                // An empty file gets this message and adds nothing to Results.
                Assert.Equal("The records found in " + empty, WindowDriver.LastMessage);
                Assert.Empty(form.Items("Results"));
            });
        }
    }
}
