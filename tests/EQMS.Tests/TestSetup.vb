' Shared setup the tests call: EQMS.ini beside the test assembly pointing at the SQL Server
' stand-in (127.0.0.1,14333, database EQMS, edition 4 Enterprise), and a sign-in as the seeded
' administrator (src/DB/EQMS.sql, Employee 1: admin / admin) through frmLogin's own OK handler.
' The licence stand-in refuses, so the sign-in ends at the expiry notice (frmAMCExpired, I Agree
' disabled); tests begin behind it, at the route its I Agree takes (OpenBehindNotice).
' Forms belong to the thread that made them: sign in, open and test on one STA thread
' (RunOnUiThread); ow_Main and the default instances are that thread's.
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports EQMS

Public Module TestSetup

    Public Const AdminLoginID As String = "admin"
    Public Const AdminPassword As String = "admin"

    ''' <summary>
    ''' Writes EQMS.ini where the program reads it: beside EQMS.exe, which is beside the test
    ''' assembly (its original folder, not a runner's shadow copy).
    ''' </summary>
    Public Sub WriteIni(Optional ByVal Edition As Integer = 4)
        Dim folder As String = modConnection.sl_ApplicationPath
        File.WriteAllLines(Path.Combine(folder, "EQMS.ini"), New String() {
            "[App]", "Path=" & folder, "Edition=" & Edition, "",
            "[SqlServer]", "Server=127.0.0.1,14333", "DatabaseName=EQMS", "UserID=sa",
            "Password=" & ClsEncryptDecrypt.Encrypt("x")})
    End Sub

    ''' <summary>
    ''' Writes the INI (for Edition), opens frmLogin, types the login and presses OK. Returns the
    ''' licence notice the sign-in opened; throws when the sign-in did not go through.
    ''' </summary>
    Public Function SignIn(Optional ByVal Edition As Integer = 4) As Form
        WriteIni(Edition)
        Using dlg As New DialogAnswerer
            Dim login As New frmLogin
            login.Show()
            Application.DoEvents()
            login.txtLoginID.Text = AdminLoginID
            login.txtPassword.Text = AdminPassword
            login.btnOK.PerformClick()
            Application.DoEvents()
            If ObjectForm.gl_EmpID <> 1 Then Throw New Exception("sign-in failed: " & String.Join(" / ", dlg.Seen))
        End Using
        Return Notice()
    End Function

    ''' <summary>The open licence notice (frmAMCExpired) of this thread, or Nothing.</summary>
    Public Function Notice() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmAMCExpired Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Closes what an earlier test left (and forgets the disposed single-instance forms), signs in
    ''' for Edition and takes the notice's I Agree route with a follow-up type in UsrChild, so the
    ''' route ends at the edition's main window, which is returned.
    ''' </summary>
    Public Function OpenMainWindow(Optional ByVal Edition As Integer = 4) As Form
        CloseForms()
        For Each fi As FieldInfo In GetType(ObjectForm).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If TypeOf fi.GetValue(Nothing) Is Form AndAlso CType(fi.GetValue(Nothing), Form).IsDisposed Then fi.SetValue(Nothing, Nothing)
        Next
        If TypeOf BasCommon.ObjFrmAdmin Is Form AndAlso CType(BasCommon.ObjFrmAdmin, Form).IsDisposed Then BasCommon.ObjFrmAdmin = Nothing
        BasCommon.gs_SessionID = ""
        wf_ExecuteStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", 4, "TS Call", 1)
        Try
            Using dlg As New DialogAnswerer
                OpenBehindNotice(SignIn(Edition))
            End Using
        Finally
            wf_ExecuteStatement("DELETE FROM usrChild WHERE usrpID = ? AND usrcName = ?", 4, "TS Call")
        End Try
        Return BasCommon.ow_Main
    End Function

    ''' <summary>Runs the notice's own I Agree handler: the route behind the notice.</summary>
    Public Sub OpenBehindNotice(ByVal NoticeForm As Form)
        GetType(frmAMCExpired).GetMethod("btnIagree_Click", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(NoticeForm, New Object() {Nothing, EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Disposes every open window. A window left open by a finished thread stalls the next
    ''' thread's dialogs under Mono. Dispose raises no Closing, so no exit step (backup prompt,
    ''' Application.Exit) runs.
    ''' </summary>
    Public Sub CloseForms()
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            open.Add(f)
        Next
        For Each f As Form In open
            f.Dispose()
        Next
    End Sub

    ''' <summary>Runs the body on its own STA thread (forms and message boxes need one).</summary>
    Public Sub RunOnUiThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' While alive, answers every modal window (message boxes, and the wizard) with Yes/OK, which
    ''' closes it, and records its caption and texts in Seen. Under Mono a
    ''' message box is a Form run by ShowDialog, so a UI-thread timer sees it in OpenForms.
    ''' </summary>
    Public NotInheritable Class DialogAnswerer
        Implements IDisposable

        Public ReadOnly Seen As New List(Of String)
        ''' <summary>When set, an open/save file dialog gets this path typed into its file name box
        ''' and its Open/Save button pressed (Mono's dialog form), instead of a plain Yes.</summary>
        Public FileName As String
        ''' <summary>A modal window of a type listed here is handed once to its action (which fills
        ''' it and presses its own buttons) instead of being answered; message boxes it raises are
        ''' answered meanwhile.</summary>
        Public ReadOnly Handlers As New Dictionary(Of Type, Action(Of Form))
        Private ReadOnly wo_Handled As New HashSet(Of Form)
        Private ReadOnly wt_Timer As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New()
            AddHandler wt_Timer.Tick, AddressOf Tick
            wt_Timer.Start()
        End Sub

        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
            Dim open As New List(Of Form)
            For Each frm As Form In Application.OpenForms
                open.Add(frm)
            Next
            For Each frm As Form In open
                If wo_Handled.Contains(frm) Then
                ElseIf frm.Modal AndAlso Handlers.ContainsKey(frm.GetType()) Then
                    ' Run after this tick, so the timer answers the message boxes the action raises.
                    Dim handled As Form = frm
                    wo_Handled.Add(handled)
                    handled.BeginInvoke(New Action(Sub()
                                                       Try
                                                           Handlers(handled.GetType())(handled)
                                                       Catch ex As Exception
                                                           Seen.Add(handled.GetType().Name & " handler failed: " & ex.Message)
                                                           handled.DialogResult = DialogResult.Cancel
                                                       End Try
                                                   End Sub))
                ElseIf frm.Modal AndAlso FileName IsNot Nothing AndAlso ChooseFile(frm) Then
                    Seen.Add(frm.GetType().Name & ": " & frm.Text & " | " & FileName)
                ElseIf frm.Modal Then
                    Dim text As String = frm.GetType().Name & ": " & frm.Text
                    For Each fi As FieldInfo In frm.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                        If fi.FieldType Is GetType(String) Then text &= " | " & CStr(fi.GetValue(frm))
                    Next
                    Seen.Add(text)
                    frm.DialogResult = DialogResult.Yes
                End If
            Next
        End Sub

        ' Mono's file dialog: an editable ComboBox for the name and an Open or Save button.
        Private Function ChooseFile(ByVal frm As Form) As Boolean
            Dim box As ComboBox = frm.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
            Dim ok As Button = frm.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Open" OrElse b.Text = "Save")
            If box Is Nothing OrElse ok Is Nothing Then Return False
            ' First into the file's folder: Mono's Open refuses (with a message box no tick can
            ' answer) while the dialog shows a folder that is gone, such as the last one used.
            If Directory.Exists(Path.GetDirectoryName(FileName)) Then
                box.Text = Path.GetDirectoryName(FileName)
                ok.PerformClick()
            End If
            box.Text = FileName
            ok.PerformClick()
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            wt_Timer.Stop()
            wt_Timer.Dispose()
            ' A dialog shown by ShowDialog is only hidden when it closes; left to the finalizer,
            ' Mono's Form.Dispose touches its (by then finalized) owner at unload and fails.
            For Each frm As Form In wo_Handled
                frm.Dispose()
            Next
        End Sub
    End Class

End Module
