Imports System.IO
Imports FaxWSVBNETSample.FaxService
Namespace FaxWSVBNETSample
Public Partial Class FaxClientEx
    Inherits System.Windows.Forms.Form
    Private wsFaxService As FaxWS 'Web Services Proxy

    Public Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()

        '
        'Initialize objects
        '
        wsFaxService = New FaxWS()
        ' The proxy timeout is in milliseconds, so 120000 allows each web method call two minutes;
        ' sending several large documents in one SendFaxEx call can take that long.
        wsFaxService.Timeout = 120000
    End Sub 'New
    'Event handler for Add Recipient Button.  
    'Adds a recipient to the fax and places the name and cover page into
    'listboxes for visual confirmation that they were entered
    Private Sub btnAddRecip_Click(sender As Object, e As EventArgs) Handles btnAddRecip.Click
        Dim strRecipName As String = String.Empty
        Dim strFaxNum As String = String.Empty


        strFaxNum = txtRecipNumber.Text.Trim
        strRecipName = txtRecipName.Text.Trim

        ' The name is checked before the number, so only the first missing field is reported.
        If (String.IsNullOrEmpty(strRecipName)) Then
            MessageBox.Show("Please supply a recipient name")
            Exit Sub
        ElseIf (String.IsNullOrEmpty(strFaxNum)) Then
            MessageBox.Show("Please supply a recipient fax number")
        Else
            ' lstRecipName and lstFaxNumbers are parallel lists matched by index when the fax is
            ' sent, so a recipient is always added to both or to neither.
            lstRecipName.Items.Add(strRecipName)
            lstFaxNumbers.Items.Add(strFaxNum)
        End If

    End Sub
    'Event handler for Add Document Button.  Adds files to a list box for recording as well as adding to the 
    'fax when the SendFaxEx is called.
    Private Sub btnAddFile_Click(sender As Object, e As EventArgs) Handles btnAddFile.Click
        Dim strFilename As String = String.Empty

        strFilename = txtFileName.Text.Trim
        If (String.IsNullOrEmpty(strFilename)) Then
            MessageBox.Show("Please supply a filename")
        Else
            lstFiles.Items.Add(strFilename)
        End If
    End Sub
    'Event handler to browse for available files to include in the fax.  Adding a filter capability allows for easy selection. 
    'More file types are supported but if additional options need to be added create additional filters.
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        openFileDialog1.Filter = "All files(*.*)|*.*|Ppt fiels(*.ppt)|*.Ppt|Doc files(*.doc)|*.Doc|Tif files (*.tif,*.tiff)|*.Tif;*.Tiff|Text Files(*.txt)|*.Txt"

        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        ' The chosen path only fills txtFileName; it does not reach the fax until Add File puts it
        ' into lstFiles.
        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = openFileDialog1.FileName
        End If


    End Sub

    'Event handler for Send Fax Button.  Pulls information together from authentication section of the form as well as lists in the Recipient
    'Cover page and file lists on the form.  Information is pass the the SendFaxEx web method.  The result of the job - whether it was successully sent 
    'or not is returned in the form of a WSError.
    Private Sub btnSendFax_Click(sender As Object, e As EventArgs) Handles btnSendFax.Click

        Dim strUserID As String = String.Empty
        Dim strPIN As String = String.Empty
        Dim iRecipCount As Integer = 0
        Dim iDocCount As Integer = 0
        Dim recips As FaxJobRecipient() = Nothing
        Dim files As FaxJobFile() = Nothing
        Dim JobID As FaxJobId() = Nothing
        Dim strTimezone As String
        Dim sendFaxJob As FaxJob = Nothing
        Dim faxNetworkTimeInSeconds As Long = 0
        Dim faxWSError As WSError = Nothing
        Dim faxTimezoneOffset As TimeSpan
        Dim fsFile As FileStream = Nothing
        strUserID = txtUserID.Text.Trim()
        strPIN = txtPIN.Text.Trim()
        iRecipCount = lstRecipName.Items.Count
        iDocCount = lstFiles.Items.Count

        'Some validation to test if values are entered.  Since the PIN, Recipient Name, Fax Number
        'and at least one document are mandatory these are the only ones that are tested. 

        If (String.IsNullOrEmpty(strUserID)) Then
            MessageBox.Show("Please Enter User ID")
            Exit Sub
        ElseIf (String.IsNullOrEmpty(strPIN)) Then
            MessageBox.Show("Please Enter Password")
            Exit Sub
        ElseIf (iRecipCount < 1) Then
            MessageBox.Show("You must supply at least one recipient")
            Exit Sub
        ElseIf (iDocCount < 1) Then
            MessageBox.Show("You must supply at least one document")
            Exit Sub
        End If

        ' ReDim takes the upper bound, so count - 1 gives exactly count elements. The validation
        ' above guarantees that both counts are at least 1.
        ReDim recips(iRecipCount - 1)
        ReDim files(iDocCount - 1)
        ReDim JobID(iRecipCount - 1)

        'Loop through the Recipient list adding the entries to the faxrecipient list
        For idx As Integer = 0 To lstRecipName.Items.Count - 1

            ' Each recipient takes its fax number from the same index in lstFaxNumbers; this
            ' relies on the two lists staying the same length.
            recips(idx) = New FaxJobRecipient
            recips(idx).RecipName = lstRecipName.Items(idx).ToString
            recips(idx).RecipFaxNumber = lstFaxNumbers.Items(idx).ToString

        Next
        'Loop through the document list adding each document to the list.  In the process of adding the 
        'the document and file index are set.  Also, the documents file type is set via a simple
        'and partial test for the ending of a file name.
        For idx As Integer = 0 To lstFiles.Items.Count - 1
            Try
                fsFile = New FileStream(lstFiles.Items(idx).ToString(), FileMode.Open, FileAccess.Read)
            Catch ex As Exception
                MessageBox.Show(Me, "Send Fax failed with application error: " + ex.Message)
                Exit Sub
            End Try

            files(idx) = New FaxJobFile
            ' The buffer is sized to the whole file, so each document is held fully in memory
            ' until the request is sent.
            files(idx).FileData = New Byte(CInt(fsFile.Length - 1)) {}
            ' File indexes are 1-based, so the first document in lstFiles is 1.
            files(idx).FileIndex = idx + 1

            ' The type is chosen from the extension with a case-sensitive match. A name ending in
            ' ".DOC" or ".pdf " gets type 1, like any other unlisted extension.
            If lstFiles.Items(idx).ToString.EndsWith(".doc") Then
                files(idx).FileTypeId = 100
            ElseIf lstFiles.Items(idx).ToString.EndsWith(".pdf") Then
                files(idx).FileTypeId = 101
            ElseIf lstFiles.Items(idx).ToString.EndsWith(".rtf") Then
                files(idx).FileTypeId = 102
            ElseIf lstFiles.Items(idx).ToString.EndsWith(".xls") Then
                files(idx).FileTypeId = 103
            ElseIf lstFiles.Items(idx).ToString.EndsWith(".ppt") Then
                files(idx).FileTypeId = 104
            ElseIf lstFiles.Items(idx).ToString.EndsWith(".txt") Then
                files(idx).FileTypeId = 105
            Else
                files(idx).FileTypeId = 1
            End If
            fsFile.Read(files(idx).FileData, 0, CInt(fsFile.Length))
            fsFile.Close()
        Next

        'Calculate the scheduled send offset from UTC time based on the local time.  This is done so identical jobs can be scheduled 
        'via specific delivery times.  Calculation is based on local time so that in New York, for example the fax would be
        'delivered based on Eastern time and in London based on GMT time.  The fax wouldn't need to be holding for 5 hours if 
        'scheduled from New York and taken to a London computer to be sent. Another way to approach this it to add the scheduled 
        'date time to the UTC time but to do that would require the computer time to be syncronized.  If the computers time isn't 
        'syncronized the deliver time will be off.
        Dim tz As TimeZone = TimeZone.CurrentTimeZone
        faxTimezoneOffset = tz.GetUtcOffset(dtSchedule.Value)
        'some TimeZone offsets return a hh:mm:ss value hence the need to strip out the seconds
        strTimezone = faxTimezoneOffset.ToString().Substring(0, faxTimezoneOffset.ToString().Length - 3)
        'Add the easier to read string rep of the Timezone of the client back to the timezone string
        If Not strTimezone.StartsWith("-") Then
            strTimezone = strTimezone.Insert(0, "+")
        End If

        sendFaxJob = New FaxJob()

        'Set job level features.

        sendFaxJob.Resolution = "Low"
        sendFaxJob.JobScheduleStartType = 2
        ' The picker value is sent as local wall-clock time followed by the client's UTC offset,
        ' for example "...T14:30:00-05:00". The T is not a format specifier, so it is copied as a
        ' literal.
        sendFaxJob.JobScheduleStartDate = dtSchedule.Value.ToString("yyyy-MM-ddTHH:mm:ss") & strTimezone
        ' The job expires exactly one day after its scheduled start, in the same offset.
        sendFaxJob.JobExpiryDate = dtSchedule.Value.AddDays(1).ToString("yyyy-MM-ddTHH:mm:ss") & strTimezone
        sendFaxJob.ReferenceId = "Extended"

        '*****************************************************************
        'Set Sender information
        sendFaxJob.SenderCompany = "Free Faxes"
        sendFaxJob.SenderCSID = "Sample CSID"
        sendFaxJob.SenderName = "Sample Name"
        sendFaxJob.SenderPhone = "Sample Phone"

        ' Only a non-empty box turns on e-mail notification. Text made only of spaces also counts,
        ' because the value is not trimmed.
        If txtNotifyEmailAddress.Text.Length > 0 Then
            sendFaxJob.NotifyType = 1
            sendFaxJob.NotifyDestination = txtNotifyEmailAddress.Text
        End If


        'If CoverSheet is selected add the selection 
        If lstCovers.SelectedIndex >= 0 Then
            sendFaxJob.CoverName = lstCovers.SelectedItem.ToString()
        Else
            ' An empty cover name is sent when nothing is selected in lstCovers.
            sendFaxJob.CoverName = ""
        End If

        'Add the cover subject
        sendFaxJob.CoverSubject = txtCoverSub.Text

        '*****************************************************************

        'Submit fax job request
        Try
            If wsFaxService.SendFaxEx(strUserID, strPIN, recips, files, sendFaxJob, JobID, faxNetworkTimeInSeconds, faxWSError) Then
                'SendFaxEx method, if successful, returns the job ids of the submitted faxes.
                'The faxNetworkTimeInSeconds variable represents the amount of time the Add Fax request spent on the Fax Server's network                
                MessageBox.Show("Fax Server current Time To Free Port " + faxNetworkTimeInSeconds.ToString() + " sec.")

                ' Every job id returned is added to lstJobIDs, so a status check can be run straight
                ' after sending.
                For x As Integer = 0 To JobID.Length - 1
                    lstJobIDs.Items.Add(JobID(x).JobId)
                Next
            Else
                MessageBox.Show(Me, "Send Fax failed with error: " + faxWSError.ErrorString)
                Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show(Me, "Send Fax failed with application error: " + ex.Message)
        End Try

    End Sub
    'Event handler for the GetCoverlist button
    Private Sub btnGetCovers_Click(sender As Object, e As EventArgs) Handles btnGetCovers.Click
        Dim covers As FaxCover() = Nothing

        Dim wsError As WSError = Nothing
        Dim strUserID As String = String.Empty
        Dim strPIN As String = String.Empty

        '
        'Get UserID and Pin information from form.  This authentication 
        'information is passed to the web method
        '
        strUserID = txtUserID.Text.Trim()
        strPIN = txtPIN.Text.Trim()

        Try
            If (String.IsNullOrEmpty(strUserID)) Then
                MessageBox.Show("Please Enter User ID")
                Exit Sub

            ElseIf (String.IsNullOrEmpty(strPIN)) Then
                MessageBox.Show("Please Enter Password")
                Exit Sub

            ElseIf (wsFaxService.GetFaxCoverList(strUserID, strPIN, covers, wsError)) Then

                ' The list is cleared only after a successful call, so repeated clicks do not
                ' duplicate covers, and a failed call leaves the old list in place.
                lstCovers.Items.Clear()
                For x As Integer = 0 To covers.Length - 1

                    lstCovers.Items.Add(covers(x).FaxCoverName)

                Next
            Else
                MessageBox.Show(Me, "Get Cover list failed with error: " + wsError.ErrorString)
            End If
        Catch ex As Exception
            MessageBox.Show(Me, "Get Cover list failed with application error: " + ex.Message)
        End Try

    End Sub

    'Again, add UserID and PIN information.  The WEB Service method is called.  The JobId array is used to retrieve
    'the real time fax status for the selected Jobids.  
    Private Sub btnFaxStatus_Click(sender As Object, e As EventArgs) Handles btnFaxStatus.Click

        Dim strUserID As String = String.Empty
        Dim strPIN As String = String.Empty
        Dim faxJobs As FaxJobId() = Nothing
        Dim statusResults As RealTimeFaxStatus() = Nothing
        Dim jobCount As Integer = 0
        Dim jobStatusID As Integer = 0
        Dim jobStatusDescription As String = String.Empty
        Dim faxError As WSError = Nothing
        Dim jobStatus As RealTimeFaxStatus = Nothing

        strUserID = txtUserID.Text.Trim()
        strPIN = txtPIN.Text.Trim()

        If (String.IsNullOrEmpty(strUserID)) Then
            MessageBox.Show("Please Enter User ID")
            Exit Sub

        ElseIf (String.IsNullOrEmpty(strPIN)) Then
            MessageBox.Show("Please Enter Password")
            Exit Sub

        End If

        'Find the number of jobs being retrieved, set up 
        'the appropriate array sizes
        jobCount = lstJobIDs.Items.Count
        ' With no job ids in the list, ReDim to -1 gives empty arrays, and the request is sent
        ' with no jobs.
        ReDim faxJobs(jobCount - 1)
        ReDim statusResults(jobCount - 1)
        'Add the JobIds from the list to the faxJobs array
        For x As Integer = 0 To jobCount - 1
            faxJobs(x) = New FaxJobId
            faxJobs(x).JobId = lstJobIDs.Items(x).ToString()
        Next

        'If the call is successful populate the jobStatus Listbox (displaying
        'the Job's current status
        Try
            If wsFaxService.GetRealTimeFaxStatus(strUserID, strPIN, faxJobs, statusResults, faxError) Then
                ' Previous results are cleared only on success; after a failure the old status rows
                ' stay on screen.
                lstJobStatusID.Items.Clear()
                lstJobStatusDesc.Items.Clear()
                'Loop through the returned array populating the display list boxes
                For idx As Integer = 0 To lstJobIDs.Items.Count - 1

                    ' The results are read by the position of each job in lstJobIDs, so statusResults
                    ' is expected to hold one entry per requested job, in the same order.
                    jobStatus = statusResults(idx)

                    jobStatusID = jobStatus.FaxJobStatusId
                    jobStatusDescription = jobStatus.StatusDescription

                    ' Every id adds a row, so the two status lists line up with lstJobIDs; an id other
                    ' than 1, 2 or 3 shows the service's description.
                    If (jobStatusID = 1) Then
                        'Job is completed with a success
                        lstJobStatusID.Items.Add(jobStatusID.ToString())
                        lstJobStatusDesc.Items.Add("Success")

                    ElseIf (jobStatusID = 3) Then
                        'Job is in progress, display progress
                        lstJobStatusID.Items.Add(jobStatusID.ToString())
                        lstJobStatusDesc.Items.Add("In Progress: (" & jobStatus.RecipientCurrentPageCount.ToString() _
                        & " of " & jobStatus.RecipientTotalPageCount.ToString() & ")")
                    ElseIf (jobStatusID = 2) Then
                        'Job has completed with errors.  Retrieve the error message
                        lstJobStatusID.Items.Add(jobStatusID.ToString())
                        lstJobStatusDesc.Items.Add("Failed: " & jobStatus.Error.ErrorString)

                    Else
                        lstJobStatusID.Items.Add(jobStatusID.ToString())
                        lstJobStatusDesc.Items.Add(jobStatusDescription)
                    End If

                Next
            Else
                MessageBox.Show("Get Fax Status failed with error: " + faxError.ErrorString)
                Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show(Me, "Get Fax Status failed with application error: " + ex.Message)
        End Try

    End Sub
    'Add job Id to the list of job ids to be requested
    Private Sub btnAddJobID_Click(sender As Object, e As EventArgs) Handles btnAddJobID.Click

        Dim strJobId As String = String.Empty

        strJobId = txtJobId.Text.Trim()
        If (String.IsNullOrEmpty(strJobId)) Then
            MessageBox.Show("JobId is empty")
            Exit Sub

        Else
            ' Duplicate job ids are not filtered, so the same job can be requested more than once.
            lstJobIDs.Items.Add(strJobId)
        End If

    End Sub


    Private Sub FaxClientEx_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Dim faxWSError As WSError = Nothing
        ' The old result is cleared and repainted before the blocking CancelFax call, so a stale
        ' result is not shown while the request is running.
        TextBoxCancelResult.Text = vbNullString
        TextBoxCancelResult.Refresh()
        Dim userID As String = String.Empty
        Dim pin As String = String.Empty
        Dim jobId As String = String.Empty

        userID = txtUserID.Text.Trim()
        pin = txtPIN.Text.Trim()
        jobId = TextBoxCancelJobId.Text.Trim()
        If (String.IsNullOrEmpty(userID)) Then
            MessageBox.Show("Please Enter User ID")
        ElseIf (String.IsNullOrEmpty(pin)) Then
            MessageBox.Show("Please Enter Password")
        ElseIf (String.IsNullOrEmpty(jobId)) Then
            MessageBox.Show("Please Enter JobId to cancel")
        Else
            ' Only the web call sits inside the Try; the validation above cannot throw, because
            ' the text boxes always return a string.
            Try
                If (Not (wsFaxService.CancelFax(userID, pin, jobId, faxWSError))) Then
                    TextBoxCancelResult.Text = faxWSError.ErrorString
                Else
                    TextBoxCancelResult.Text = "Successfully cancelled job"
                End If

            Catch eX As Exception
                MessageBox.Show("Unhandled Exception: " + eX.Message)
            End Try
        End If
    End Sub

End Class
End Namespace
