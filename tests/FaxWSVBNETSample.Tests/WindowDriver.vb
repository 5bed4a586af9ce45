Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Works a program's window as its user would, on the one thread all window tests share. While a
''' message box or an open-file dialog is up, Application.Idle answers it: the box's text goes to
''' Messages and it is closed; the dialog is given FileToOpen.
''' </summary>
Public Module WindowDriver
    ''' <summary>
    ''' Holds the text of every message box answered since the current Run began. Run clears it, so
    ''' LastMessage and Messages.First see only the current test's boxes.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Path given to open-file dialogs; Nothing leaves them unanswered. It stays set for the rest
    ''' of a test, and Run resets it for each new one.
    ''' </summary>
    Public FileToOpen As String
    ''' <summary>
    ''' Queue of test bodies for the window thread. Run adds one and blocks until it finishes, so
    ''' tests never overlap.
    ''' </summary>
    Private ReadOnly Work As New BlockingCollection(Of Action)

    ''' <summary>
    ''' The module's shared constructor starts one background STA thread, as Windows Forms dialogs
    ''' need. Because it is a background thread, it does not keep the process alive once the tests
    ''' end.
    ''' </summary>
    Sub New()
        Dim thread As New Thread(Sub()
                                     ' Application.Idle is raised per thread, so the handler is
                                     ' added on the window thread, where it fires while a modal
                                     ' box or dialog pumps messages.
                                     AddHandler Application.Idle, AddressOf AnswerDialogs
                                     For Each action As Action In Work.GetConsumingEnumerable()
                                         action()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
    End Sub

    Public Sub Run(Of TForm As {Form, New})(test As Action(Of TForm))
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Messages.Clear()
                     FileToOpen = Nothing
                     ' Any failure, including a failed assertion, is caught here so that done is
                     ' always set and the caller is never left waiting.
                     Try
                         ' Using disposes the form after each test, so no window carries over to
                         ' the next Run.
                         Using form As New TForm()
                             form.Show()
                             test(form)
                         End Using
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        ' Rethrows on the test's own thread with the original stack trace, so xUnit reports the
        ' failure where it happened.
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public ReadOnly Property LastMessage As String
        Get
            Return Messages.LastOrDefault()
        End Get
    End Property

    <Extension>
    Public Function Find(Of T As Control)(form As Form, name As String) As T
        ' Searches nested controls too. Single throws when the name matches no control or more
        ' than one, and the cast throws on a control of the wrong type.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    <Extension>
    Public Sub SetText(form As Form, name As String, text As String)
        form.Find(Of Control)(name).Text = text
    End Sub

    <Extension>
    Public Sub Press(form As Form, name As String)
        form.Find(Of Button)(name).PerformClick()
    End Sub

    <Extension>
    Public Function Items(form As Form, name As String) As String()
        ' Each item becomes its ToString text, so assertions compare plain strings.
        Return form.Find(Of ListBox)(name).Items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function

    ''' <summary>Presses the button until the condition holds or the time is up.</summary>
    <Extension>
    Public Function PressUntil(form As Form, name As String, condition As Func(Of Boolean), Optional seconds As Integer = 120) As Boolean
        ' With the default 120 seconds and a 500 ms pause, the button is pressed about 240 times
        ' at most, and always at least once.
        Dim finish As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            form.Press(name)
            ' The condition is checked again for the result, so a time-out still returns True if
            ' the condition holds on that last check.
            If condition() OrElse DateTime.Now > finish Then Return condition()
            Thread.Sleep(500)
        Loop
    End Function

    ''' <summary>A little-endian TIFF whose image directories are its pages, written to a file.</summary>
    Public Function TiffFile(pages As Integer) As String
        Dim data As New List(Of Byte)({73, 73, 42, 0})
        ' The first directory starts at offset 8, right after these eight header bytes.
        data.AddRange(BitConverter.GetBytes(8))
        For page As Integer = 0 To pages - 1
            data.AddRange(BitConverter.GetBytes(CUShort(1)))
            data.AddRange(BitConverter.GetBytes(CUShort(256)))
            data.AddRange(BitConverter.GetBytes(CUShort(4)))
            data.AddRange(BitConverter.GetBytes(1))
            data.AddRange(BitConverter.GetBytes(1))
            ' Each directory is 14 bytes plus this 4-byte link to the next one. With two pages,
            ' for example, the first directory spans bytes 8 to 21, its link points to 26 where
            ' the second begins, and the last link is 0.
            data.AddRange(BitConverter.GetBytes(If(page = pages - 1, 0, data.Count + 4)))
        Next
        ' A new GUID name keeps files from separate calls apart; nothing here deletes them.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tif")
        File.WriteAllBytes(path, data.ToArray())
        Return path
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        ' The open forms are copied to a list first, because answering one can close it and change
        ' the collection.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' A form counts as a message box when its type has a private instance field named
            ' msgbox_text; that field's value is recorded as the message.
            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' DialogResult.None means the box is still unanswered, so each box is recorded once
            ' even if Idle fires again before it closes.
            If text IsNot Nothing AndAlso open.DialogResult = DialogResult.None Then
                Messages.Add(CStr(text.GetValue(open)))
                open.DialogResult = DialogResult.OK
            ElseIf open.GetType().Name = "DialogForm" AndAlso FileToOpen IsNot Nothing Then
                ' The path goes into the last control whose type is exactly ComboBox, with
                ' subclasses excluded, and then the dialog's Open button accepts it.
                open.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = FileToOpen
                open.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open").PerformClick()
            End If
        Next
    End Sub
End Module
