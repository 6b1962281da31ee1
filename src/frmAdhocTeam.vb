''' <summary>
''' Lets the user pick one team from the Team table and writes it into a DataTable that the calling
''' code supplies through odt_TeamName. The caller must set that table, and StaticID when a row is
''' being changed, before the form loads. Load checks the user's rights, fills the combo box and,
''' when StaticID is above zero, selects the team already held in that row. Save adds a new row when
''' StaticID is 0 and otherwise overwrites the row whose key equals StaticID, then closes the form.
''' The shared table is the only way a result reaches the caller.
''' </summary>
Public Class frmAdhocTeam
    Implements ITransaction

    Private odt_Team As DataTable
    Private wl_AdhocTeamID As Long

    ''' <summary>
    ''' Key of the row in the shared table being edited, where 0 means a new row is added. For
    ''' example, 5 makes Load preselect row 5's team and makes Save overwrite row 5.
    ''' </summary>
    Public Property StaticID() As Long
        Get
            Return wl_AdhocTeamID
        End Get
        Set(ByVal value As Long)
            wl_AdhocTeamID = value
        End Set
    End Property

    Public Property odt_TeamName() As DataTable
        Get
            Return odt_Team
        End Get
        Set(ByVal value As DataTable)
            odt_Team = value
        End Set
    End Property

    Public Sub wp_Add() Implements EQMS.ITransaction.wp_Add
        Dim odr_Row As DataRow

        ' NewRow takes its columns from the caller's table, so that table must already have tID
        ' and tName columns.
        odr_Row = odt_Team.NewRow
        Try
            odr_Row.Item("tID") = cboTeam.SelectedValue
            ' tID stores the bound key, and tName stores the text shown in the combo box.
            odr_Row.Item("tName") = cboTeam.Text
            odt_Team.Rows.Add(odr_Row)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Public Sub wp_Clear() Implements EQMS.ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements EQMS.ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements EQMS.ITransaction.wp_Edit

        Try
            Dim odr_Edit As DataRow
            Dim wl_RowIndex As Long

            ' Rows.Find needs a primary key on the caller's table. If no row matches, the row is
            ' Nothing, IndexOf gives -1, Rows(-1) throws, and the Catch shows the message with the
            ' form still open.
            odr_Edit = odt_Team.Rows.Find(wl_AdhocTeamID)
            wl_RowIndex = odt_Team.Rows.IndexOf(odr_Edit)

            odt_Team.Rows(wl_RowIndex).Item("tID") = cboTeam.SelectedValue
            odt_Team.Rows(wl_RowIndex).Item("tName") = cboTeam.Text

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Public Sub wp_Fill() Implements EQMS.ITransaction.wp_Fill
        Dim ls_SQL As String

        Try
            ls_SQL = " SELECT tID, tName FROM Team ORDER BY tName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboTeam.DisplayMember = "tName"
            cboTeam.ValueMember = "tID"

            ' Selecting index 0 and then -1 leaves the combo box with no choice. SelectedValue
            ' stays Nothing, so Save refuses until the user picks a team.
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Public Sub wp_Retrieve() Implements EQMS.ITransaction.wp_Retrieve
        Try
            Dim odr_Retrieve As DataRow

            ' Also needs a primary key on the caller's table. A missing row makes Item throw, and
            ' the Catch reports it.
            odr_Retrieve = odt_Team.Rows.Find(wl_AdhocTeamID)
            cboTeam.SelectedValue = odr_Retrieve.Item("tID")
            odr_Retrieve = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmAdhocTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor
            Call wp_CheckRightsOnLoad()
            Call wp_Fill()
            ' wp_Retrieve runs after wp_Fill because setting SelectedValue only works once the
            ' combo box is bound to the team list.
            If wl_AdhocTeamID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Try
            If MessageBox.Show("This will close the current form?", _
                 "About to Close", _
                 MessageBoxButtons.OKCancel, _
                 MessageBoxIcon.Question) = DialogResult.OK Then

                ' This form closes before the team form opens, so the choice made here is lost.
                Me.Close()

                If IsNothing(ObjFrmTeam) Then
                    ObjFrmTeam = New frmTeam
                    ObjFrmTeam.MdiParent = ow_Main
                    ObjFrmTeam.Show()
                Else
                    ObjFrmTeam.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the combo box to the Team table, as wp_Fill does, so new teams appear without
    ''' reopening the form. The selection is cleared again.
    ''' </summary>
    Private Sub btnTeamRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamRefresh.Click
        Dim ls_SQL As String

        Try
            ls_SQL = " SELECT tID, tName FROM Team ORDER BY tName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboTeam.DisplayMember = "tName"
            cboTeam.ValueMember = "tID"

            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try
            ' Nothing here means no team is chosen, so the error provider marks the combo box and
            ' the table is left unchanged.
            If Not IsNothing(cboTeam.SelectedValue) Then
                If wl_AdhocTeamID = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            Else
                errProvider.SetError(cboTeam, "Please select the Team Name")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    'Check rights for Team on form load
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_SQL As String
        Dim lb_IsViewEnabled As Boolean
        Try
            ' Reads the view flag for the current global profile. GetSingleValue's result becomes
            ' a Boolean, and True enables the Add Team button.
            ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 3 & " AND profID = " & gl_ProfileID
            lb_IsViewEnabled = clsDataStore.Access.GetSingleValue(ls_SQL)
            If lb_IsViewEnabled = True Then
                btnAddTeam.Enabled = True
            Else
                btnAddTeam.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    'Colors for applications component
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
