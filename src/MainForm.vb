' Opens and closes the CD drive tray by sending MCI command strings through winmm. Closing the
' window as a user only hides it, and the tray icon's double-click or Show item brings it back.
' The Exit item hides the tray icon and then ends the application. When CheckBox1 is checked, a
' Windows shutdown also ejects the drive as the form closes.
Imports System
Public Class MainForm

    ''' <summary>
    ''' Callers pass 0 for the return buffer and length, so no reply text is read, and each call
    ''' here ignores the integer result.
    ''' </summary>
    Public Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpszCommand As String, ByVal lpszReturnString As String, ByVal cchReturnLength As Integer, ByVal hwndCallback As Integer) As Integer


    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancelling a user close keeps the process running in the tray, so only other close
        ' reasons, such as shutdown, actually end the form.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        Else
            ' VB's And evaluates both sides, so the checkbox and the close reason are always both
            ' read.
            If (CheckBox1.CheckState = CheckState.Checked And e.CloseReason = CloseReason.WindowsShutDown) Then
                mciSendString("set CDAudio door open", 0, 0, 0)
            End If
        End If
    End Sub

    
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mciSendString("set CDAudio door open", 0, 0, 0)
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = CheckState.Checked Then
        ElseIf CheckBox1.CheckState = CheckState.Unchecked Then
        End If
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        mciSendString("set CDAudio door closed", 0, 0, 0)
    End Sub


    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Shutdown()
    End Sub
    Private Sub Shutdown()
        ' The icon is hidden before Application.Exit so it is removed from the notification area
        ' at exit.
        If Me.NotifyIcon1.Visible = True Then
            Me.NotifyIcon1.Visible = False
        End If
        Application.Exit()
    End Sub

    Private Sub Restore()
        ' A minimized form would stay minimized after becoming visible, so it is set to Normal
        ' first.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
        Me.Visible = True
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Restore()
    End Sub

    Private Sub tsmiShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiShow.Click
        Restore()
        Me.Focus()
    End Sub

    Private Sub tsmiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiClose.Click
        mciSendString("set CDAudio door closed", 0, 0, 0)
    End Sub

    Private Sub tsmiEject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEject.Click
        mciSendString("set CDAudio door open", 0, 0, 0)
    End Sub

    Private Sub tsmiAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAbout.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
