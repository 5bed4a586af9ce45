' A Windows Forms client that sends a file as a fax through a web service proxy and checks the
' status of a sent job. The constructor creates one proxy, which both button handlers share. The
' send handler reads the credentials, recipient and file path from text boxes, loads the whole
' file into a byte array, and writes the returned job id into txtJobId. The status handler reads
' that same box, so a send (or a typed id) must come before a status check. The browse handler
' only fills txtFileName for the send.
Imports System.IO

Namespace FaxWSVBNETSample
Partial Public Class FaxClient

    ''' <summary>
    ''' Proxy created once in the constructor and reused for every send and status call.
    ''' </summary>
    Dim wsFaxService As FaxService.FaxWS

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        wsFaxService = New FaxService.FaxWS
        ' Timeout is in milliseconds, so 120000 gives each web service call two minutes.
        wsFaxService.Timeout = 120000

    End Sub

    Private Sub btnSendFax_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpUserID As String = String.Empty
        Dim tmpPIN As String = String.Empty
        Dim FileData As Byte() = Nothing
        Dim fs As FileStream = Nothing
        Dim FileNameToSend As String = String.Empty
        Dim RecipientName As String = String.Empty
        Dim RecipientFaxNumber As String = String.Empty
        Dim FaxReturnVal As String

        tmpUserID = txtUserID.Text.Trim
        tmpPIN = txtPIN.Text.Trim
        FileNameToSend = txtFileName.Text.Trim

        RecipientName = txtRecipName.Text.Trim
        RecipientFaxNumber = txtRecipNumber.Text.Trim

        ' Checks run in this order, and the first empty field shows its message and returns before
        ' any file is opened or sent.
        If String.IsNullOrEmpty(tmpUserID) Then
            MessageBox.Show("Please Enter User ID")
            Return
        End If
        If String.IsNullOrEmpty(tmpPIN) Then
            MessageBox.Show("Please Enter Password")
            Return
        End If
        If String.IsNullOrEmpty(FileNameToSend) Then
            MessageBox.Show("Please supply a filename")
            Return
        End If

        If String.IsNullOrEmpty(RecipientName) Then
            MessageBox.Show("Please supply a recipient name")
            Return
        End If

        If String.IsNullOrEmpty(RecipientFaxNumber) Then
            MessageBox.Show("Please supply a recipient fax number")
            Return
        End If

        Try
            fs = New FileStream(FileNameToSend, FileMode.Open, FileAccess.Read)
        Catch ex As Exception
            MessageBox.Show("Send Fax failed with application error: " + ex.Message)
            Return
        End Try
        ' ReDim takes an upper bound, not a count, so a 1000-byte file gives indices 0 to 999.
        ReDim FileData(fs.Length - 1)
        fs.Read(FileData, 0, fs.Length)
        fs.Close()

        ' The returned string is shown as the job id that btnFaxStatus_Click later reads back.
        FaxReturnVal = wsFaxService.SimpleSendFax(tmpUserID, tmpPIN, RecipientName, RecipientFaxNumber, FileData)

        txtJobId.Text = FaxReturnVal

    End Sub

    Private Sub FaxClient_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each filter is a description|pattern pair, and FilterIndex is 1-based, so 1 preselects
        ' the Tif entry.
        openFileDialog1.Filter = ("Tif files (*.tif,*.tiff)|*.Tif;*.Tiff|All Files(*.*)|*.*")
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        If (openFileDialog1.ShowDialog() = DialogResult.OK) Then
            txtFileName.Text = openFileDialog1.FileName
        End If

    End Sub

    Private Sub btnFaxStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpUserID As String = String.Empty
        Dim tmpPIN As String = String.Empty
        Dim JobID As String = String.Empty
        Dim FaxStatus As Long = 0
        tmpUserID = txtUserID.Text.Trim
        tmpPIN = txtPIN.Text.Trim
        JobID = txtJobId.Text.Trim

        If String.IsNullOrEmpty(tmpUserID) Then
            MessageBox.Show("Please Enter User ID")
            Return
        End If
        If String.IsNullOrEmpty(tmpPIN) Then
            MessageBox.Show("Please Enter Password")
            Return
        End If
        If String.IsNullOrEmpty(JobID) Then
            MessageBox.Show("Please supply a JobId")
            Return
        End If

        Try
            FaxStatus = wsFaxService.SimpleGetFaxStatus(tmpUserID, tmpPIN, JobID)
        Catch ex As Exception
            MessageBox.Show("Get Fax Status failed with application error: " + ex.Message)
            Return
        End Try

        ' Status codes map as 2 failed, 3 in progress and 1 sent, and any other value falls
        ' through to the unknown message.
        If FaxStatus = 2 Then
            MessageBox.Show("Fax failed.")
            Return
        End If

        If FaxStatus = 3 Then
            MessageBox.Show("Fax is In Progress")
            Return
        End If

        If FaxStatus = 1 Then
            MessageBox.Show("Fax Successfully Sent.")
            Return
        End If
        MessageBox.Show("Unknown Status returned")

    End Sub


End Class
End Namespace
