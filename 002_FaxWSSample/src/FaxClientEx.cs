/*
 * Collects login details, recipients, documents, a cover, a schedule and an optional notification
 * address, then sends them as one job through the fax web service proxy. The list boxes hold the
 * form's working data. The recipient name and fax number lists are kept in step, so that row i of
 * each is one recipient. The ids returned by a send are added to the job id list, which the status
 * button then queries as a batch. Each server call reads the user ID and password from the text
 * boxes at the moment of the click, and all calls share the one proxy created in the constructor.
 */
using System;
using System.Drawing;
using System.IO;
using System.ComponentModel;
using System.Windows.Forms;

/*
 * The sample code has been simplified wherever possible to illustrate the use of the API's.
 * This implies that the code is not production ready.
 * The sample code should be used for learning purposes only.
 * Most application specific errors & exception messages are thrown back to the application. 
 * Applications may handle or display generic messages in the UI.
 * */

namespace FaxWSSample
{
	/// <summary>
	/// Form for sending faxes and tracking their status through the fax web service.
	/// </summary>
	public class FaxClientEx : System.Windows.Forms.Form
	{
		private System.Windows.Forms.GroupBox groupBox1;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.TextBox txtPIN;
		private System.Windows.Forms.GroupBox groupBox2;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.TextBox txtRecipName;
		private System.Windows.Forms.TextBox txtRecipNumber;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Button buttonBrowse;
		private System.Windows.Forms.Label label5;
		private System.Windows.Forms.TextBox txtFileName;
		private System.Windows.Forms.ListBox lstFiles;
		/// <summary>
		/// Holds fax numbers in step with lstRecipName: item i of both lists forms one recipient,
		/// because rows are only added to both together and only cleared from both together.
		/// </summary>
		private System.Windows.Forms.ListBox lstFaxNumbers;
		private System.Windows.Forms.ListBox lstRecipName;
		private System.Windows.Forms.Button btnAddRecip;
		private System.Windows.Forms.Button btnAddFile;
		private System.Windows.Forms.Label label6;
		private System.Windows.Forms.Button btnGetCovers;
		/// <summary>
		/// Filled only by Get Covers; the selected entry becomes the job's cover name when a fax is
		/// sent.
		/// </summary>
		private System.Windows.Forms.ListBox lstCovers;
		private System.Windows.Forms.TextBox txtCoverSub;
		private System.Windows.Forms.Button btnSendFax;
		private System.Windows.Forms.GroupBox groupBox3;
		private System.Windows.Forms.Label label7;
		private System.Windows.Forms.Button btnAddJobID;
		/// <summary>
		/// Job ids typed in or returned by sends; its order sets the order of the status request
		/// and how the status rows are matched back to ids.
		/// </summary>
		private System.Windows.Forms.ListBox lstJobIDs;
		private System.Windows.Forms.Button btnFaxStatus;
		private System.Windows.Forms.Label label9;
		private System.Windows.Forms.Label label11;
        private System.Windows.Forms.DateTimePicker dtSchedule;
		private System.Windows.Forms.OpenFileDialog openFileDialog1;
		/// <summary>
		/// One proxy for every server call on the form, so its timeout applies to sends, cover
		/// lookups, status queries and cancels alike.
		/// </summary>
		private FaxService.FaxWS wsFaxService;
		private System.Windows.Forms.TextBox txtJobId;
		private System.Windows.Forms.ListBox lstJobStatusID;
		private System.Windows.Forms.ListBox lstJobStatusDesc;
		private System.Windows.Forms.GroupBox groupBox4;
		private System.Windows.Forms.TextBox textBoxCancelStatusDescription;
		private System.Windows.Forms.Label label10;
		private System.Windows.Forms.Button buttonCancelFax;
		private System.Windows.Forms.TextBox textBoxCancelJobId;
		private System.Windows.Forms.Label label8;
		private System.Windows.Forms.Label label12;
		private System.Windows.Forms.TextBox txtNotifyEmailAddress;
		private System.Windows.Forms.Button btnRecipListClear;
		private System.Windows.Forms.Button btnFileListClear;
		private System.Windows.Forms.Button btnJobIdListClear;
		private System.Windows.Forms.Button btnFormReset;
		private System.Windows.Forms.TextBox txtUserID;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public FaxClientEx()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
			// Created after InitializeComponent and kept for the form's lifetime, so every handler
			// can use it without checking for null.
			wsFaxService = new FaxService.FaxWS();
            // Longer timeout to avoid timeout errors.
            wsFaxService.Timeout = 120000; //120 seconds
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components is never assigned by InitializeComponent, so it stays null and the null
			// check keeps this branch from throwing.
			if( disposing )
			{
                if (components != null)
                {
                    components.Dispose();
                }
			}

