''' <summary>
''' Splash form that sends the user onward or opens web pages. Btniagree and picLogin run the same
''' check: they count UsrChild rows with usrpID 4, then show either the setup wizard (if the count
''' is zero) or the main window. The other image and button handlers open fixed web addresses in the
''' user's shell through wp_ProcessInfo. Closing this form ends the whole application.
''' </summary>
Public Class frmlitesplash

    Private Sub Btniagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btniagree.Click
        Try
            Dim _LngValue As Long
            Dim _SQLString As String

            ' A count of zero leads to the wizard, and any other count leads to ow_Main.
            _SQLString = "SELECT COUNT(usrpID) FROM UsrChild WHERE usrpID = " & 4
            _LngValue = CLng(clsDataStore.Access.GetSingleValue(_SQLString))
            If _LngValue = 0 Then
                ' The form is hidden rather than closed, because closing it would fire FormClosing
                ' and exit the application. ShowDialog blocks here until the wizard closes.
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                ' ow_Main is shown modelessly, so the hidden splash form stays alive behind it.
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmlitesplash_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close of this form, including by the user, ends the whole application.
        Application.Exit()
    End Sub

    Private Sub picExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.vendor.example/EQMS/index.htm?Source=EQMS_Lite")
            Me.Cursor = Cursors.Arrow
            Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim _PROCESS As New Process()
            Dim _ProcessInfo As New ProcessStartInfo()
            _ProcessInfo.FileName = ProcessName
            ' UseShellExecute lets the shell open a URL with the default handler instead of
            ' treating it as an executable.
            _ProcessInfo.UseShellExecute = True
            _ProcessInfo.WindowStyle = ProcessWindowStyle.Maximized
            _PROCESS.StartInfo = _ProcessInfo
            ' The shared Process.Start runs the start info, so _PROCESS itself is never started
            ' and is only disposed.
            Process.Start(_ProcessInfo)
            _PROCESS.Dispose()
            _ProcessInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub picLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogin.Click
        Try
            Dim _LngValue As Long
            Dim _SQLString As String

            ' This is the same routing check as in Btniagree_Click.
            _SQLString = "SELECT COUNT(usrpID) FROM UsrChild WHERE usrpID = " & 4
            _LngValue = CLng(clsDataStore.Access.GetSingleValue(_SQLString))
            If _LngValue = 0 Then
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        wp_ProcessInfo("http://www.vendor.example/index.htm?Source=EQMS_Lite")
    End Sub

    Private Sub piceqms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piceqms.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/EQMS/Index.htm?Source=EQMS_Lite")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvideo.Click
        Try
            ' wp_ProcessInfo catches its own exceptions, so errors from it never reach this Catch.
            wp_ProcessInfo("http://www.videos.example/Eqms_Lite/Index.htm#video")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
