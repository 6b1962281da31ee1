' Lets the user pick one active employee from a combo box and writes that choice into a
' team-member DataTable that the caller passes in. Before showing the form, the caller sets the
' table through odt_TeamMembers and, when editing an existing row, its key through StaticID. On
' load, the combo is filled, and a positive key preselects that row's employee. Save adds a row
' when the key is zero and updates the found row otherwise, then closes the form, so results reach
' the caller only through the shared table. Errors are shown in message boxes rather than passed
' up.
Option Explicit On

Imports System.ComponentModel
Imports System.Windows.Forms
Imports EQMS.clsDataStore

Public Class FrmTeamMember
    Implements ITransaction

    ''' <summary>
    ''' Holds the caller's table by reference, so rows added or changed here appear in the caller's
    ''' object.
    ''' </summary>
    Private odt_Team As DataTable
    ''' <summary>
    ''' Zero means a new member; the Load handler and btnSave_Click branch on this value.
    ''' </summary>
    Private wl_TMemberID As Long

    Public Property StaticID() As Long
        Get
            Return wl_TMemberID
        End Get
        Set(ByVal value As Long)
            wl_TMemberID = value
        End Set
    End Property

    Public Property odt_TeamMembers() As DataTable
        Get
            Return odt_Team
        End Get
        Set(ByVal Value As DataTable)
            odt_Team = Value

        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim lo_Row As DataRow

        ' NewRow only gives a detached row with the table's columns; Rows.Add below attaches it.
        lo_Row = odt_Team.NewRow

        Try
            ' SelectedValue is the empID because wp_Fill sets ValueMember to empID; Text is the
            ' displayed name.
            lo_Row.Item("empID") = cboTeamMember.SelectedValue
            lo_Row.Item("empName") = cboTeamMember.Text

            odt_Team.Rows.Add(lo_Row)

            Me.Close()
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lo_Row = Nothing
        End Try
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_TMemberIndex As Long
        Dim lo_Row As DataRow

        Try
            ' Rows.Find searches by the table's primary key, so the table must have one, or the
            ' call throws and the message box appears.
            lo_Row = odt_Team.Rows.Find(wl_TMemberID)
            ll_TMemberIndex = odt_Team.Rows.IndexOf(lo_Row)

            ' Both columns are overwritten, so an existing row can be moved to a different
            ' employee.
            odt_Team.Rows(CInt(ll_TMemberIndex)).Item("empID") = cboTeamMember.SelectedValue
            odt_Team.Rows(CInt(ll_TMemberIndex)).Item("empName") = cboTeamMember.Text

            Me.Close()
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' Fill Employee Name
            ls_SQL = " SELECT empID, empName " & _
                     "FROM Employee " & _
                     "WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & _
                     " ORDER BY empName"


            ' The data source is bound first; after DisplayMember and ValueMember are set,
            ' SelectedValue returns empID.
            cboTeamMember.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboTeamMember.DisplayMember = "empName"
            cboTeamMember.ValueMember = "empID"
            If cboTeamMember.Items.Count > 0 Then
                ' Undoes the automatic selection of the first item, so SelectedValue stays Nothing
                ' until the user picks an employee or wp_Retrieve sets one, which the check in
                ' btnSave_Click relies on.
                cboTeamMember.SelectedIndex = -1
            End If

        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim lo_Row As DataRow

        Try
            lo_Row = odt_Team.Rows.Find(wl_TMemberID)

            ' Setting SelectedValue selects the combo item whose empID matches the stored row.
            cboTeamMember.SelectedValue = lo_Row.Item("empID")
            lo_Row = Nothing

        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub FrmTeamMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The list is filled before wp_Retrieve runs because preselecting needs the combo
            ' items to exist.
            wp_Fill()

            If wl_TMemberID > 0 Then
                wp_Retrieve()
            End If
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


    Private Sub FrmTeamMember_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub cboTeamMember_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamMember.SelectedIndexChanged
        Try
            ' Clears the error that btnSave_Click sets, once the user changes the choice.
            errProvider.SetError(cboTeamMember, "")
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' With nothing selected, only the error icon is shown and the form stays open;
            ' otherwise a zero key adds a row and any other key edits one.
            If Not IsNothing(cboTeamMember.SelectedValue) Then
                If wl_TMemberID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            Else
                errProvider.SetError(cboTeamMember, "Please select the Employee Name")
            End If

        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    Private Sub btnAddEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click

        Try
            Dim ans As Boolean
            ans = MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK
            If ans = True Then
                ' Closes this form, then opens the single frmEmployee instance held in ObjectForm,
                ' or focuses it if it already exists.
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmEmployee) = True Then
                    ObjectForm.ObjFrmEmployee = New frmEmployee
                    ObjectForm.ObjFrmEmployee.MdiParent = ow_Main
                    ObjectForm.ObjFrmEmployee.Show()
                Else
                    ObjectForm.ObjFrmEmployee.Focus()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    Private Sub btnRefreshEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Reloads the list so employees added elsewhere appear; wp_Fill also resets the
            ' selection to none.
            wp_Fill()
            cboTeamMember.Focus()

        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetBackColor()
        Try
            ' Applies the shared gc_BackColor to both the form and its toolstrip.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch lo_ex As Exception
            MsgBox(lo_ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
