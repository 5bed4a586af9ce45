/*
 * Drives the FaxClientEx window through WindowDriver the way a user would: it types into named
 * controls, presses named buttons, and reads list boxes back. Each test then checks list contents
 * or the text of the last message box. The helpers at the top build the common steps, which are
 * logging in, adding a recipient and adding a document. Every test runs inside Window, so the form
 * lives on WindowDriver's single window thread. The extern alias reaches the sample's own types,
 * including its service proxy and Extensions.ToFileType. The tests that call the service rely on
 * user "demo" with PIN "1234" being accepted and PIN "0000" being refused.
 */
extern alias FaxWSSample;

using System;
using System.Linq;
using Xunit;
using FaxClientEx = FaxWSSample::FaxWSSample.FaxClientEx;
using Extensions = FaxWSSample::FaxWSSample.Extensions;

namespace Fax.Tests
{
    /// <summary>002 FaxWSSample: the FaxClientEx window against the FaxWS stand-in.</summary>
    public class FaxWSSampleTests
    {
        /// <summary>
        /// Every test body goes through here. WindowDriver creates the form on its window thread,
        /// shows it, runs the body there and rethrows any failure to xUnit on the calling thread.
        /// </summary>
        private static void Window(Action<FaxClientEx> test)
        {
            WindowDriver.Run(() => new FaxClientEx(), test);
        }

        /// <summary>
        /// This only types the credentials; nothing reaches the service until a button that calls
        /// it is pressed. The default PIN is the one the tests expect to be accepted; "0000" is
        /// passed where a refusal is wanted.
        /// </summary>
        private static void LogIn(FaxClientEx form, string pin = "1234")
        {
            form.Type("txtUserID", "demo");
            form.Type("txtPIN", pin);
        }

        /// <summary>
        /// Both boxes are filled before the press, so the form's check sees exactly these values.
        /// Tests pass a blank name or number to reach its refusal messages.
        /// </summary>
        private static void AddRecipient(FaxClientEx form, string name, string number)
        {
            form.Type("txtRecipName", name);
            form.Type("txtRecipNumber", number);
            form.Press("btnAddRecip");
        }

        /// <summary>
        /// Adding accepts a path that does not exist (AddDocuments adds one), so a bad path only
        /// fails once a fax is sent.
        /// </summary>
        private static void AddDocument(FaxClientEx form, string path)
        {
            form.Type("txtFileName", path);
            form.Press("btnAddFile");
        }

        [Fact]
        public void AddRecipients()
        {
            Window(form =>
            {
                // Names and numbers go into two parallel list boxes, kept in the same order.
                AddRecipient(form, "Ann", "555-0100");
                AddRecipient(form, "Bob", "555-0101");
                Assert.Equal(new[] { "Ann", "Bob" }, form.Items("lstRecipName"));
                Assert.Equal(new[] { "555-0100", "555-0101" }, form.Items("lstFaxNumbers"));

                // A name of a single space is refused just like an empty one.
                AddRecipient(form, " ", "555-0102");
                Assert.Equal("Please supply a recipient name", WindowDriver.LastMessage);
                AddRecipient(form, "Cy", "");
                Assert.Equal("Please supply a recipient fax number", WindowDriver.LastMessage);
                // The two refused entries left the number list at two rows.
                Assert.Equal(2, form.Items("lstFaxNumbers").Length);
            });
        }

        [Fact]
        public void AddDocuments()
        {
            // The file is written before the window opens, so the path exists when the file dialog
            // is answered with it.
            string browsed = TestFiles.Write(TestFiles.Tiff(1), ".tif");
            Window(form =>
            {
                AddDocument(form, "/tmp/typed.pdf");
                // AnswerDialogs fills the open-file dialog with this path and clicks Open. The
                // assertion shows the form then hands the path to btnAddFile.
                WindowDriver.FileToOpen = browsed;
                form.Press("buttonBrowse");
                form.Press("btnAddFile");
                Assert.Equal(new[] { "/tmp/typed.pdf", browsed }, form.Items("lstFiles"));

                // An empty file name is refused, and the list keeps its two rows.
                AddDocument(form, "");
                Assert.Equal("Please supply a filename", WindowDriver.LastMessage);
                Assert.Equal(2, form.Items("lstFiles").Length);
            });
        }

        [Fact]
        public void GetCovers()
        {
            Window(form =>
            {
                LogIn(form);
                form.Press("btnGetCovers");
                Assert.Equal(new[] { "Standard", "Confidential", "Urgent" }, form.Items("lstCovers"));

                // Only the PIN box is overwritten; the user id stays "demo", so the refusal comes
                // from the wrong PIN alone.
                LogIn(form, "0000");
                form.Press("btnGetCovers");
                Assert.Equal("Get Cover list failed with error: Invalid user id or PIN", WindowDriver.LastMessage);
            });
        }

