/*
 * Windows Forms window that asks a fax web service for the real-time status of one or more fax
 * jobs and lists the answers. The user enters credentials and then either a single job ID
 * beginning with "br" or the path of a text file with one job ID per line; Browse fills that path
 * from a file dialog. RequestStatus_Click checks the three inputs in order, builds an array of
 * FaxJobId objects, makes one GetRealTimeFaxStatusEx call with it, and writes one line per
 * recognised status into the Results list. A failure at any step is shown in a message box and
 * ends the handler.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace RealTimeStatusEx
{
    public class Form1 : Form
    {
        private Label label1;
        private TextBox UserId;
        private Label label2;
        private TextBox Password;
        private Label label3;
        /// <summary>
        /// Holds either a job ID or a file path; RequestStatus_Click tells them apart only by a
        /// leading "br".
        /// </summary>
        private TextBox FileName;
        private Button Browse;
        private ListBox Results;
        private Button RequestStatus;
        /// <summary>
        /// InitializeComponent never assigns this, so it stays null and Dispose skips it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;


        public Form1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Checks user ID, then password, then the job/file field, and shows one message for the
        /// first that is empty after trimming; the service is contacted only when all three are
        /// filled. Both branches end in the same status call and the same result formatting.
        /// </summary>
        private void RequestStatus_Click(object sender, EventArgs e)
        {
            string userId = string.Empty;
            string pwd = string.Empty;

            VelraRoWS.FaxService.FaxJobId[] faxJobId = null;
            VelraRoWS.FaxService.RealTimeFaxStatusEx[] faxStatus = null;
            VelraRoWS.FaxService.WSError wsError = null;
            int recordsCnt = 0;
            int recordsFound = 0;

            VelraRoWS.FaxService.RealTimeFaxStatusEx fax = null;

            // Trimming means an entry of only spaces counts as empty.
            userId = UserId.Text.Trim();
            pwd = Password.Text.Trim();

            if (userId.Length == 0)
            {
                MessageBox.Show("Please Enter User ID");
            }
            else if (pwd.Length == 0)
            {
                MessageBox.Show("Please Enter Password");
            }
            else
            {
                string fname = FileName.Text.Trim();
                if (fname.Length == 0)
                {
                    MessageBox.Show("Please Specify a Job Id (brxxx) or data file");
                }
                else
                {
                    VelraRoWS.FaxService.FaxWS service = new VelraRoWS.FaxService.FaxWS();
                    // Set before the branch, so the single-ID call and the file call share the
                    // same timeout of 120000.
                    service.Timeout = 120000;

                    // The test is case-sensitive and made before any file access, so "BR7" is
                    // opened as a file, while a relative path such as "brlist.txt" is sent as a
                    // job ID.
                    if (fname.StartsWith("br"))
                    {
                        faxJobId = new VelraRoWS.FaxService.FaxJobId[1];
                        faxStatus = new VelraRoWS.FaxService.RealTimeFaxStatusEx[1];

                        faxJobId[0] = new VelraRoWS.FaxService.FaxJobId();
                        faxJobId[0].JobId = fname;

                        bool answered;
                        // A thrown exception and a false return are handled apart: the first shows
                        // the exception message, the second shows the service's wsError text.
                        try
                        {
                            answered = service.GetRealTimeFaxStatusEx(userId, pwd, faxJobId, out faxStatus, out wsError);
                        }
                        catch (Exception exception)
                        {
                            MessageBox.Show("Get Fax Status failed with application error: " + exception.Message);
                            return;
                        }

                        if (answered)
                        {
                            // Cleared only after a successful call, so a failed request leaves the
                            // previous results on screen.
                            Results.Items.Clear();

                            for (int i = 0; i < faxStatus.Length; i++)
                            {
                                fax = faxStatus[i];
                                // recordsFound is reused here to hold the job's status code. Codes
                                // 1, 3 and 2 each add one row; any other code adds nothing, so the
                                // list can be shorter than faxStatus.
                                recordsFound = fax.FaxJobStatusId;
                                if (recordsFound == 1)
                                {
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "(Success)");
                                }
                                else if (recordsFound == 3)
                                {
                                    // Rows join the ID text, the status code and a label with no
                                    // separator; if the ID prints as br10, status 3 with pages 2
                                    // of 5 gives "br103In Progress: (2 of 5)".
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "In Progress: ("
                                        + fax.RecipientCurrentPageCount.ToString()
                                        + " of "
                                        + fax.RecipientTotalPageCount.ToString()
                                        + ")");
                                }
                                else if (recordsFound == 2)
                                {
                                    // fax.Error is read only for status 2.
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "Failed: "
                                        + fax.Error.ErrorString);
                                }
                            }
                        }
                        else
                        {
                            MessageBox.Show("Get Fax Status failed with error: "
                                + wsError.ErrorString);
                        }
                    }
                    else
                    {
                        recordsFound = 0;

                        try
                        {
                            // The first pass only counts lines, to size the arrays; a three-line
                            // file gives recordsCnt 3 and arrays of length 3.
                            using (StreamReader file = new StreamReader(fname))
                            {
                                while (file.ReadLine() != null)
                                {
                                    recordsFound++;
                                }
                            }
                        }
                        catch (Exception)
                        {
                            MessageBox.Show("The file could not be read:" + fname);
                            return;
                        }

                        // An empty file stops here, so the service is never called with an empty
                        // array.
                        if (recordsFound == 0)
                        {
                            MessageBox.Show("The records found in " + fname);
                            return;
                        }

                        recordsCnt = recordsFound;

                        faxJobId = new VelraRoWS.FaxService.FaxJobId[recordsCnt];
                        faxStatus = new VelraRoWS.FaxService.RealTimeFaxStatusEx[recordsCnt];

                        // Reset so the second pass can use it as the write index, starting at 0.
                        recordsFound = 0;

                        try
                        {
                            using (StreamReader file = new StreamReader(fname))
                            {
                                string line;
                                while ((line = file.ReadLine()) != null)
                                {
                                    // Each line, trimmed at both ends, becomes one job ID in file
                                    // order; a blank line yields an empty ID rather than being
                                    // skipped.
                                    line = line.TrimStart();
                                    line = line.TrimEnd();

                                    faxJobId[recordsFound] = new VelraRoWS.FaxService.FaxJobId();
                                    faxJobId[recordsFound].JobId = line;

                                    recordsFound++;
                                }
                            }
                        }
                        catch (Exception)
                        {
                            MessageBox.Show("The file could not be read:" + fname);
                            return;
                        }

                        bool answered;
                        try
                        {
                            answered = service.GetRealTimeFaxStatusEx(userId, pwd, faxJobId, out faxStatus, out wsError);
                        }
                        catch (Exception exception)
                        {
                            MessageBox.Show("Get Fax Status failed with application error: " + exception.Message);
                            return;
                        }

                        if (answered)
                        {
                            Results.Items.Clear();

                            for (int i = 0; i < faxStatus.Length; i++)
                            {
                                fax = faxStatus[i];
                                recordsFound = fax.FaxJobStatusId;
                                if (recordsFound == 1)
                                {
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "(Success)");
                                }
                                else if (recordsFound == 3)
                                {
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "In Progress: ("
                                        + fax.RecipientCurrentPageCount.ToString()
                                        + " of "
                                        + fax.RecipientTotalPageCount.ToString()
                                        + ")");
                                }
                                else if (recordsFound == 2)
                                {
                                    Results.Items.Add(fax.FaxJobId.ToString()
                                        + recordsFound.ToString()
                                        + "Failed: "
                                        + fax.Error.ErrorString);
                                }
                            }
                        }
                        else
                        {
                            MessageBox.Show("Get Fax Status failed with error: "
                                + wsError.ErrorString);
                        }
                    }
                }
            }

        }

        private void Browse_Click(object sender, EventArgs e)
        {

            // Shows a file picker and copies the chosen path into FileName.
            OpenFileDialog openFileDialog1 = new OpenFileDialog();

            openFileDialog1.Filter = "All files(*.*)|*.*|Text Files(*.txt)|*.txt";
            // FilterIndex is 1-based, so 1 selects the first filter, "All files".
            openFileDialog1.FilterIndex = 1;
            // RestoreDirectory puts the process's current directory back after the dialog closes,
            // which keeps relative paths typed into FileName resolving against the same directory.
            openFileDialog1.RestoreDirectory = true;

            if (openFileDialog1.ShowDialog() == DialogResult.OK)
            {
                // Only an OK result changes the field; cancelling keeps any job ID or path already
                // typed.
                this.FileName.Text = openFileDialog1.FileName;
            }
        }

        /// <summary>
        /// Disposes the designer container only when called from Dispose() rather than a finalizer,
        /// then lets Form release its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.label1 = new Label();
            this.UserId = new TextBox();
            this.label2 = new Label();
            this.Password = new TextBox();
            this.label3 = new Label();
            this.FileName = new TextBox();
            this.Browse = new Button();
            this.Results = new ListBox();
            this.RequestStatus = new Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(42, 43);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(46, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "User ID:";
            // 
            // UserId
            // 
            this.UserId.Location = new System.Drawing.Point(143, 43);
            this.UserId.Name = "UserId";
            this.UserId.Size = new System.Drawing.Size(184, 20);
            this.UserId.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(415, 43);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(56, 13);
            this.label2.TabIndex = 2;
            this.label2.Text = "Password:";
            // 
            // Password
            // 
            this.Password.Location = new System.Drawing.Point(522, 43);
            this.Password.Name = "Password";
            this.Password.PasswordChar = '*';
            this.Password.Size = new System.Drawing.Size(151, 20);
            this.Password.TabIndex = 3;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(42, 113);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(85, 13);
            this.label3.TabIndex = 4;
            this.label3.Text = "JobId/FileName:";
            // 
            // FileName
            // 
            this.FileName.Location = new System.Drawing.Point(143, 106);
            this.FileName.Name = "FileName";
            this.FileName.Size = new System.Drawing.Size(328, 20);
            this.FileName.TabIndex = 5;
            // 
            // Browse
            // 
            this.Browse.Location = new System.Drawing.Point(522, 103);
            this.Browse.Name = "Browse";
            this.Browse.Size = new System.Drawing.Size(151, 23);
            this.Browse.TabIndex = 6;
            this.Browse.Text = "Browse";
            this.Browse.UseVisualStyleBackColor = true;
            this.Browse.Click += new System.EventHandler(this.Browse_Click);
            // 
            // Results
            // 
            this.Results.FormattingEnabled = true;
            this.Results.Location = new System.Drawing.Point(45, 217);
            this.Results.Name = "Results";
            this.Results.Size = new System.Drawing.Size(628, 238);
            this.Results.TabIndex = 7;
            // 
            // RequestStatus
            // 
            this.RequestStatus.Location = new System.Drawing.Point(522, 164);
            this.RequestStatus.Name = "RequestStatus";
            this.RequestStatus.Size = new System.Drawing.Size(151, 23);
            this.RequestStatus.TabIndex = 8;
            this.RequestStatus.Text = "RealtimeStatusEx";
            this.RequestStatus.UseVisualStyleBackColor = true;
            this.RequestStatus.Click += new System.EventHandler(this.RequestStatus_Click);
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(701, 480);
            this.Controls.Add(this.RequestStatus);
            this.Controls.Add(this.Results);
            this.Controls.Add(this.Browse);
            this.Controls.Add(this.FileName);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.Password);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.UserId);
            this.Controls.Add(this.label1);
            this.Name = "Form1";
            this.Text = "RealTimeStatusEx";
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion
    }
}
