Imports FaxClient = FaxWSVBNETSample.FaxWSVBNETSample.FaxClient

''' <summary>004's FaxClient window against the FaxWS stand-in.</summary>
Public Class FaxClientTests

    ''' <summary>
    ''' Fills all five boxes a send needs, with the caller choosing the PIN and file name; the tests
    ''' blank or spoil one field after calling it.
    ''' </summary>
    Private Shared Sub Fill(form As FaxClient, pin As String, file As String)
        form.SetText("txtUserID", "demo")
        form.SetText("txtPIN", pin)
        form.SetText("txtFileName", file)
        form.SetText("txtRecipName", "Ann")
        form.SetText("txtRecipNumber", "555-0100")
    End Sub

    <Fact>
    Public Sub SendFaxWithSimpleSendFax()
        Dim tiff As String = TiffFile(1)
        WindowDriver.Run(Of FaxClient)(
            Sub(form)
                ' The file name starts empty, so the path can only come from the open-file dialog,
                ' which AnswerDialogs answers with FileToOpen.
                Fill(form, "1234", "")
                WindowDriver.FileToOpen = tiff
                form.Press("button1")
                Assert.Equal(tiff, form.Find(Of TextBox)("txtFileName").Text)
                form.Press("btnSendFax")
                Assert.StartsWith("br", form.Find(Of TextBox)("txtJobId").Text)

                ' With PIN "0000" the send is refused, and txtJobId is expected to be blank, so a
                ' failed send clears the job ID left by the earlier success.
                Fill(form, "0000", tiff)
                form.Press("btnSendFax")
                Assert.Equal("", form.Find(Of TextBox)("txtJobId").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SendFaxRefusesEmptyFields()
        WindowDriver.Run(Of FaxClient)(
            Sub(form)
                Dim expected As New Dictionary(Of String, String) From {
                    {"txtUserID", "Please Enter User ID"}, {"txtPIN", "Please Enter Password"},
                    {"txtFileName", "Please supply a filename"}, {"txtRecipName", "Please supply a recipient name"},
                    {"txtRecipNumber", "Please supply a recipient fax number"}}
                ' Each pass refills every field first, so exactly one field is whitespace-only and
                ' the message shown is that field's own, whatever order the dictionary yields.
                For Each field As KeyValuePair(Of String, String) In expected
                    Fill(form, "1234", "/tmp/a.tif")
                    form.SetText(field.Key, " ")
                    form.Press("btnSendFax")
                    Assert.Equal(field.Value, WindowDriver.LastMessage)
                Next
                ' None of the refused sends produced a job ID.
                Assert.Equal("", form.Find(Of TextBox)("txtJobId").Text)

                ' A file in a folder that does not exist passes the blank-field checks and fails
                ' only when sending, with the application-error prefix.
                Fill(form, "1234", "/tmp/no-such-folder/typo.tif")
                form.Press("btnSendFax")
                Assert.StartsWith("Send Fax failed with application error: ", WindowDriver.LastMessage)
            End Sub)
    End Sub

    <Fact>
    Public Sub GetFaxStatusWithSimpleGetFaxStatus()
        Dim tiff As String = TiffFile(1)
        WindowDriver.Run(Of FaxClient)(
            Sub(form)
                Fill(form, "1234", tiff)
                form.Press("btnSendFax")
                ' Polls until the success message appears. The first message recorded is expected
                ' to be the in-progress one, so at least one poll saw the job still running.
                Assert.True(form.PressUntil("btnFaxStatus", Function() WindowDriver.LastMessage = "Fax Successfully Sent."))
                Assert.Equal("Fax is In Progress", WindowDriver.Messages.First())

                form.SetText("txtPIN", "0000")
                form.Press("btnFaxStatus")
                ' With a bad PIN the status is reported only as unknown.
                Assert.Equal("Unknown Status returned", WindowDriver.LastMessage)
                form.SetText("txtJobId", "")
                form.Press("btnFaxStatus")
                Assert.Equal("Please supply a JobId", WindowDriver.LastMessage)
            End Sub)
    End Sub
End Class