			base.Dispose( disposing );
		}


		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.btnFormReset = new System.Windows.Forms.Button();
            this.txtUserID = new System.Windows.Forms.TextBox();
            this.txtPIN = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.btnRecipListClear = new System.Windows.Forms.Button();
            this.btnFileListClear = new System.Windows.Forms.Button();
            this.txtNotifyEmailAddress = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.dtSchedule = new System.Windows.Forms.DateTimePicker();
            this.label11 = new System.Windows.Forms.Label();
            this.btnSendFax = new System.Windows.Forms.Button();
            this.txtCoverSub = new System.Windows.Forms.TextBox();
            this.lstCovers = new System.Windows.Forms.ListBox();
            this.btnGetCovers = new System.Windows.Forms.Button();
            this.label6 = new System.Windows.Forms.Label();
            this.btnAddFile = new System.Windows.Forms.Button();
            this.btnAddRecip = new System.Windows.Forms.Button();
            this.lstFiles = new System.Windows.Forms.ListBox();
            this.lstFaxNumbers = new System.Windows.Forms.ListBox();
            this.lstRecipName = new System.Windows.Forms.ListBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.txtRecipName = new System.Windows.Forms.TextBox();
            this.txtRecipNumber = new System.Windows.Forms.TextBox();
            this.buttonBrowse = new System.Windows.Forms.Button();
            this.label5 = new System.Windows.Forms.Label();
            this.txtFileName = new System.Windows.Forms.TextBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.btnJobIdListClear = new System.Windows.Forms.Button();
            this.lstJobStatusDesc = new System.Windows.Forms.ListBox();
            this.lstJobStatusID = new System.Windows.Forms.ListBox();
            this.label9 = new System.Windows.Forms.Label();
            this.btnFaxStatus = new System.Windows.Forms.Button();
            this.lstJobIDs = new System.Windows.Forms.ListBox();
            this.btnAddJobID = new System.Windows.Forms.Button();
            this.label7 = new System.Windows.Forms.Label();
            this.txtJobId = new System.Windows.Forms.TextBox();
            this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.textBoxCancelStatusDescription = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.buttonCancelFax = new System.Windows.Forms.Button();
            this.textBoxCancelJobId = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.btnFormReset);
            this.groupBox1.Controls.Add(this.txtUserID);
            this.groupBox1.Controls.Add(this.txtPIN);
            this.groupBox1.Controls.Add(this.label2);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Location = new System.Drawing.Point(16, 8);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(664, 56);
            this.groupBox1.TabIndex = 0;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Authentication";
            // 
            // btnFormReset
            // 
            this.btnFormReset.Location = new System.Drawing.Point(528, 18);
            this.btnFormReset.Name = "btnFormReset";
            this.btnFormReset.Size = new System.Drawing.Size(128, 24);
            this.btnFormReset.TabIndex = 2;
            this.btnFormReset.Text = "Reset";
            this.btnFormReset.UseVisualStyleBackColor = true;
            this.btnFormReset.Click += new System.EventHandler(this.btnFormReset_Click);
            // 
            // txtUserID
            // 
            this.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtUserID.Location = new System.Drawing.Point(62, 20);
            this.txtUserID.Name = "txtUserID";
            this.txtUserID.Size = new System.Drawing.Size(168, 20);
            this.txtUserID.TabIndex = 0;
            // 
            // txtPIN
            // 
            this.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtPIN.Location = new System.Drawing.Point(326, 20);
            this.txtPIN.Name = "txtPIN";
            this.txtPIN.PasswordChar = '*';
            this.txtPIN.Size = new System.Drawing.Size(184, 20);
            this.txtPIN.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(248, 24);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(72, 24);
            this.label2.TabIndex = 20;
            this.label2.Text = "Password";
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(6, 20);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(50, 24);
            this.label1.TabIndex = 18;
            this.label1.Text = "User ID";
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.btnRecipListClear);
            this.groupBox2.Controls.Add(this.btnFileListClear);
            this.groupBox2.Controls.Add(this.txtNotifyEmailAddress);
            this.groupBox2.Controls.Add(this.label12);
            this.groupBox2.Controls.Add(this.dtSchedule);
            this.groupBox2.Controls.Add(this.label11);
            this.groupBox2.Controls.Add(this.btnSendFax);
            this.groupBox2.Controls.Add(this.txtCoverSub);
            this.groupBox2.Controls.Add(this.lstCovers);
            this.groupBox2.Controls.Add(this.btnGetCovers);
            this.groupBox2.Controls.Add(this.label6);
            this.groupBox2.Controls.Add(this.btnAddFile);
            this.groupBox2.Controls.Add(this.btnAddRecip);
            this.groupBox2.Controls.Add(this.lstFiles);
            this.groupBox2.Controls.Add(this.lstFaxNumbers);
            this.groupBox2.Controls.Add(this.lstRecipName);
            this.groupBox2.Controls.Add(this.label4);
            this.groupBox2.Controls.Add(this.label3);
            this.groupBox2.Controls.Add(this.txtRecipName);
            this.groupBox2.Controls.Add(this.txtRecipNumber);
            this.groupBox2.Controls.Add(this.buttonBrowse);
            this.groupBox2.Controls.Add(this.label5);
            this.groupBox2.Controls.Add(this.txtFileName);
            this.groupBox2.Location = new System.Drawing.Point(16, 72);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(664, 360);
            this.groupBox2.TabIndex = 1;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "SendFaxEx";
            // 
            // btnRecipListClear
            // 
            this.btnRecipListClear.Location = new System.Drawing.Point(344, 78);
            this.btnRecipListClear.Name = "btnRecipListClear";
            this.btnRecipListClear.Size = new System.Drawing.Size(127, 24);
            this.btnRecipListClear.TabIndex = 6;
            this.btnRecipListClear.Text = "Clear List";
            this.btnRecipListClear.UseVisualStyleBackColor = true;
            this.btnRecipListClear.Click += new System.EventHandler(this.btnRecipListClear_Click);
            // 
            // btnFileListClear
            // 
            this.btnFileListClear.Location = new System.Drawing.Point(344, 248);
            this.btnFileListClear.Name = "btnFileListClear";
            this.btnFileListClear.Size = new System.Drawing.Size(127, 24);
            this.btnFileListClear.TabIndex = 14;
            this.btnFileListClear.Text = "Clear List";
            this.btnFileListClear.UseVisualStyleBackColor = true;
            this.btnFileListClear.Click += new System.EventHandler(this.btnFileListClear_Click);
            // 
            // txtNotifyEmailAddress
            // 
            this.txtNotifyEmailAddress.Location = new System.Drawing.Point(16, 328);
            this.txtNotifyEmailAddress.Name = "txtNotifyEmailAddress";
            this.txtNotifyEmailAddress.Size = new System.Drawing.Size(304, 20);
            this.txtNotifyEmailAddress.TabIndex = 15;
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(16, 304);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(128, 24);
            this.label12.TabIndex = 46;
            this.label12.Text = "Notify Email Address";
            // 
            // dtSchedule
            // 
            this.dtSchedule.CustomFormat = "dd-MMM-yyyy hh:mm:ss tt";
            this.dtSchedule.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtSchedule.Location = new System.Drawing.Point(504, 216);
            this.dtSchedule.Name = "dtSchedule";
            this.dtSchedule.Size = new System.Drawing.Size(144, 20);
            this.dtSchedule.TabIndex = 13;
            this.dtSchedule.TabStop = false;
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(504, 184);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(136, 24);
            this.label11.TabIndex = 44;
            this.label11.Text = "Date Picker";
            // 
            // btnSendFax
            // 
            this.btnSendFax.Location = new System.Drawing.Point(512, 328);
            this.btnSendFax.Name = "btnSendFax";
            this.btnSendFax.Size = new System.Drawing.Size(136, 24);
            this.btnSendFax.TabIndex = 16;
            this.btnSendFax.Text = "Send Fax";
            this.btnSendFax.Click += new System.EventHandler(this.btnSendFax_Click);
            // 
            // txtCoverSub
            // 
            this.txtCoverSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtCoverSub.Location = new System.Drawing.Point(504, 48);
            this.txtCoverSub.Name = "txtCoverSub";
            this.txtCoverSub.Size = new System.Drawing.Size(152, 20);
            this.txtCoverSub.TabIndex = 3;
            // 
            // lstCovers
            // 
            this.lstCovers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstCovers.HorizontalScrollbar = true;
            this.lstCovers.Location = new System.Drawing.Point(504, 72);
            this.lstCovers.Name = "lstCovers";
            this.lstCovers.Size = new System.Drawing.Size(152, 80);
            this.lstCovers.TabIndex = 7;
            this.lstCovers.TabStop = false;
            // 
            // btnGetCovers
            // 
            this.btnGetCovers.Location = new System.Drawing.Point(344, 128);
            this.btnGetCovers.Name = "btnGetCovers";
            this.btnGetCovers.Size = new System.Drawing.Size(128, 24);
            this.btnGetCovers.TabIndex = 8;
            this.btnGetCovers.Text = "Get Covers";
            this.btnGetCovers.Click += new System.EventHandler(this.btnGetCovers_Click);
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(504, 24);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(104, 24);
            this.label6.TabIndex = 38;
            this.label6.Text = "CoverSubject";
            // 
            // btnAddFile
            // 
            this.btnAddFile.Location = new System.Drawing.Point(344, 216);
            this.btnAddFile.Name = "btnAddFile";
            this.btnAddFile.Size = new System.Drawing.Size(128, 24);
            this.btnAddFile.TabIndex = 12;
            this.btnAddFile.Text = "Add File";
            this.btnAddFile.Click += new System.EventHandler(this.btnAddFile_Click);
            // 
            // btnAddRecip
            // 
            this.btnAddRecip.Location = new System.Drawing.Point(344, 48);
            this.btnAddRecip.Name = "btnAddRecip";
            this.btnAddRecip.Size = new System.Drawing.Size(128, 24);
            this.btnAddRecip.TabIndex = 2;
            this.btnAddRecip.Text = "Add Recipient";
            this.btnAddRecip.Click += new System.EventHandler(this.btnAddRecip_Click);
            // 
            // lstFiles
            // 
            this.lstFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstFiles.HorizontalScrollbar = true;
            this.lstFiles.Location = new System.Drawing.Point(16, 216);
            this.lstFiles.Name = "lstFiles";
            this.lstFiles.Size = new System.Drawing.Size(304, 80);
            this.lstFiles.TabIndex = 11;
            this.lstFiles.TabStop = false;
            // 
            // lstFaxNumbers
            // 
            this.lstFaxNumbers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstFaxNumbers.Location = new System.Drawing.Point(184, 72);
            this.lstFaxNumbers.Name = "lstFaxNumbers";
            this.lstFaxNumbers.Size = new System.Drawing.Size(136, 80);
            this.lstFaxNumbers.TabIndex = 5;
            this.lstFaxNumbers.TabStop = false;
            // 
            // lstRecipName
            // 
            this.lstRecipName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstRecipName.Location = new System.Drawing.Point(16, 72);
            this.lstRecipName.Name = "lstRecipName";
            this.lstRecipName.Size = new System.Drawing.Size(152, 80);
            this.lstRecipName.TabIndex = 4;
            this.lstRecipName.TabStop = false;
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(184, 24);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(72, 24);
            this.label4.TabIndex = 32;
            this.label4.Text = "Fax Number";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(16, 24);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(96, 24);
            this.label3.TabIndex = 31;
            this.label3.Text = "Recipient Name";
            // 
            // txtRecipName
            // 
            this.txtRecipName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtRecipName.Location = new System.Drawing.Point(16, 48);
            this.txtRecipName.Name = "txtRecipName";
            this.txtRecipName.Size = new System.Drawing.Size(152, 20);
            this.txtRecipName.TabIndex = 0;
            // 
            // txtRecipNumber
            // 
            this.txtRecipNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtRecipNumber.Location = new System.Drawing.Point(184, 48);
            this.txtRecipNumber.Name = "txtRecipNumber";
            this.txtRecipNumber.Size = new System.Drawing.Size(136, 20);
            this.txtRecipNumber.TabIndex = 1;
            // 
            // buttonBrowse
            // 
            this.buttonBrowse.Location = new System.Drawing.Point(344, 184);
            this.buttonBrowse.Name = "buttonBrowse";
            this.buttonBrowse.Size = new System.Drawing.Size(128, 24);
            this.buttonBrowse.TabIndex = 10;
            this.buttonBrowse.Text = "Browse...";
            this.buttonBrowse.Click += new System.EventHandler(this.buttonBrowse_Click);
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(24, 160);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(104, 24);
            this.label5.TabIndex = 28;
            this.label5.Text = "File Name";
            // 
            // txtFileName
            // 
            this.txtFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtFileName.Location = new System.Drawing.Point(16, 184);
            this.txtFileName.Name = "txtFileName";
            this.txtFileName.Size = new System.Drawing.Size(304, 20);
            this.txtFileName.TabIndex = 9;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.btnJobIdListClear);
            this.groupBox3.Controls.Add(this.lstJobStatusDesc);
            this.groupBox3.Controls.Add(this.lstJobStatusID);
            this.groupBox3.Controls.Add(this.label9);
            this.groupBox3.Controls.Add(this.btnFaxStatus);
            this.groupBox3.Controls.Add(this.lstJobIDs);
            this.groupBox3.Controls.Add(this.btnAddJobID);
            this.groupBox3.Controls.Add(this.label7);
            this.groupBox3.Controls.Add(this.txtJobId);
            this.groupBox3.Location = new System.Drawing.Point(16, 440);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(664, 144);
            this.groupBox3.TabIndex = 2;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "GetFaxStatus";
            // 
            // btnJobIdListClear
            // 
            this.btnJobIdListClear.Location = new System.Drawing.Point(168, 56);
            this.btnJobIdListClear.Name = "btnJobIdListClear";
            this.btnJobIdListClear.Size = new System.Drawing.Size(127, 24);
            this.btnJobIdListClear.TabIndex = 3;
            this.btnJobIdListClear.Text = "Clear List";
            this.btnJobIdListClear.UseVisualStyleBackColor = true;
            this.btnJobIdListClear.Click += new System.EventHandler(this.btnJobIdListClear_Click);
            // 
            // lstJobStatusDesc
            // 
            this.lstJobStatusDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstJobStatusDesc.HorizontalScrollbar = true;
            this.lstJobStatusDesc.Location = new System.Drawing.Point(528, 56);
            this.lstJobStatusDesc.Name = "lstJobStatusDesc";
            this.lstJobStatusDesc.Size = new System.Drawing.Size(128, 54);
            this.lstJobStatusDesc.TabIndex = 5;
            this.lstJobStatusDesc.TabStop = false;
            // 
            // lstJobStatusID
            // 
            this.lstJobStatusID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstJobStatusID.Location = new System.Drawing.Point(352, 56);
            this.lstJobStatusID.Name = "lstJobStatusID";
            this.lstJobStatusID.Size = new System.Drawing.Size(128, 54);
            this.lstJobStatusID.TabIndex = 4;
            this.lstJobStatusID.TabStop = false;
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(528, 16);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(128, 24);
            this.label9.TabIndex = 25;
            this.label9.Text = "Status Description";
            // 
            // btnFaxStatus
            // 
            this.btnFaxStatus.Location = new System.Drawing.Point(522, 112);
            this.btnFaxStatus.Name = "btnFaxStatus";
            this.btnFaxStatus.Size = new System.Drawing.Size(136, 24);
            this.btnFaxStatus.TabIndex = 6;
            this.btnFaxStatus.Text = "Get Fax Status";
            this.btnFaxStatus.Click += new System.EventHandler(this.btnFaxStatus_Click);
            // 
            // lstJobIDs
            // 
            this.lstJobIDs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.lstJobIDs.Location = new System.Drawing.Point(16, 56);
            this.lstJobIDs.Name = "lstJobIDs";
            this.lstJobIDs.Size = new System.Drawing.Size(128, 54);
            this.lstJobIDs.TabIndex = 2;
            this.lstJobIDs.TabStop = false;
            // 
            // btnAddJobID
            // 
            this.btnAddJobID.Location = new System.Drawing.Point(168, 24);
            this.btnAddJobID.Name = "btnAddJobID";
            this.btnAddJobID.Size = new System.Drawing.Size(128, 24);
            this.btnAddJobID.TabIndex = 1;
            this.btnAddJobID.Text = "Add Job ID";
            this.btnAddJobID.Click += new System.EventHandler(this.btnAddJobID_Click);
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(352, 24);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(120, 24);
            this.label7.TabIndex = 20;
            this.label7.Text = "Status Id";
            // 
            // txtJobId
            // 
            this.txtJobId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.txtJobId.Location = new System.Drawing.Point(16, 24);
            this.txtJobId.Name = "txtJobId";
            this.txtJobId.Size = new System.Drawing.Size(128, 20);
            this.txtJobId.TabIndex = 0;
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.textBoxCancelStatusDescription);
            this.groupBox4.Controls.Add(this.label10);
            this.groupBox4.Controls.Add(this.buttonCancelFax);
            this.groupBox4.Controls.Add(this.textBoxCancelJobId);
            this.groupBox4.Controls.Add(this.label8);
            this.groupBox4.Location = new System.Drawing.Point(16, 592);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(667, 90);
            this.groupBox4.TabIndex = 20;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "Cancel Fax";
            this.groupBox4.Enter += new System.EventHandler(this.groupBox4_Enter);
            // 
            // textBoxCancelStatusDescription
            // 
            this.textBoxCancelStatusDescription.Location = new System.Drawing.Point(339, 56);
            this.textBoxCancelStatusDescription.Name = "textBoxCancelStatusDescription";
            this.textBoxCancelStatusDescription.Size = new System.Drawing.Size(317, 20);
            this.textBoxCancelStatusDescription.TabIndex = 2;
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(336, 40);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(93, 13);
            this.label10.TabIndex = 3;
            this.label10.Text = "Status Description";
            // 
            // buttonCancelFax
            // 
            this.buttonCancelFax.Location = new System.Drawing.Point(229, 56);
            this.buttonCancelFax.Name = "buttonCancelFax";
            this.buttonCancelFax.Size = new System.Drawing.Size(75, 23);
            this.buttonCancelFax.TabIndex = 1;
            this.buttonCancelFax.Text = "Cancel";
            this.buttonCancelFax.Click += new System.EventHandler(this.buttonCancelFax_Click);
            // 
            // textBoxCancelJobId
            // 
            this.textBoxCancelJobId.Location = new System.Drawing.Point(6, 56);
            this.textBoxCancelJobId.Name = "textBoxCancelJobId";
            this.textBoxCancelJobId.Size = new System.Drawing.Size(191, 20);
            this.textBoxCancelJobId.TabIndex = 0;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(6, 25);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(33, 13);
            this.label8.TabIndex = 0;
            this.label8.Text = "JobId";
            // 
            // FaxClientEx
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(688, 690);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Name = "FaxClientEx";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SendFaxEx (C#)";
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            this.ResumeLayout(false);

        }
		#endregion

		/// <summary>
		/// Add Recipient pair to the list view.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnAddRecip_Click(object sender, System.EventArgs e)
		{
			string strRecipName = string.Empty;
			string strFaxNumber = string.Empty;

			// Both values are trimmed, so input made only of spaces counts as empty; the name is
			// checked first, so with both empty only the name message appears.
			strFaxNumber = txtRecipNumber.Text.Trim();
			strRecipName = txtRecipName.Text.Trim();

			if (strRecipName.Length == 0)
			{
				MessageBox.Show("Please supply a recipient name");
				return;
			}
			if (strFaxNumber.Length == 0)
			{
				MessageBox.Show("Please supply a recipient fax number");
				return;
			}
			// Rows are added to both lists only after both checks pass, which keeps the lists the
			// same length for the index pairing done at send time.
			lstRecipName.Items.Add(strRecipName);
			lstFaxNumbers.Items.Add(strFaxNumber);
		}

		/// <summary>
		/// Add supplied File to the list view.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnAddFile_Click(object sender, System.EventArgs e)
		{
			string strFileName = string.Empty;
			// Only emptiness is checked here; a path that does not exist is caught only when Send
			// Fax tries to open it.
			strFileName = txtFileName.Text.Trim();
			if ((strFileName.Length == 0))
			{
				MessageBox.Show("Please supply a filename");
				return;
			}

			lstFiles.Items.Add(strFileName);
		}

		/// <summary>
		/// Browse for a physical file on the local machine
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void buttonBrowse_Click(object sender, System.EventArgs e)
		{
            //Set the file spec to what is supported by the API
            openFileDialog1.Filter = "All files(*.*)|*.*|ppt files(*.ppt)|*.Ppt|Doc files(*.doc)|*.Doc|Tif files (*.tif,*.tiff)|*.Tif;*.Tiff|Text Files(*.txt)|*.Txt|Html Files(*.htm,*.html,*.mht,*.mhtml)|*.htm;*.html;*.mht;*.mhtml";
			// FilterIndex is 1-based, so 1 selects the first filter, "All files"; RestoreDirectory
			// puts the working directory back after the dialog closes.
			openFileDialog1.FilterIndex = 1;
			openFileDialog1.RestoreDirectory = true;
            if(openFileDialog1.ShowDialog() == DialogResult.OK)
			{
                // Only the text box is filled; Add File must still be clicked to put the path in
                // the list, and cancelling the dialog leaves the box unchanged.
                txtFileName.Text = openFileDialog1.FileName;
            }
		}

		/// <summary>
		/// Send fax is called when you click send fax.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		//---------------- SEND FAX ------------------------
		private void btnSendFax_Click(object sender, System.EventArgs e)
		{
			// Ensure we have userid and password
			string strUserID = string.Empty;
			string strPIN = string.Empty;
            string strNotifyEmail = string.Empty;

			FaxService.FaxJobRecipient[] recipient = null;
			FaxService.FaxJobFile[] faxFile = null;
			FaxService.FaxJobId[] jobIDs = null;
			FaxService.FaxJob faxJob = null;
			long ttlFreePort = 0;
			FaxService.WSError wsError=null;
			int recipients = 0;
			int files = 0;
			FileStream fStr = null;
            // The credentials are read from the boxes on every click, so an edit takes effect on
            // the next send without any other step.
            strUserID = txtUserID.Text.Trim();
            strPIN = txtPIN.Text.Trim();
            strNotifyEmail = txtNotifyEmailAddress.Text.Trim();

			

			// The recipient count comes from the name list, which matches the number list because
			// of how rows are added.
			recipients = lstRecipName.Items.Count;
			files = lstFiles.Items.Count;


            if (strUserID.Length == 0)
            {
                MessageBox.Show("Please Enter User ID");
                return;
            }
            if (strPIN.Length == 0)
            {
                MessageBox.Show("Please Enter Password");
                return;
            }
			// All four checks run before any file is read or the service is called; the first one
			// that fails shows its message and stops the send.
			if(recipients < 1)
			{
				MessageBox.Show("You must supply at least one recipient");
				return;
			}
			if(files < 1)
			{
				MessageBox.Show("You must supply at least one document");
				return;
			}

			recipient = new FaxService.FaxJobRecipient[recipients];
			faxFile = new FaxService.FaxJobFile[files];
			// This array is replaced by the out parameter of SendFaxEx, so the number of ids shown
			// afterwards depends on what the service returns.
			jobIDs = new FaxService.FaxJobId[recipients];


			int count=0;
			// Builds one recipient per row, pairing name i with fax number i from the parallel
			// lists.
			for(count=0; count < lstRecipName.Items.Count; count++)
			{
				recipient[count] = new FaxService.FaxJobRecipient();
				recipient[count].RecipName = lstRecipName.Items[count].ToString();
				recipient[count].RecipFaxNumber = lstFaxNumbers.Items[count].ToString();
			}

			count=0;
			try
			{
				for(count = 0; count< lstFiles.Items.Count; count++)
				{
					// Files are opened and read before any service call; a path that cannot be
					// opened is reported and nothing is sent.
					using(fStr = new FileStream(lstFiles.Items[count].ToString(), FileMode.Open,FileAccess.Read))
					{
						string strFileName;
						
						strFileName = lstFiles.Items[count].ToString();
                       
						faxFile[count] = new FaxService.FaxJobFile();

						// The whole file is loaded into memory and sent inline as FileData, so the
						// request grows with the total size of all the files.
						faxFile[count].FileData = new byte [fStr.Length];
						// File indexes are 1-based and follow the list order: the first listed
						// file gets 1 and the third gets 3.
						faxFile[count].FileIndex = count+1;
						// The type id is worked out from the file name by Extensions.ToFileType
						// and passed to the service as an int.
						faxFile[count].FileTypeId = (int)Extensions.ToFileType(strFileName);
						fStr.Read(faxFile[count].FileData, 0, (int)(fStr.Length));
					}
				}
			}
			catch(Exception error)
			{
				// Any open or read error on any file ends the handler here, before the job is
				// built, so the service is never called with some files missing.
				MessageBox.Show(this, "Send Fax failed with application error: " + error.Message);
				return;
			}

             System.TimeZone currentTime = System.TimeZone.CurrentTimeZone;

            // The offset is the one in force at the picked schedule date, so a date across a
            // daylight saving change gets its own offset.
            TimeSpan utcOffset = currentTime.GetUtcOffset(dtSchedule.Value);
			
            // The last three characters, the seconds, are cut off: an offset of +5:30 gives
            // "05:30:00", then "05:30", then "+05:30" once the sign is added. A negative offset
            // keeps its own sign, so "-08:00:00" becomes "-08:00". A zero offset gives "+00:00".
            string strOffset = utcOffset.ToString().Substring(0, utcOffset.ToString().Length - 3);
            if (!strOffset.StartsWith("-"))
            {
                strOffset = strOffset.Insert(0, "+");
            }
			faxJob = new FaxService.FaxJob();
			
			faxJob.Resolution = "Low";
			faxJob.JobScheduleStartType = 2;
            // Schedule the fax for the picked date and time
			faxJob.JobScheduleStartDate = dtSchedule.Value.ToString("yyyy-MM-ddTHH:mm:ss") + strOffset;
			// Expiry is one day after the picked start and uses the same offset suffix; "HH" is
			// 24-hour, so 2:30 PM shown in the picker is written as "T14:30:00" followed by the
			// offset.
			faxJob.JobExpiryDate = dtSchedule.Value.AddDays(1).ToString("yyyy-MM-ddTHH:mm:ss") + strOffset;
			// The reference and sender fields are fixed values sent with every job; none of them
			// comes from the form.
			faxJob.ReferenceId = "Extended";
			faxJob.SenderCompany = "Free Faxes";
			faxJob.SenderCSID = "Sample CSID";
			faxJob.SenderName = "Sample Name";
			faxJob.SenderPhone = "Sample Phone";

			// A cover name is sent when a cover is selected; no selection (-1) sends an empty
			// cover name.
			if (lstCovers.SelectedIndex >= 0)
			{
				// The cover must come from the list that Get Covers filled, so no cover can be
				// chosen until that call has succeeded at least once.
				faxJob.CoverName = lstCovers.SelectedItem.ToString();
			}
			else
			{
				faxJob.CoverName = "";
			}
			// The subject is sent as typed, without trimming, whether or not a cover is chosen.
			faxJob.CoverSubject = txtCoverSub.Text;
			// Setup of email notification
            if (strNotifyEmail.Length > 0)
            {
                // Notification fields are set only when an address was typed; otherwise NotifyType
                // and NotifyDestination keep the defaults of a new FaxJob.
                faxJob.NotifyType = 1;
                faxJob.NotifyDestination = strNotifyEmail;
            }
			// End of Notification part

			try
			{
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;
				// SendFaxEx returns true on success and fills jobIDs and ttlFreePort; on false,
				// wsError holds the service's reason.
				if(wsFaxService.SendFaxEx(strUserID, strPIN, recipient, faxFile, faxJob, out jobIDs, out ttlFreePort, out wsError)==true)
				{
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
					
					MessageBox.Show("Fax Server current Time To Free Port " + ttlFreePort.ToString() + " sec.");

					// Returned ids are appended after any already in the list, so Get Fax Status
					// can query them without retyping.
					for(count=0; count < jobIDs.Length;count++)
					{
						lstJobIDs.Items.Add(jobIDs[count].JobId);
					}
				}
				else
				{
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
					// If failed then the returned error should denote the type of error
					MessageBox.Show(this, "Send Fax failed with error: " + wsError.ErrorString);

				}
			}
			catch(Exception error)
			{
				// Transport failures end up here, including a call that runs past the proxy's
				// timeout, and the cursor is put back first.
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
			    MessageBox.Show(this, "Send Fax failed with application error: " + error.Message);	
			}
		}

		/// <summary>
		/// Fetch a list of covers supported by the Fax server
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		//---------------- SERVER CALLS ----------------
		private void btnGetCovers_Click(object sender, System.EventArgs e)
		{
			FaxService.FaxCover[] faxCover = null;
			FaxService.WSError wsError = null;
			string strUserID = string.Empty;
			string strPIN = string.Empty;

            strUserID = txtUserID.Text.Trim();
            strPIN = txtPIN.Text.Trim();

            if (strUserID.Length == 0)
            {
                MessageBox.Show("Please Enter User ID");
                return;
            }
            if (strPIN.Length == 0)
            {
                MessageBox.Show("Please Enter Password");
                return;
            }

			try
			{
				// The cover list is cleared only after a successful call, so a failed call leaves
				// the earlier covers and the current selection in place.
				if(wsFaxService.GetFaxCoverList(strUserID, strPIN, out faxCover, out wsError)==true)
				{
					lstCovers.Items.Clear();
                    for(int i=0; i< faxCover.Length; i++)
                    {
                        lstCovers.Items.Add(faxCover[i].FaxCoverName);
                    }
				}
				else
				{
					MessageBox.Show(this, "Get Cover list failed with error: " +  wsError.ErrorString);
			
				}
			}
			catch(Exception error)
			{
				MessageBox.Show(this, "Get Cover list failed with application error: " + error.Message);
			}
		}

		/// <summary>
		/// Retrieve a list of updated job status for all supplied jobs
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnFaxStatus_Click(object sender, System.EventArgs e)
		{
			string strUserID = string.Empty;
			string strPIN = string.Empty;

			FaxService.FaxJobId[] jobIDs = null;
			FaxService.RealTimeFaxStatus[] faxStatus = null;

			FaxService.WSError wsError=null;

			int noOfJobIDs=0;
			int jobStatusId = 0;

			string sJobDescription=string.Empty;

            FaxService.RealTimeFaxStatus jobStatus = null;

       		strUserID = txtUserID.Text.Trim();
			strPIN = txtPIN.Text.Trim();

            if (strUserID.Length == 0)
            {
                MessageBox.Show("Please Enter User ID");
                return;
            }
            if (strPIN.Length == 0)
            {
                MessageBox.Show("Please Enter Password");
                return;
            }

			// With no ids the service is still called, with an empty array, and a successful reply
			// then adds no rows.
			noOfJobIDs = lstJobIDs.Items.Count;
		
			jobIDs = new FaxService.FaxJobId[noOfJobIDs];
			// This allocation is replaced by the out parameter of GetRealTimeFaxStatus.
			faxStatus =  new FaxService.RealTimeFaxStatus[noOfJobIDs];


			int count=0;
			for(count=0; count < noOfJobIDs; count++)
			{
				jobIDs[count] = new FaxService.FaxJobId();
				jobIDs[count].JobId = lstJobIDs.Items[count].ToString();
			}

			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;

			try
			{
				if(wsFaxService.GetRealTimeFaxStatus(strUserID, strPIN, jobIDs, out faxStatus, out wsError)==true)
				{
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
				
					// Both result lists are cleared together so their rows stay aligned with each
					// other and with lstJobIDs.
					lstJobStatusID.Items.Clear();
					lstJobStatusDesc.Items.Clear();
			
					// Status rows are read by position, so faxStatus[i] is taken to describe lstJobIDs
					// item i. Every id adds a row; one other than 1, 2 or 3 shows the service's
					// description.
					for(count=0; count < lstJobIDs.Items.Count; count++)
					{
					    // If the service returns fewer rows than there are listed ids, this index
					    // throws, and the catch below reports it as an application error.
					    jobStatus = faxStatus[count];
						jobStatusId = jobStatus.FaxJobStatusId;
				
						sJobDescription = jobStatus.StatusDescription;
				
						if (jobStatusId == 1) 
						{
							lstJobStatusID.Items.Add(jobStatusId.ToString());
							lstJobStatusDesc.Items.Add("Success");
						}
						else if (jobStatusId == 3)
						{
							lstJobStatusID.Items.Add(jobStatusId.ToString());

							// Shows page progress from the reply, for example "In Progress: (2 of
							// 5)" when the recipient is on page 2 of 5.
							lstJobStatusDesc.Items.Add("In Progress: (" + jobStatus.RecipientCurrentPageCount.ToString() + " of " + jobStatus.RecipientTotalPageCount.ToString() + ")");
						}
						else if (jobStatusId == 2) 
						{
							lstJobStatusID.Items.Add(jobStatusId.ToString());
					
							// For status 2, the text comes from the nested Error object on the
							// status row rather than from StatusDescription.
							lstJobStatusDesc.Items.Add("Failed: " + jobStatus.Error.ErrorString);
						}
						else
						{
							lstJobStatusID.Items.Add(jobStatusId.ToString());
							lstJobStatusDesc.Items.Add(sJobDescription);
						}
					}
				}
				else
				{
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
					MessageBox.Show("Get Fax Status failed with error: " +  wsError.ErrorString);
			
				}
			}
			catch(Exception error)
			{
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
				MessageBox.Show(this, "Get Fax Status failed with application error: " + error.Message);
			}
		}

		/// <summary>
		/// Allow you to add a job ID to the list of job IDs we need status updates for
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnAddJobID_Click(object sender, System.EventArgs e)
		{
			string strJobID = string.Empty;
			strJobID = txtJobId.Text.Trim();

			if((strJobID.Length==0))
			{
				MessageBox.Show("JobId is empty");
				return;
			}

			// No duplicate check is made, so an id added twice is sent twice and gets two status
			// rows.
			lstJobIDs.Items.Add(strJobID);
		}

		/// <summary>
		/// Attempt to cancel the fax job based on input JOB ID
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void buttonCancelFax_Click(object sender, System.EventArgs e)
		{
			FaxService.WSError wsError=null;

			//clear text
			textBoxCancelStatusDescription.Text=null;
			// Refresh repaints the cleared box at once, so the earlier result is not shown while
			// the service call blocks the UI thread.
			textBoxCancelStatusDescription.Refresh();

			string strUserID = string.Empty;
			string strPIN = string.Empty;
			string jobId	= string.Empty;

			strUserID = txtUserID.Text.Trim();
			strPIN = txtPIN.Text.Trim();
			jobId	= textBoxCancelJobId.Text.Trim();

			if (strUserID.Length == 0)
			{
				MessageBox.Show("Please Enter User ID");
				return;
			}
			if (strPIN.Length == 0)
			{
				MessageBox.Show("Please Enter Password");
				return;
			}
			// Credentials are checked before the job id, so with everything empty only the user ID
			// message appears.
			if (jobId.Length == 0)
			{
				MessageBox.Show("Please Enter JobId to cancel");
				return;
			}


			try
			{
				// The result goes to the status text box, not a message box; on failure it shows
				// the service's error string.
				if(wsFaxService.CancelFax(strUserID, strPIN, jobId, out wsError)==true)
				{
					textBoxCancelStatusDescription.Text = "Successfully cancelled job";
				}
				else
				{
					textBoxCancelStatusDescription.Text = wsError.ErrorString;

				}
			}
			catch (Exception er)
			{
				MessageBox.Show("Unhandled Exception: " + er.Message);
			}
		}

		private void groupBox4_Enter(object sender, System.EventArgs e)
		{
		
		}

        private void btnRecipListClear_Click(object sender, EventArgs e)
        {
            // Button1 (Yes) is the default button, so pressing Enter confirms the clear.
            DialogResult result = MessageBox.Show("Are you sure that you want to clear the list of recipients?",
                                     "Clear List",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Warning,
                                     MessageBoxDefaultButton.Button1);

            if (result == DialogResult.Yes)
            {
                // Both lists are cleared together so the index pairing of names and numbers holds
                // for the next send.
                lstRecipName.Items.Clear();
				lstFaxNumbers.Items.Clear();
            }
        }

        private void btnFileListClear_Click(object sender, EventArgs e)
        {
            // The file list is cleared only after the user confirms; the path in the file name box
            // is left as it is.
            DialogResult result = MessageBox.Show("Are you sure that you want to clear the list of files?",
                                                 "Clear List",
                                                 MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Warning,
                                                 MessageBoxDefaultButton.Button1);

            if (result == DialogResult.Yes)
            {
                lstFiles.Items.Clear();
            }

        }

        private void btnJobIdListClear_Click(object sender, EventArgs e)
        {
            DialogResult result = MessageBox.Show("Are you sure that you want to clear the list of fax jobs?",
                                                 "Clear List",
                                                 MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Warning,
                                                 MessageBoxDefaultButton.Button1);

            if (result == DialogResult.Yes)
            {
                // Only the id list is cleared; status rows already shown in the two result lists
                // stay until the next status query.
                lstJobIDs.Items.Clear();
            }

        }

        private void btnFormReset_Click(object sender, EventArgs e)
        {
            // Clears the recipients, files, job ids and notification address; the user ID,
            // password, cover list, cover subject, schedule, status results and cancel fields keep
            // their values.
            DialogResult result = MessageBox.Show("Are you sure that you want to clear the whole form? (Login credentials will be retained)",
                                                 "Clear List",
                                                 MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Warning,
                                                 MessageBoxDefaultButton.Button1);

            if (result == DialogResult.Yes)
            {
                txtRecipName.Text = string.Empty;
                txtRecipNumber.Text = string.Empty;
                lstRecipName.Items.Clear();
                lstFaxNumbers.Items.Clear();
                lstJobIDs.Items.Clear();

                txtNotifyEmailAddress.Text = string.Empty;

                lstFiles.Items.Clear();
                txtFileName.Text = string.Empty;

                lstJobIDs.Items.Clear();
                txtJobId.Text = string.Empty;

                // Focus goes back to the recipient name, the first box in the send section.
                txtRecipName.Focus();
            }
        }
	}
}
