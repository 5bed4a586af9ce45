Namespace FaxWSVBNETSample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FaxClientEx
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtSchedule = New System.Windows.Forms.DateTimePicker()
        Me.label11 = New System.Windows.Forms.Label()
        Me.btnSendFax = New System.Windows.Forms.Button()
        Me.txtCoverSub = New System.Windows.Forms.TextBox()
        Me.lstCovers = New System.Windows.Forms.ListBox()
        Me.btnGetCovers = New System.Windows.Forms.Button()
        Me.label6 = New System.Windows.Forms.Label()
        Me.btnAddFile = New System.Windows.Forms.Button()
        Me.btnAddRecip = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.lstFaxNumbers = New System.Windows.Forms.ListBox()
        Me.lstRecipName = New System.Windows.Forms.ListBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtRecipName = New System.Windows.Forms.TextBox()
        Me.txtRecipNumber = New System.Windows.Forms.TextBox()
        Me.button1 = New System.Windows.Forms.Button()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.lstJobStatusDesc = New System.Windows.Forms.ListBox()
        Me.lstJobStatusID = New System.Windows.Forms.ListBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.btnFaxStatus = New System.Windows.Forms.Button()
        Me.lstJobIDs = New System.Windows.Forms.ListBox()
        Me.btnAddJobID = New System.Windows.Forms.Button()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtJobId = New System.Windows.Forms.TextBox()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Lbl_Title = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBoxCancelResult = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.TextBoxCancelJobId = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNotifyEmailAddress = New System.Windows.Forms.TextBox()
        Me.groupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtPIN)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.txtUserID)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Location = New System.Drawing.Point(16, 32)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(664, 56)
        Me.groupBox1.TabIndex = 0
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Authentication"
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Location = New System.Drawing.Point(464, 24)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPIN.Size = New System.Drawing.Size(184, 20)
        Me.txtPIN.TabIndex = 2
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(328, 24)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(72, 24)
        Me.label2.TabIndex = 20
        Me.label2.Text = "Password"
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Location = New System.Drawing.Point(120, 24)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(168, 20)
        Me.txtUserID.TabIndex = 1
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 24)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(96, 24)
        Me.label1.TabIndex = 18
        Me.label1.Text = "User ID"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.txtNotifyEmailAddress)
        Me.groupBox2.Controls.Add(Me.Label12)
        Me.groupBox2.Controls.Add(Me.dtSchedule)
        Me.groupBox2.Controls.Add(Me.label11)
        Me.groupBox2.Controls.Add(Me.btnSendFax)
        Me.groupBox2.Controls.Add(Me.txtCoverSub)
        Me.groupBox2.Controls.Add(Me.lstCovers)
        Me.groupBox2.Controls.Add(Me.btnGetCovers)
        Me.groupBox2.Controls.Add(Me.label6)
        Me.groupBox2.Controls.Add(Me.btnAddFile)
        Me.groupBox2.Controls.Add(Me.btnAddRecip)
        Me.groupBox2.Controls.Add(Me.lstFiles)
        Me.groupBox2.Controls.Add(Me.lstFaxNumbers)
        Me.groupBox2.Controls.Add(Me.lstRecipName)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Controls.Add(Me.txtRecipName)
        Me.groupBox2.Controls.Add(Me.txtRecipNumber)
        Me.groupBox2.Controls.Add(Me.button1)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.txtFileName)
        Me.groupBox2.Location = New System.Drawing.Point(16, 96)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(664, 355)
        Me.groupBox2.TabIndex = 1
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "SendFaxEx"
        '
        'dtSchedule
        '
        Me.dtSchedule.CustomFormat = "dd-MMM-yyyy hh:mm:ss tt"
        Me.dtSchedule.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtSchedule.Location = New System.Drawing.Point(504, 216)
        Me.dtSchedule.Name = "dtSchedule"
        Me.dtSchedule.Size = New System.Drawing.Size(144, 20)
        Me.dtSchedule.TabIndex = 45
        Me.dtSchedule.TabStop = False
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(504, 184)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(136, 24)
        Me.label11.TabIndex = 44
        Me.label11.Text = "Date Picker"
        '
        'btnSendFax
        '
        Me.btnSendFax.Location = New System.Drawing.Point(512, 320)
        Me.btnSendFax.Name = "btnSendFax"
        Me.btnSendFax.Size = New System.Drawing.Size(136, 24)
        Me.btnSendFax.TabIndex = 10
        Me.btnSendFax.Text = "Send Fax"
        '
        'txtCoverSub
        '
        Me.txtCoverSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCoverSub.Location = New System.Drawing.Point(504, 48)
        Me.txtCoverSub.Name = "txtCoverSub"
        Me.txtCoverSub.Size = New System.Drawing.Size(152, 20)
        Me.txtCoverSub.TabIndex = 6
        '
        'lstCovers
        '
        Me.lstCovers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstCovers.HorizontalScrollbar = True
        Me.lstCovers.Location = New System.Drawing.Point(504, 72)
        Me.lstCovers.Name = "lstCovers"
        Me.lstCovers.Size = New System.Drawing.Size(152, 80)
        Me.lstCovers.TabIndex = 40
        Me.lstCovers.TabStop = False
        '
        'btnGetCovers
        '
        Me.btnGetCovers.Location = New System.Drawing.Point(344, 128)
        Me.btnGetCovers.Name = "btnGetCovers"
        Me.btnGetCovers.Size = New System.Drawing.Size(128, 24)
        Me.btnGetCovers.TabIndex = 7
        Me.btnGetCovers.Text = "Get Covers"
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(504, 24)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(104, 24)
        Me.label6.TabIndex = 38
        Me.label6.Text = "CoverSubject"
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(344, 272)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(128, 24)
        Me.btnAddFile.TabIndex = 9
        Me.btnAddFile.Text = "Add File"
        '
        'btnAddRecip
        '
        Me.btnAddRecip.Location = New System.Drawing.Point(344, 48)
        Me.btnAddRecip.Name = "btnAddRecip"
        Me.btnAddRecip.Size = New System.Drawing.Size(128, 24)
        Me.btnAddRecip.TabIndex = 5
        Me.btnAddRecip.Text = "Add Recipient"
        '
        'lstFiles
        '
        Me.lstFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstFiles.HorizontalScrollbar = True
        Me.lstFiles.Location = New System.Drawing.Point(16, 216)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(304, 80)
        Me.lstFiles.TabIndex = 35
        Me.lstFiles.TabStop = False
        '
        'lstFaxNumbers
        '
        Me.lstFaxNumbers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstFaxNumbers.Location = New System.Drawing.Point(184, 72)
        Me.lstFaxNumbers.Name = "lstFaxNumbers"
        Me.lstFaxNumbers.Size = New System.Drawing.Size(136, 80)
        Me.lstFaxNumbers.TabIndex = 34
        Me.lstFaxNumbers.TabStop = False
        '
        'lstRecipName
        '
        Me.lstRecipName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstRecipName.Location = New System.Drawing.Point(16, 72)
        Me.lstRecipName.Name = "lstRecipName"
        Me.lstRecipName.Size = New System.Drawing.Size(152, 80)
        Me.lstRecipName.TabIndex = 33
        Me.lstRecipName.TabStop = False
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(184, 24)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(72, 24)
        Me.label4.TabIndex = 32
        Me.label4.Text = "Fax Number"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(23, 24)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(96, 24)
        Me.label3.TabIndex = 31
        Me.label3.Text = "Recipient Name"
        '
        'txtRecipName
        '
        Me.txtRecipName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecipName.Location = New System.Drawing.Point(16, 48)
        Me.txtRecipName.Name = "txtRecipName"
        Me.txtRecipName.Size = New System.Drawing.Size(152, 20)
        Me.txtRecipName.TabIndex = 3
        '
        'txtRecipNumber
        '
        Me.txtRecipNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecipNumber.Location = New System.Drawing.Point(184, 48)
        Me.txtRecipNumber.Name = "txtRecipNumber"
        Me.txtRecipNumber.Size = New System.Drawing.Size(136, 20)
        Me.txtRecipNumber.TabIndex = 4
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(344, 184)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(128, 24)
        Me.button1.TabIndex = 8
        Me.button1.Text = "Browse"
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(23, 160)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(104, 24)
        Me.label5.TabIndex = 28
        Me.label5.Text = "File Name"
        '
        'txtFileName
        '
        Me.txtFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFileName.Location = New System.Drawing.Point(16, 184)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(304, 20)
        Me.txtFileName.TabIndex = 26
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.lstJobStatusDesc)
        Me.groupBox3.Controls.Add(Me.lstJobStatusID)
        Me.groupBox3.Controls.Add(Me.label9)
        Me.groupBox3.Controls.Add(Me.btnFaxStatus)
        Me.groupBox3.Controls.Add(Me.lstJobIDs)
        Me.groupBox3.Controls.Add(Me.btnAddJobID)
        Me.groupBox3.Controls.Add(Me.label7)
        Me.groupBox3.Controls.Add(Me.txtJobId)
        Me.groupBox3.Location = New System.Drawing.Point(16, 457)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(664, 160)
        Me.groupBox3.TabIndex = 2
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "GetFaxStatus"
        '
        'lstJobStatusDesc
        '
        Me.lstJobStatusDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstJobStatusDesc.HorizontalScrollbar = True
        Me.lstJobStatusDesc.Location = New System.Drawing.Point(528, 56)
        Me.lstJobStatusDesc.Name = "lstJobStatusDesc"
        Me.lstJobStatusDesc.Size = New System.Drawing.Size(128, 54)
        Me.lstJobStatusDesc.TabIndex = 28
        Me.lstJobStatusDesc.TabStop = False
        '
        'lstJobStatusID
        '
        Me.lstJobStatusID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstJobStatusID.Location = New System.Drawing.Point(352, 56)
        Me.lstJobStatusID.Name = "lstJobStatusID"
        Me.lstJobStatusID.Size = New System.Drawing.Size(128, 54)
        Me.lstJobStatusID.TabIndex = 27
        Me.lstJobStatusID.TabStop = False
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(528, 16)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(128, 24)
        Me.label9.TabIndex = 25
        Me.label9.Text = "Status Description"
        '
        'btnFaxStatus
        '
        Me.btnFaxStatus.Location = New System.Drawing.Point(520, 116)
        Me.btnFaxStatus.Name = "btnFaxStatus"
        Me.btnFaxStatus.Size = New System.Drawing.Size(136, 24)
        Me.btnFaxStatus.TabIndex = 13
        Me.btnFaxStatus.Text = "Get Fax Status"
        '
        'lstJobIDs
        '
        Me.lstJobIDs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstJobIDs.Location = New System.Drawing.Point(16, 56)
        Me.lstJobIDs.Name = "lstJobIDs"
        Me.lstJobIDs.Size = New System.Drawing.Size(128, 54)
        Me.lstJobIDs.TabIndex = 23
        Me.lstJobIDs.TabStop = False
        '
        'btnAddJobID
        '
        Me.btnAddJobID.Location = New System.Drawing.Point(176, 24)
        Me.btnAddJobID.Name = "btnAddJobID"
        Me.btnAddJobID.Size = New System.Drawing.Size(120, 24)
        Me.btnAddJobID.TabIndex = 12
        Me.btnAddJobID.Text = "Add Job ID"
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(352, 24)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(120, 24)
        Me.label7.TabIndex = 20
        Me.label7.Text = "Status Id"
        '
        'txtJobId
        '
        Me.txtJobId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobId.Location = New System.Drawing.Point(16, 24)
        Me.txtJobId.Name = "txtJobId"
        Me.txtJobId.Size = New System.Drawing.Size(128, 20)
        Me.txtJobId.TabIndex = 11
        '
        'Lbl_Title
        '
        Me.Lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Title.Location = New System.Drawing.Point(232, 8)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(208, 24)
        Me.Lbl_Title.TabIndex = 19
        Me.Lbl_Title.Text = "Fax WebService VB.NET Client"
        Me.Lbl_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBoxCancelResult)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.ButtonCancel)
        Me.GroupBox4.Controls.Add(Me.TextBoxCancelJobId)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 620)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(664, 61)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cancel Fax"
        '
        'TextBoxCancelResult
        '
        Me.TextBoxCancelResult.Location = New System.Drawing.Point(395, 20)
        Me.TextBoxCancelResult.Name = "TextBoxCancelResult"
        Me.TextBoxCancelResult.Size = New System.Drawing.Size(263, 20)
        Me.TextBoxCancelResult.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(349, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Status"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(252, 18)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'TextBoxCancelJobId
        '
        Me.TextBoxCancelJobId.Location = New System.Drawing.Point(47, 20)
        Me.TextBoxCancelJobId.Name = "TextBoxCancelJobId"
        Me.TextBoxCancelJobId.Size = New System.Drawing.Size(199, 20)
        Me.TextBoxCancelJobId.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "JobId"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(23, 302)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 13)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "Notify Email Address"
        '
        'txtNotifyEmailAddress
        '
        Me.txtNotifyEmailAddress.Location = New System.Drawing.Point(16, 324)
        Me.txtNotifyEmailAddress.Name = "txtNotifyEmailAddress"
        Me.txtNotifyEmailAddress.Size = New System.Drawing.Size(304, 20)
        Me.txtNotifyEmailAddress.TabIndex = 47
        '
        'FaxClientEx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 694)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.Name = "FaxClientEx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SendFaxEx"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxCancelResult As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TextBoxCancelJobId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotifyEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private label1 As System.Windows.Forms.Label
    Private txtUserID As System.Windows.Forms.TextBox
    Private label2 As System.Windows.Forms.Label
    Private txtPIN As System.Windows.Forms.TextBox
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private label4 As System.Windows.Forms.Label
    Private txtRecipName As System.Windows.Forms.TextBox
    Private txtRecipNumber As System.Windows.Forms.TextBox
    Private label3 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private label5 As System.Windows.Forms.Label
    Private txtFileName As System.Windows.Forms.TextBox
    Private lstFiles As System.Windows.Forms.ListBox
    Private lstFaxNumbers As System.Windows.Forms.ListBox
    Private lstRecipName As System.Windows.Forms.ListBox
    Private WithEvents btnAddRecip As System.Windows.Forms.Button
    Private WithEvents btnAddFile As System.Windows.Forms.Button
    Private label6 As System.Windows.Forms.Label
    Private WithEvents btnGetCovers As System.Windows.Forms.Button
    Private lstCovers As System.Windows.Forms.ListBox
    Private txtCoverSub As System.Windows.Forms.TextBox
    Private WithEvents btnSendFax As System.Windows.Forms.Button
    Private groupBox3 As System.Windows.Forms.GroupBox
    Private label7 As System.Windows.Forms.Label
    Private WithEvents btnAddJobID As System.Windows.Forms.Button
    Private WithEvents lstJobIDs As System.Windows.Forms.ListBox
    Private WithEvents btnFaxStatus As System.Windows.Forms.Button
    Private label9 As System.Windows.Forms.Label
    Private label11 As System.Windows.Forms.Label
    Private WithEvents dtSchedule As System.Windows.Forms.DateTimePicker
    Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private txtJobId As System.Windows.Forms.TextBox
    Private lstJobStatusID As System.Windows.Forms.ListBox
    Private lstJobStatusDesc As System.Windows.Forms.ListBox
    Private Lbl_Title As System.Windows.Forms.Label
End Class
End Namespace