        [Fact]
        public void SendFax()
        {
            Window(form =>
            {
                LogIn(form);
                form.Press("btnGetCovers");
                // Selects the first cover fetched above, so the send carries a chosen cover.
                form.Find<System.Windows.Forms.ListBox>("lstCovers").SelectedIndex = 0;
                form.Type("txtCoverSub", "Quarterly report");
                form.Type("txtNotifyEmailAddress", "ann@example.com");
                AddRecipient(form, "Ann", "555-0100");
                AddRecipient(form, "Bob", "555-0101");
                // A two-page TIFF written to a fresh temp file.
                AddDocument(form, TestFiles.Write(TestFiles.Tiff(2), ".tif"));
                form.Press("btnSendFax");

                // On success the form reports the service's time-to-free-port as a whole number of
                // seconds.
                Assert.Matches(@"^Fax Server current Time To Free Port \d+ sec\.$", WindowDriver.LastMessage);
                string[] jobIds = form.Items("lstJobIDs");
                // One job id comes back per recipient; each begins with "br" and they differ.
                Assert.Equal(2, jobIds.Length);
                Assert.All(jobIds, id => Assert.StartsWith("br", id));
                Assert.NotEqual(jobIds[0], jobIds[1]);
                form.Press("btnFaxStatus");
                // Every status ends with a total of 3, one more than the TIFF's two pages, with a
                // cover chosen.
                Assert.All(form.Items("lstJobStatusDesc"), status => Assert.EndsWith(" of 3)", status));
            });
        }

        [Fact]
        public void SendFax_RefusesMissingFieldsAndServiceErrors()
        {
            Window(form =>
            {
                // Each press supplies one more field, so the messages show the form's check order:
                // user id, password, recipients, documents.
                form.Press("btnSendFax");
                Assert.Equal("Please Enter User ID", WindowDriver.LastMessage);
                form.Type("txtUserID", "demo");
                form.Press("btnSendFax");
                Assert.Equal("Please Enter Password", WindowDriver.LastMessage);
                form.Type("txtPIN", "1234");
                form.Press("btnSendFax");
                Assert.Equal("You must supply at least one recipient", WindowDriver.LastMessage);
                // The form accepts a number without digits; only the service rejects it, and its
                // text follows "failed with error:".
                AddRecipient(form, "Ann", "no digits");
                form.Press("btnSendFax");
                Assert.Equal("You must supply at least one document", WindowDriver.LastMessage);

                AddDocument(form, TestFiles.Write(new byte[] { 1 }, ".pdf"));
                form.Press("btnSendFax");
                Assert.Equal("Send Fax failed with error: Recipient fax number has no digits: no digits", WindowDriver.LastMessage);
                // A refused send adds no job ids.
                Assert.Empty(form.Items("lstJobIDs"));

                // The files are cleared so the only document is a path in a folder that does not
                // exist. That is reported as an application error, not a service error, and the
                // message names the file.
                form.Press("btnFileListClear");
                AddDocument(form, "/tmp/no-such-folder/typo.pdf");
                form.Press("btnSendFax");
                Assert.StartsWith("Send Fax failed with application error: ", WindowDriver.LastMessage);
                Assert.Contains("typo.pdf", WindowDriver.LastMessage);
            });
        }

