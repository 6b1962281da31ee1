' Shared setup the tests call: EQMS.ini beside the test assembly pointing at the SQL Server
' stand-in (127.0.0.1,14333, database EQMS, edition 4 Enterprise), and a sign-in as the seeded
' administrator (src/DB/EQMS.sql, Employee 1: admin / admin) through frmLogin's own OK handler.
' The licence stand-in refuses, so the sign-in ends at the expiry notice (frmAMCExpired, I Agree
' disabled); tests begin behind it, at the route its I Agree takes (OpenBehindNotice).
' Forms belong to the thread that made them: sign in, open and test on one STA thread
' (RunOnUiThread); ow_Main and the default instances are that thread's. Below them, the helpers
' the test classes share to open screens from the menus, press their buttons and read rows.
Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabControl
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
    ''' Writes the INI (for Edition), opens frmLogin, types the login (the administrator's unless
    ''' given) and presses OK. Returns the licence notice the sign-in opened; throws when the
    ''' sign-in did not go through.
    ''' </summary>
    Public Function SignIn(Optional ByVal Edition As Integer = 4, Optional ByVal Login As String = AdminLoginID, Optional ByVal Password As String = AdminPassword) As Form
        WriteIni(Edition)
        Using dlg As New DialogAnswerer
            Dim f As New frmLogin
            f.Show()
            Application.DoEvents()
            f.txtLoginID.Text = Login
            f.txtPassword.Text = Password
            f.btnOK.PerformClick()
            Application.DoEvents()
            If Notice() Is Nothing Then Throw New Exception("sign-in failed: " & String.Join(" / ", dlg.Seen))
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
    ''' for Edition (as Login if given) and takes the notice's I Agree route with a follow-up type in UsrChild, so the
    ''' route ends at the edition's main window, which is returned.
    ''' </summary>
    Public Function OpenMainWindow(Optional ByVal Edition As Integer = 4, Optional ByVal Login As String = AdminLoginID, Optional ByVal Password As String = AdminPassword) As Form
        Forget()
        If TypeOf BasCommon.ObjFrmAdmin Is Form AndAlso CType(BasCommon.ObjFrmAdmin, Form).IsDisposed Then BasCommon.ObjFrmAdmin = Nothing
        BasCommon.gs_SessionID = ""
        wf_ExecuteStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", 4, "TS Call", 1)
        Try
            Using dlg As New DialogAnswerer
                OpenBehindNotice(SignIn(Edition, Login, Password))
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

    ''' <summary>Closes every window and forgets the disposed screens ObjectForm still holds.</summary>
    Public Sub Forget()
        CloseForms()
        For Each fi As FieldInfo In GetType(ObjectForm).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If TypeOf fi.GetValue(Nothing) Is Form AndAlso CType(fi.GetValue(Nothing), Form).IsDisposed Then fi.SetValue(Nothing, Nothing)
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

    ''' <summary>A unique stamp for the names of the rows a test makes.</summary>
    Public Function Stamp() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>The first value of the query's first row.</summary>
    Public Function Scalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Return wf_FillStatement(Sql, Values).Rows(0)(0)
    End Function

    ''' <summary>Runs the INSERT; returns the table's highest Key, the new row's.</summary>
    Public Function NewID(ByVal Table As String, ByVal Key As String, ByVal Sql As String, ByVal ParamArray Values() As Object) As Long
        wf_ExecuteStatement(Sql, Values)
        Return CLng(wf_FillStatement("SELECT MAX(" & Key & ") FROM " & Table).Rows(0)(0))
    End Function

    ''' <summary>Runs the INSERT through the program's data layer; returns the new row's key.</summary>
    Public Function Insert(ByVal Sql As String) As Long
        Return clsDataStore.Access.InsertStatement(Sql)
    End Function

    ''' <summary>Clicks the main window's menu item (offered: available and enabled) and returns the screen it opened.</summary>
    Public Function Open(Of T As Form)(ByVal Main As Form, ByVal Item As String) As T
        Dim mi As ToolStripMenuItem = Menu(Main.MainMenuStrip.Items, Item)
        Assert.NotNull(mi)
        Assert.True(mi.Available AndAlso mi.Enabled, Item & " is not offered")
        mi.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Function Menu(ByVal Items As ToolStripItemCollection, ByVal Name As String) As ToolStripMenuItem
        For Each mi As ToolStripMenuItem In Items.OfType(Of ToolStripMenuItem)()
            If mi.Name = Name Then Return mi
            Dim found As ToolStripMenuItem = Menu(mi.DropDownItems, Name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>A control (a WithEvents property) or a plain field of the screen, by name.</summary>
    Public Function Field(ByVal F As Object, ByVal Name As String) As Object
        Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase
        Dim pi As PropertyInfo = F.GetType().GetProperty(Name, Flags)
        If pi IsNot Nothing Then Return pi.GetValue(F, Nothing)
        Return F.GetType().GetField(Name, Flags).GetValue(F)
    End Function

    Public Function Find(ByVal F As Form, ByVal Name As String) As Control
        Dim found() As Control = F.Controls.Find(Name, True)
        Assert.True(found.Length > 0, "control " & Name & " not found")
        Return found(0)
    End Function

    Public Function Box(ByVal F As Form, ByVal Name As String) As TextBox
        Return CType(Find(F, Name), TextBox)
    End Function

    Public Function Combo(ByVal F As Form, ByVal Name As String) As ComboBox
        Return CType(Find(F, Name), ComboBox)
    End Function

    ''' <summary>Selects the list item whose value is ID.</summary>
    Public Sub PickValue(ByVal Cbo As ComboBox, ByVal ID As Long)
        For i As Integer = 0 To Cbo.Items.Count - 1
            If CLng(CType(Cbo.Items(i), DataRowView)(Cbo.ValueMember)) = ID Then
                Cbo.SelectedIndex = i
                Application.DoEvents()
                Return
            End If
        Next
        Throw New Exception("value " & ID & " not in " & Cbo.Name)
    End Sub

    ''' <summary>
    ''' Presses a screen's button as the user would: a toolbar button, or a button whose tab is
    ''' first brought to the front (a button on a hidden tab page cannot be clicked).
    ''' </summary>
    Public Sub Press(ByVal F As Form, ByVal Name As String)
        Dim c As Object = Field(F, Name)
        If TypeOf c Is ToolStripItem Then
            Press(CType(c, ToolStripItem))
        Else
            Dim b As Button = CType(c, Button)
            ShowTabOf(b)
            b.PerformClick()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>Clicks a toolbar button as the user would.</summary>
    Public Sub Press(ByVal Item As ToolStripItem)
        Assert.True(Item.Enabled, Item.Name & " is disabled")
        Item.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the control as the user gets to it: its tab page brought to the front, its collapsed
    ''' group box (the Search box) expanded.
    ''' </summary>
    Public Sub ShowTabOf(ByVal C As Control)
        Dim p As Control = C.Parent
        While p IsNot Nothing
            Dim tabs As UltraTabControl = TryCast(p.Parent, UltraTabControl)
            If tabs IsNot Nothing Then
                For Each t As UltraTab In tabs.Tabs
                    If t.TabPage Is p Then t.Selected = True
                Next
            End If
            If TypeOf p Is Infragistics.Win.Misc.UltraExpandableGroupBox Then CType(p, Infragistics.Win.Misc.UltraExpandableGroupBox).Expanded = True
            p = p.Parent
        End While
        Application.DoEvents()
    End Sub

    ''' <summary>Runs one of the object's own event handlers with the arguments given.</summary>
    Public Sub Invoke(ByVal Target As Object, ByVal Handler As String, ByVal ParamArray Args() As Object)
        Target.GetType().GetMethod(Handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
        Application.DoEvents()
    End Sub

    ''' <summary>Makes the row current at its first visible cell.</summary>
    Public Sub CurrentRow(ByVal Grid As DataGridView, ByVal Index As Integer)
        Grid.CurrentCell = Grid.Rows(Index).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
    End Sub

    ''' <summary>Makes the grid row whose column 0 holds the id current and runs the form's CellClick handler.</summary>
    Public Sub ClickRow(ByVal F As Form, ByVal Grid As DataGridView, ByVal Handler As String, ByVal ID As Integer)
        For Each row As DataGridViewRow In Grid.Rows
            If CLng(row.Cells(0).Value) = ID Then
                CurrentRow(Grid, row.Index)
                Invoke(F, Handler, Grid, New DataGridViewCellEventArgs(1, row.Index))
                Return
            End If
        Next
        Throw New Exception("row " & ID & " not in " & Grid.Name)
    End Sub

    Public Function SaveSettings() As DataTable
        Return wf_FillStatement("SELECT sspID, sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild")
    End Function

    Public Sub RestoreSettings(ByVal Saved As DataTable)
        For Each row As DataRow In Saved.Rows
            wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscYesNo2 = ?, sscYesNo3 = ?, sscText1 = ?, sscText2 = ?, sscText3 = ?, sscText4 = ? WHERE sspID = ?",
                                row("sscYesNo1"), row("sscYesNo2"), row("sscYesNo3"), row("sscText1"), row("sscText2"), row("sscText3"), row("sscText4"), row("sspID"))
        Next
    End Sub

    ''' <summary>The FTP site tests/run.sh starts.</summary>
    Public Const FtpSite As String = "ftp://127.0.0.1:2121"

    Public Function FtpRequest(ByVal Url As String, ByVal Method As String) As Net.FtpWebResponse
        Dim req As Net.FtpWebRequest = CType(Net.WebRequest.Create(FtpSite & Url), Net.FtpWebRequest)
        req.Credentials = New Net.NetworkCredential("eqms", "eqms")
        req.Method = Method
        Return CType(req.GetResponse(), Net.FtpWebResponse)
    End Function

    Public Function FtpExists(ByVal Url As String) As Boolean
        Try
            FtpRequest(Url, Net.WebRequestMethods.Ftp.ListDirectory).Close()
            Return True
        Catch ex As Net.WebException
            Return False
        End Try
    End Function

    ''' <summary>The next T the screen shows with ShowDialog is filled and closed by Body.</summary>
    Public Sub Drive(Of T As Form)(ByVal Dlg As DialogAnswerer, ByVal Body As Action(Of T))
        Dlg.Handlers(GetType(T)) = Sub(f) Body(CType(f, T))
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
