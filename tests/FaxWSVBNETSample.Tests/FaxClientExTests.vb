Imports FaxClientEx = FaxWSVBNETSample.FaxWSVBNETSample.FaxClientEx

''' <summary>004's FaxClientEx window against the FaxWS stand-in.</summary>
Public Class FaxClientExTests

    ''' <summary>
    ''' Fills only the two credential boxes and presses nothing, so calling it again with another
    ''' PIN replaces just the PIN and keeps the user ID "demo".
    ''' </summary>
    Private Shared Sub LogIn(form As FaxClientEx, Optional pin As String = "1234")
        form.SetText("txtUserID", "demo")
        form.SetText("txtPIN", pin)
    End Sub

    ''' <summary>
    ''' Each press of btnAddRecip is expected to append the name and the number to two parallel list
    ''' boxes, so entry n of one lines up with entry n of the other.
    ''' </summary>
    Private Shared Sub AddRecipient(form As FaxClientEx, name As String, number As String)
        form.SetText("txtRecipName", name)
        form.SetText("txtRecipNumber", number)
        form.Press("btnAddRecip")
    End Sub

    Private Shared Sub AddDocument(form As FaxClientEx, path As String)
        form.SetText("txtFileName", path)
        form.Press("btnAddFile")
    End Sub

    <Fact>
    Public Sub AddRecipients()
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                AddRecipient(form, "Ann", "555-0100")
                AddRecipient(form, "Bob", "555-0101")
                Assert.Equal({"Ann", "Bob"}, form.Items("lstRecipName"))
                Assert.Equal({"555-0100", "555-0101"}, form.Items("lstFaxNumbers"))

                ' An empty name and a whitespace-only number are both refused with a message box,
                ' so blank text counts as missing.
                AddRecipient(form, "", "555-0102")
                Assert.Equal("Please supply a recipient name", WindowDriver.LastMessage)
                AddRecipient(form, "Cy", " ")
                Assert.Equal("Please supply a recipient fax number", WindowDriver.LastMessage)
                ' Two entries after the refusals show that neither rejected pair reached the name
                ' list.
                Assert.Equal(2, form.Items("lstRecipName").Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddDocuments()
        ' The TIFF is written on the test thread before the window opens; TiffFile(1) gives a
        ' one-page file.
        Dim browsed As String = TiffFile(1)
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                ' The typed path need not exist, because adding a document only records its name;
                ' a bad path fails later, at send time.
                AddDocument(form, "/tmp/typed.pdf")
                ' Setting FileToOpen before pressing button1 lets AnswerDialogs fill and accept
                ' the open-file dialog. The test expects that choice to land in txtFileName, so
                ' btnAddFile appends it after the typed path.
                WindowDriver.FileToOpen = browsed
                form.Press("button1")
                form.Press("btnAddFile")
                Assert.Equal({"/tmp/typed.pdf", browsed}, form.Items("lstFiles"))

                AddDocument(form, " ")
                Assert.Equal("Please supply a filename", WindowDriver.LastMessage)
                Assert.Equal(2, form.Items("lstFiles").Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub GetCovers()
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                LogIn(form)
                form.Press("btnGetCovers")
                Assert.Equal({"Standard", "Confidential", "Urgent"}, form.Items("lstCovers"))

                ' Only the PIN changes; the service refuses "0000", and its error text is shown
                ' after the "Get Cover list failed" prefix.
                LogIn(form, "0000")
                form.Press("btnGetCovers")
                Assert.Equal("Get Cover list failed with error: Invalid user id or PIN", WindowDriver.LastMessage)
            End Sub)
    End Sub

    <Fact>
    Public Sub SendFax()
        Dim tiff As String = TiffFile(2)
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                LogIn(form)
                form.Press("btnGetCovers")
                ' Picks the second cover, "Confidential", from the list that btnGetCovers has just
                ' loaded.
                form.Find(Of ListBox)("lstCovers").SelectedIndex = 1
                AddRecipient(form, "Ann", "555-0100")
                AddRecipient(form, "Bob", "555-0101")
                AddDocument(form, tiff)
                form.Press("btnSendFax")

                ' After a successful send the window reports, in whole seconds, how long until a
                ' port frees up.
                Assert.Matches("^Fax Server current Time To Free Port \d+ sec\.$", WindowDriver.LastMessage)
                ' Two recipients yield two job IDs, one per recipient, each beginning "br".
                Assert.Equal(2, form.Items("lstJobIDs").Length)
                Assert.All(form.Items("lstJobIDs"), Sub(id) Assert.StartsWith("br", id))
            End Sub)
    End Sub

    <Fact>
    Public Sub SendFaxRefusesMissingFieldsAndServiceErrors()
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                ' The checks run in a fixed order: user ID, password, recipients, documents. Each
                ' press reports only the first check that fails, so the fields are filled one step
                ' at a time.
                form.Press("btnSendFax")
                Assert.Equal("Please Enter User ID", WindowDriver.LastMessage)
                form.SetText("txtUserID", "demo")
                form.Press("btnSendFax")
                Assert.Equal("Please Enter Password", WindowDriver.LastMessage)
                ' The PIN "0000" passes the local check, which tests only for emptiness; the
                ' service rejects it further down.
                form.SetText("txtPIN", "0000")
                form.Press("btnSendFax")
                Assert.Equal("You must supply at least one recipient", WindowDriver.LastMessage)
                AddRecipient(form, "Ann", "555-0100")
                form.Press("btnSendFax")
                Assert.Equal("You must supply at least one document", WindowDriver.LastMessage)

                AddDocument(form, TiffFile(1))
                form.Press("btnSendFax")
                Assert.Equal("Send Fax failed with error: Invalid user id or PIN", WindowDriver.LastMessage)
                ' A refused send adds no job IDs.
                Assert.Empty(form.Items("lstJobIDs"))

                ' This path joins the valid TIFF already in the list. Its missing folder makes the
                ' send fail with the application-error prefix rather than the service-error one,
                ' and the message names the file.
                AddDocument(form, "/tmp/no-such-folder/typo.pdf")
                form.Press("btnSendFax")
                Assert.StartsWith("Send Fax failed with application error: ", WindowDriver.LastMessage)
                Assert.Contains("typo.pdf", WindowDriver.LastMessage)
            End Sub)
    End Sub

    <Fact>
    Public Sub GetFaxStatus()
        Dim tiff As String = TiffFile(1)
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                LogIn(form)
                AddRecipient(form, "Ann", "555-0100")
                AddDocument(form, tiff)
                form.Press("btnSendFax")

                ' PressUntil keeps polling the status. For this one-page fax the test expects
                ' status ID 3 with an "In Progress" description first, then ID 1 with "Success".
                Assert.True(form.PressUntil("btnFaxStatus", Function() form.Items("lstJobStatusID").FirstOrDefault() = "3"))
                Assert.Matches("^In Progress: \([01] of 1\)$", form.Items("lstJobStatusDesc")(0))
                Assert.True(form.PressUntil("btnFaxStatus", Function() form.Items("lstJobStatusID").FirstOrDefault() = "1"))
                Assert.Equal({"Success"}, form.Items("lstJobStatusDesc"))

                ' With a bad PIN the status call itself fails with the service error.
                LogIn(form, "0000")
                form.Press("btnFaxStatus")
                Assert.Equal("Get Fax Status failed with error: Invalid user id or PIN", WindowDriver.LastMessage)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddJobId()
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                ' Surrounding spaces are trimmed before the ID is listed.
                form.SetText("txtJobId", " br1001 ")
                form.Press("btnAddJobID")
                Assert.Equal({"br1001"}, form.Items("lstJobIDs"))
                form.SetText("txtJobId", "")
                form.Press("btnAddJobID")
                Assert.Equal("JobId is empty", WindowDriver.LastMessage)
                ' The empty ID is refused, and the list still holds only "br1001".
                Assert.Single(form.Items("lstJobIDs"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelFax()
        WindowDriver.Run(Of FaxClientEx)(
            Sub(form)
                LogIn(form)
                AddRecipient(form, "Ann", "555-0100")
                AddDocument(form, TiffFile(1))
                ' Scheduling the send an hour ahead keeps the job pending, so it can still be
                ' cancelled when ButtonCancel is pressed.
                form.Find(Of DateTimePicker)("dtSchedule").Value = DateTime.Now.AddHours(1)
                form.Press("btnSendFax")
                ' One recipient gives exactly one job ID; Single would throw otherwise.
                Dim jobId As String = form.Items("lstJobIDs").Single()

                form.SetText("TextBoxCancelJobId", jobId)
                form.Press("ButtonCancel")
                ' Cancel results go to TextBoxCancelResult, not to a message box; only the
                ' empty-ID case below uses a message box.
                Assert.Equal("Successfully cancelled job", form.Find(Of TextBox)("TextBoxCancelResult").Text)
                form.Press("btnFaxStatus")
                ' After cancelling, the status reports the job as failed with the reason
                ' "cancelled".
                Assert.Equal({"Failed: cancelled"}, form.Items("lstJobStatusDesc"))

                ' Cancelling the same job again reports it as already finished.
                form.Press("ButtonCancel")
                Assert.Equal("Job " & jobId & " has already finished", form.Find(Of TextBox)("TextBoxCancelResult").Text)
                form.SetText("TextBoxCancelJobId", "")
                form.Press("ButtonCancel")
                Assert.Equal("Please Enter JobId to cancel", WindowDriver.LastMessage)
            End Sub)
    End Sub
End Class
