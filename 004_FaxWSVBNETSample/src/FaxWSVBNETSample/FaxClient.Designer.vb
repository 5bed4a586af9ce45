Namespace FaxWSVBNETSample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FaxClient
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

    Private btnSendFax As System.Windows.Forms.Button
    Private txtFileName As System.Windows.Forms.TextBox
    Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private button1 As System.Windows.Forms.Button
    Private label5 As System.Windows.Forms.Label
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private label2 As System.Windows.Forms.Label
    Private label1 As System.Windows.Forms.Label
    Private txtPIN As System.Windows.Forms.TextBox
    Private txtUserID As System.Windows.Forms.TextBox
    Private groupBox2 As System.Windows.Forms.GroupBox
    Private groupBox3 As System.Windows.Forms.GroupBox
    Private label6 As System.Windows.Forms.Label
    Private btnFaxStatus As System.Windows.Forms.Button
    Private txtJobId As System.Windows.Forms.TextBox
    Private label4 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private txtRecipName As System.Windows.Forms.TextBox
    Private txtRecipNumber As System.Windows.Forms.TextBox
    Private Lbl_Title As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Text = "FaxClient"
        Me.btnSendFax = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.button1 = New System.Windows.Forms.Button
        Me.label5 = New System.Windows.Forms.Label
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.label4 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.txtRecipName = New System.Windows.Forms.TextBox
        Me.txtRecipNumber = New System.Windows.Forms.TextBox
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.label6 = New System.Windows.Forms.Label
        Me.btnFaxStatus = New System.Windows.Forms.Button
        Me.txtJobId = New System.Windows.Forms.TextBox
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.groupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSendFax
        '
        Me.btnSendFax.Location = New System.Drawing.Point(408, 96)
        Me.btnSendFax.Name = "btnSendFax"
        Me.btnSendFax.Size = New System.Drawing.Size(136, 24)
        Me.btnSendFax.TabIndex = 7
        Me.btnSendFax.Text = "Send Fax"
        AddHandler Me.btnSendFax.Click, New System.EventHandler(AddressOf Me.btnSendFax_Click)
        '
        'txtFileName
        '
        Me.txtFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFileName.Location = New System.Drawing.Point(120, 64)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(264, 20)
        Me.txtFileName.TabIndex = 5
        Me.txtFileName.Text = ""
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(408, 64)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(136, 24)
        Me.button1.TabIndex = 6
        Me.button1.Text = "Browse"
        AddHandler Me.button1.Click, New System.EventHandler(AddressOf Me.button1_Click)
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(16, 64)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(72, 24)
        Me.label5.TabIndex = 13
        Me.label5.Text = "File Name"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Controls.Add(Me.txtPIN)
        Me.groupBox1.Controls.Add(Me.txtUserID)
        Me.groupBox1.Location = New System.Drawing.Point(16, 40)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(568, 72)
        Me.groupBox1.TabIndex = 15
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Authentication"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(296, 32)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(72, 24)
        Me.label2.TabIndex = 18
        Me.label2.Text = "Password"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(16, 32)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(96, 24)
        Me.label1.TabIndex = 17
        Me.label1.Text = "User ID"
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Location = New System.Drawing.Point(408, 32)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPIN.Size = New System.Drawing.Size(136, 20)
        Me.txtPIN.TabIndex = 2
        Me.txtPIN.Text = ""
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Location = New System.Drawing.Point(120, 32)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(136, 20)
        Me.txtUserID.TabIndex = 1
        Me.txtUserID.Text = ""
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Controls.Add(Me.txtRecipName)
        Me.groupBox2.Controls.Add(Me.txtRecipNumber)
        Me.groupBox2.Controls.Add(Me.button1)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.btnSendFax)
        Me.groupBox2.Controls.Add(Me.txtFileName)
        Me.groupBox2.Location = New System.Drawing.Point(16, 136)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(568, 136)
        Me.groupBox2.TabIndex = 16
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Send Fax"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(296, 32)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(72, 24)
        Me.label4.TabIndex = 24
        Me.label4.Text = "Fax Number"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(16, 32)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(96, 24)
        Me.label3.TabIndex = 23
        Me.label3.Text = "Recipient Name"
        '
        'txtRecipName
        '
        Me.txtRecipName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecipName.Location = New System.Drawing.Point(120, 32)
        Me.txtRecipName.Name = "txtRecipName"
        Me.txtRecipName.Size = New System.Drawing.Size(136, 20)
        Me.txtRecipName.TabIndex = 3
        Me.txtRecipName.Text = ""
        '
        'txtRecipNumber
        '
        Me.txtRecipNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecipNumber.Location = New System.Drawing.Point(408, 32)
        Me.txtRecipNumber.Name = "txtRecipNumber"
        Me.txtRecipNumber.Size = New System.Drawing.Size(136, 20)
        Me.txtRecipNumber.TabIndex = 4
        Me.txtRecipNumber.Text = ""
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.label6)
        Me.groupBox3.Controls.Add(Me.btnFaxStatus)
        Me.groupBox3.Controls.Add(Me.txtJobId)
        Me.groupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupBox3.Location = New System.Drawing.Point(16, 296)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(568, 72)
        Me.groupBox3.TabIndex = 17
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Get Fax Status"
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(16, 32)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(72, 24)
        Me.label6.TabIndex = 17
        Me.label6.Text = "Job ID"
        '
        'btnFaxStatus
        '
        Me.btnFaxStatus.Location = New System.Drawing.Point(408, 32)
        Me.btnFaxStatus.Name = "btnFaxStatus"
        Me.btnFaxStatus.Size = New System.Drawing.Size(128, 24)
        Me.btnFaxStatus.TabIndex = 8
        Me.btnFaxStatus.Text = "Get Fax Status"
        AddHandler Me.btnFaxStatus.Click, New System.EventHandler(AddressOf Me.btnFaxStatus_Click)
        '
        'txtJobId
        '
        Me.txtJobId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobId.Location = New System.Drawing.Point(120, 32)
        Me.txtJobId.Name = "txtJobId"
        Me.txtJobId.Size = New System.Drawing.Size(264, 20)
        Me.txtJobId.TabIndex = 15
        Me.txtJobId.Text = ""
        '
        'Lbl_Title
        '
        Me.Lbl_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Title.Location = New System.Drawing.Point(184, 8)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(208, 24)
        Me.Lbl_Title.TabIndex = 18
        Me.Lbl_Title.Text = " Fax WebService VB.NET Client"
        Me.Lbl_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FaxClient
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(616, 397)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FaxClient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fax Web Service Client"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.FaxClient_Load)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
