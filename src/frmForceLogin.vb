''' <summary>
''' Lists the employees whose UsrSessionID is not blank, lets the user tick a log-out box for each,
''' and on save blanks the session ID of every ticked employee. Loading checks rights, then builds a
''' local DataTable with an auto-increment key, employee id, name and log-out flag. It binds that
''' table to grdforcelogin, styles the grid columns by position, and loads the rows from Employee.
''' Saving goes through wp_Edit, which updates each ticked row and then clears and refills the
''' table, so freed employees drop out of the list.
''' </summary>
Public Class frmForceLogin
    Implements IMaster

    ''' <summary>
    ''' Shared by wp_datatable, which replaces it, and by wp_Fill, wp_Edit and the grid click
    ''' handler, which all work on the same instance bound to the grid.
    ''' </summary>
    Dim odt_ForceLogin As New DataTable

    ''' <summary>
    ''' Set by wf_CheckModuleRights. Of the three flags, only bw_Add is read in this class, where it
    ''' enables saving.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean

    ''' <summary>
    ''' Holds the FLStaticID key of the grid row last clicked.
    ''' </summary>
    Dim wl_staticID As Long

    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function 'Function - wf_IsValid

    Public Sub wp_Add() Implements IMaster.wp_Add

    End Sub 'Sub - Add

    Public Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub 'Sub - Clear

    Public Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub 'Sub - Delete

    Public Sub wp_Edit() Implements IMaster.wp_Edit

        Dim as_sql As String

        Try

            For Each ldr_row As DataRow In odt_ForceLogin.Rows

                ' Islogout defaults to False, so a row counts here only if the user ticked its box
                ' in the grid.
                If ldr_row.Item("Islogout") = True Then
                    ' CLng forces the id to a number before it is joined into the SQL. Setting
                    ' UsrSessionID to '' makes wp_Fill's filter leave this employee out on the
                    ' next load.
                    as_sql = "UPDATE Employee Set UsrSessionID = '' Where empId = " & CLng(ldr_row.Item("empId"))
                    clsDataStore.Access.UpdateStatement(as_sql)
                End If
            Next

            ' Clear drops the rows but keeps the columns and primary key, so wp_Fill can load
            ' straight back into the same table.
            odt_ForceLogin.Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub 'Sub - Edit

    Public Sub wp_Fill() Implements IMaster.wp_Fill

        Dim as_select As String

        Try

            ' Only empId and empName are selected. FLStaticID and Islogout are left to the
            ' auto-increment and the False default set in wp_datatable.
            as_select = "SELECT empId,empName From Employee Where UsrSessionID<>''"
            clsDataStore.Access.FillStatement(as_select, odt_ForceLogin)

            grdforcelogin.DataSource = odt_ForceLogin

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub 'Sub - Fill

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub 'Sub - Retrieve


    Private Sub frmForceLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The order matters: the table must be built and bound before wp_addtablestyle styles
            ' grid columns 0 to 3 by index, and only then is data loaded.
            wp_CheckRightsOnLoad()
            wp_datatable()
            wp_addtablestyle()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try

            ' When gl_ProfileID is -1 the rights check is skipped, and tsbSave keeps whatever
            ' enabled state it already had.
            If gl_ProfileID <> -1 Then

                wf_CheckModuleRights(2, bw_Add, bw_Modify, bw_Delete)
                tsbSave.Enabled = bw_Add

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub 'Sub - CheckRightsOnLoad

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_datatable()
        Try
            ' A fresh table is made on each call, so the grid must be rebound to it, which
            ' wp_fillloginUser does.
            odt_ForceLogin = New DataTable
            With odt_ForceLogin
                .Columns.Add.ColumnName = "FLStaticID"
                .Columns("FLStaticID").DataType = GetType(Long)
                ' The primary key on FLStaticID is what lets Rows.Find look up a row in the grid
                ' click handler.
                .PrimaryKey = New DataColumn() {.Columns("FLStaticID")}
                .Columns("FLStaticID").AutoIncrement = True
                .Columns("FLStaticID").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "empId"
                .Columns("empId").DataType = GetType(Long)
                .Columns("empId").DefaultValue = 0

                .Columns.Add.ColumnName = "empName"
                .Columns("empName").DataType = GetType(String)
                .Columns("empName").DefaultValue = ""

                .Columns.Add.ColumnName = "Islogout"
                .Columns("Islogout").DataType = GetType(Boolean)
                .Columns("Islogout").DefaultValue = False

                wp_fillloginUser()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub



    Private Sub wp_fillloginUser()
        Try
            grdforcelogin.DataSource = odt_ForceLogin
        Catch ex As Exception
        End Try
    End Sub

    Private Sub wp_addtablestyle()
        Try

            With grdforcelogin

                ' These hide the key and empId columns, which are table columns 0 and 1 in the
                ' order added by wp_datatable.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "User Name"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(3).HeaderText = "Log out"
                .Columns(3).Width = 70
                .Columns(3).Resizable = DataGridViewTriState.True
                ' The log-out column is the only editable one, so a user can change nothing but
                ' the tick.
                .Columns(3).ReadOnly = False
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdforcelogin_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdforcelogin.CellContentClick
        Try
            If grdforcelogin.Rows.Count > 0 Then

                Button1.Focus() 'to focus the hidden button()

                ' The FLStaticID of the current grid row is used to find the matching DataRow by
                ' key and then that row's position in the table.
                wl_staticID = grdforcelogin.Item("FLStaticID", grdforcelogin.CurrentRow.Index).Value

                Dim ldtr_rows As DataRow
                Dim wl_rowIndex As Long

                ldtr_rows = odt_ForceLogin.Rows.Find(wl_staticID)

                wl_rowIndex = odt_ForceLogin.Rows.IndexOf(ldtr_rows)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub ugbDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ugbDetails.Click

    End Sub
End Class