        [Fact]
        public void GetFaxStatus()
        {
            Window(form =>
            {
                LogIn(form);
                AddRecipient(form, "Ann", "555-0100");
                AddDocument(form, TestFiles.Write(TestFiles.Tiff(1), ".tif"));
                form.Press("btnSendFax");
                // br0 is added by hand beside the real job; the service answers it as unknown,
                // which yields the second status row.
                form.Type("txtJobId", "br0");
                form.Press("btnAddJobID");

                // PressUntil repolls every half second for up to 120 seconds, because the job
                // moves on by itself. Status id 3 is the in-progress state, with 0 or 1 of its
                // single page done.
                Assert.True(form.PressUntil("btnFaxStatus", () => form.Items("lstJobStatusID").FirstOrDefault() == "3"));
                Assert.Matches(@"^In Progress: \([01] of 1\)$", form.Items("lstJobStatusDesc")[0]);
                // The same job is then polled until it reaches status 1, which is described as
                // Success.
                Assert.True(form.PressUntil("btnFaxStatus", () => form.Items("lstJobStatusID").FirstOrDefault() == "1"));
                Assert.Equal(new[] { "Success", "No job br0 in this account" }, form.Items("lstJobStatusDesc"));

                LogIn(form, "0000");
                form.Press("btnFaxStatus");
                Assert.Equal("Get Fax Status failed with error: Invalid user id or PIN", WindowDriver.LastMessage);

                LogIn(form);
                // The form keeps its proxy in a private field. Pointing its Url at port 1 on
                // localhost makes the next call fail before any service answer, which the form
                // reports as an application error.
                FaxWSSample::FaxWSSample.FaxService.FaxWS service = (FaxWSSample::FaxWSSample.FaxService.FaxWS)typeof(FaxClientEx)
                    .GetField("wsFaxService", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(form);
                service.Url = "http://localhost:1/FaxWS.asmx";
                form.Press("btnFaxStatus");
                Assert.StartsWith("Get Fax Status failed with application error: ", WindowDriver.LastMessage);
            });
        }

        [Fact]
        public void CancelFax()
        {
            Window(form =>
            {
                LogIn(form);
                AddRecipient(form, "Ann", "555-0100");
                AddDocument(form, TestFiles.Write(new byte[] { 1 }, ".pdf"));
                // Scheduling an hour ahead keeps the job waiting, so it can still be cancelled.
                form.Find<System.Windows.Forms.DateTimePicker>("dtSchedule").Value = DateTime.Now.AddHours(1);
                form.Press("btnSendFax");
                // Single also asserts that exactly one id came back for the one recipient.
                string jobId = form.Items("lstJobIDs").Single();

                form.Type("textBoxCancelJobId", jobId);
                form.Press("buttonCancelFax");
                // Cancel results go to a text box, not a message box; only the empty-id refusal
                // below uses a message box.
                Assert.Equal("Successfully cancelled job", form.Find<System.Windows.Forms.TextBox>("textBoxCancelStatusDescription").Text);
                form.Press("btnFaxStatus");
                Assert.Equal(new[] { "Failed: cancelled" }, form.Items("lstJobStatusDesc"));

                // The id is still in the box, so this cancels the same job again, and the service
                // calls the cancelled job finished.
                form.Press("buttonCancelFax");
                Assert.Equal("Job " + jobId + " has already finished", form.Find<System.Windows.Forms.TextBox>("textBoxCancelStatusDescription").Text);
                form.Type("textBoxCancelJobId", "");
                form.Press("buttonCancelFax");
                Assert.Equal("Please Enter JobId to cancel", WindowDriver.LastMessage);
            });
        }

        [Fact]
        public void ClearListsAndResetForm()
        {
            Window(form =>
            {
                AddRecipient(form, "Ann", "555-0100");
                AddDocument(form, "/tmp/a.pdf");
                form.Type("txtJobId", "br1");
                form.Press("btnAddJobID");

                // AnswerDialogs closes each confirmation with Answer; No must leave the lists
                // untouched for both the clear and the reset button.
                WindowDriver.Answer = System.Windows.Forms.DialogResult.No;
                form.Press("btnRecipListClear");
                form.Press("btnFormReset");
                Assert.Single(form.Items("lstRecipName"));
                Assert.Single(form.Items("lstFiles"));

                WindowDriver.Answer = System.Windows.Forms.DialogResult.Yes;
                // With Yes the recipient clear empties both parallel lists.
                form.Press("btnRecipListClear");
                Assert.Empty(form.Items("lstRecipName"));
                Assert.Empty(form.Items("lstFaxNumbers"));
                form.Press("btnFileListClear");
                Assert.Empty(form.Items("lstFiles"));
                form.Press("btnJobIdListClear");
                Assert.Empty(form.Items("lstJobIDs"));

                AddRecipient(form, "Bob", "555-0101");
                AddDocument(form, "/tmp/b.pdf");
                // Reset also asks first; with Yes it clears the lists and the file name box. The
                // last message proves its confirmation was shown.
                form.Press("btnFormReset");
                Assert.Empty(form.Items("lstRecipName"));
                Assert.Empty(form.Items("lstFiles"));
                Assert.Equal("", form.Find<System.Windows.Forms.TextBox>("txtFileName").Text);
                Assert.Equal("Are you sure that you want to clear the whole form? (Login credentials will be retained)", WindowDriver.LastMessage);
            });
        }

        [Fact]
        public void SendFax_ShowsTheServiceRefusalOfAnUnlistedDocumentTypeAndGoesOn()
        {
            Window(form =>
            {
                LogIn(form);
                AddRecipient(form, "Ann", "555-0100");
                // A .txt file gives FileTypeId 0, which the service refuses, naming the document
                // by its 1-based position. The form shows that error and stays open.
                AddDocument(form, TestFiles.Write(new byte[] { 65 }, ".txt"));
                form.Press("btnSendFax");
                Assert.Equal("Send Fax failed with error: Document 1 has an unknown FileTypeId 0", WindowDriver.LastMessage);
                Assert.True(form.Visible);

                form.Press("btnFileListClear");
                // After clearing, the same form can still send a valid TIFF.
                AddDocument(form, TestFiles.Write(TestFiles.Tiff(1), ".tif"));
                form.Press("btnSendFax");
                Assert.StartsWith("br", form.Items("lstJobIDs").Single());
            });
        }

        [Fact]
        public void FileTypeComesFromTheFileNameExtension()
        {
            // An upper-case .TIFF extension on a full path still maps to file type 1.
            Assert.Equal(1, (int)Extensions.ToFileType("/home/u/Scan.TIFF"));
        }
    }
}
