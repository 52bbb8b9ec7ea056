' The CD drive is the stand-in stubs/libwinmm.so: each test reads what reached it from CDAUDIO_LOG.
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' The temp file is created empty, so the log starts with no commands from earlier tests.
    ''' </summary>
    Private ReadOnly log As String = IO.Path.GetTempFileName()

    Public Sub New()
        ' This is set in the constructor, before any form exists, so every door command a test
        ' causes is logged to that test's own file.
        Environment.SetEnvironmentVariable("CDAUDIO_LOG", log)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes each test's instance when the test ends, so each temp log is removed
        ' after its one test.
        IO.File.Delete(log)
    End Sub

    Private Function Sent() As String()
        ' Each logged command is one line. An empty log gives an empty array, which the Exit test
        ' relies on.
        Return IO.File.ReadAllLines(log)
    End Function

    ' Runs the program from its real start, hands its main form to atStart once it is up, and returns the form.
    Private Function RunProgram(ByVal atStart As Action(Of MainForm)) As MainForm
        Dim form As MainForm = Nothing
        ' Idle fires repeatedly once the message loop runs. The Nothing check makes atStart run
        ' only on the first idle, with the main form already open.
        Dim idle As EventHandler = Sub(sender, e)
                                       If form Is Nothing Then
                                           form = Application.OpenForms.OfType(Of MainForm)().First()
                                           atStart(form)
                                       End If
                                   End Sub
        AddHandler Application.Idle, idle
        Try
            ' Run blocks until the application exits, so atStart must end the program itself, or
            ' the test never returns.
            Call New Global.Eject_O_Disk.My.MyApplication().Run(New String() {})
        Finally
            ' Idle is a shared event, so the handler is removed even on failure to keep it out of
            ' later tests that pump messages.
            RemoveHandler Application.Idle, idle
        End Try
        ' If the loop ended before any idle, form is still Nothing here.
        Return form
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindowAndTrayMenu()
        RunProgram(Sub(form)
                       Assert.True(form.Visible)
                       Assert.Equal("Eject Now!", form.Button2.Text)
                       Assert.Equal("Close Now!", form.Button3.Text)
                       Assert.True(form.CheckBox1.Checked)
                       Assert.True(form.NotifyIcon1.Visible)
                       Assert.Equal({"About...", "Eject Now!", "Close Drive Now!", "Show", "Exit"},
                                    form.ContextMenuStrip1.Items.OfType(Of ToolStripMenuItem)().Select(Function(i) i.Text).ToArray())
                       ' Ending the application lets the blocked Run call in RunProgram return.
                       Application.Exit()
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitHidesTheTrayIconAndEndsTheProgramWithoutEjecting()
        ' The returned form is inspected only after the loop has ended through the Exit item.
        Dim form = RunProgram(Sub(f) f.tsmiExit.PerformClick())
        Assert.False(form.NotifyIcon1.Visible)
        Assert.Empty(Sent())
    End Sub

    <Fact>
    Public Sub EjectNowOnTheWindowAndTheTrayMenuOpensTheDoor()
        Using form As New MainForm()
            form.Show()
            form.Button2.PerformClick()
            form.tsmiEject.PerformClick()
        End Using
        ' Each click sends the same command, so the log holds it twice.
        Assert.Equal({"set CDAudio door open", "set CDAudio door open"}, Sent())
    End Sub

    <Fact>
    Public Sub CloseNowOnTheWindowAndTheTrayMenuClosesTheDoor()
        Using form As New MainForm()
            form.Show()
            form.Button3.PerformClick()
            form.tsmiClose.PerformClick()
        End Using
        Assert.Equal({"set CDAudio door closed", "set CDAudio door closed"}, Sent())
    End Sub

    ' Windows shutdown can't be had here, so the form is told of one as Windows would tell it.
    Private Class ShutDownMainForm
        Inherits MainForm
        Public Sub WindowsShutsDown()
            ' This calls the protected OnFormClosing with the shutdown reason and Cancel set to
            ' False, raising FormClosing the way a real shutdown would.
            OnFormClosing(New FormClosingEventArgs(CloseReason.WindowsShutDown, False))
        End Sub
    End Class

    <Fact>
    Public Sub ShutdownEjectsOnlyWhileTheBoxIsTicked()
        Using form As New ShutDownMainForm()
            ' CheckBox1 starts ticked, so this first shutdown ejects. The second shutdown, after
            ' unticking, must send nothing, leaving exactly one line.
            form.WindowsShutsDown()
            form.CheckBox1.Checked = False
            form.WindowsShutsDown()
        End Using
        Assert.Equal({"set CDAudio door open"}, Sent())
    End Sub

    <Fact>
    Public Sub UserCloseHidesTheWindowToTheTray()
        Using form As New MainForm()
            form.Show()
            ' Close raises FormClosing with a user reason, so the form must stay undisposed and
            ' only hide.
            form.Close()
            Assert.False(form.Visible)
            Assert.False(form.IsDisposed)
            Assert.True(form.NotifyIcon1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ShowRestoresTheHiddenMinimizedWindow()
        Using form As New MainForm()
            ' The form is never shown here, so Show must both make it visible and undo the
            ' minimized state.
            form.WindowState = FormWindowState.Minimized
            form.tsmiShow.PerformClick()
            ' Processing queued window messages lets the Show action take effect before the
            ' asserts run.
            Application.DoEvents()
            Assert.True(form.Visible)
            Assert.Equal(FormWindowState.Normal, form.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndOkClosesIt()
        Dim shown As String = Nothing
        Dim idle As EventHandler = Sub(sender, e)
                                       Dim about = Application.OpenForms.OfType(Of AboutBox1)().FirstOrDefault()
                                       ' shown guards against reading the box twice, because idle
                                       ' keeps firing until the box is gone. OK closes it so the
                                       ' click below can finish.
                                       If about IsNot Nothing AndAlso about.Visible AndAlso shown Is Nothing Then
                                           shown = about.LabelTitle.Text & ", " & about.LabelVersion.Text
                                           about.OKButton.PerformClick()
                                       End If
                                   End Sub
        AddHandler Application.Idle, idle
        Try
            Using form As New MainForm()
                form.tsmiAbout.PerformClick()
            End Using
        Finally
            RemoveHandler Application.Idle, idle
        End Try
        ' Both parts of the expected text come from the assembly, matching the "Version " prefix
        ' the About box adds.
        Assert.Equal("EjectODisk, Version " & GetType(MainForm).Assembly.GetName().Version.ToString(), shown)
    End Sub
End Class
