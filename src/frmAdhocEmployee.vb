''' <summary>
''' Lets the user pick one active employee from a combo box and writes the choice into a DataTable
''' owned by the caller, either as a new row or over an existing one. The caller sets
''' odt_EmployeeName before the form loads and may set StaticID to choose the row to edit, where
''' zero means a new row. On load the combo is filled from the Employee table and, for an edit,
''' preset from the row found by StaticID. Save routes to wp_Add or wp_Edit, and each closes the
''' form only when its change succeeds.
''' </summary>
Public Class frmAdhocEmployee
    Implements ITransaction

    ''' <summary>
    ''' The caller's table, changed in place; Rows.Find needs it to have a primary key, otherwise
    ''' Find throws and the message box shows the error.
    ''' </summary>
    Private odt_Employee As DataTable
    ''' <summary>
    ''' Key of the row being edited; zero selects add mode in btnSave_Click and skips wp_Retrieve on
    ''' load.
    ''' </summary>
    Private wl_AdhocEmployeeID As Long

    Public Property StaticID() As Long
        Get

            Return wl_AdhocEmployeeID

        End Get
        Set(ByVal value As Long)

            wl_AdhocEmployeeID = value

        End Set
    End Property

    Public Property odt_EmployeeName() As DataTable

        Get
            Return odt_Employee
        End Get
        Set(ByVal value As DataTable)
            odt_Employee = value
        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow
        odr_Row = odt_Employee.NewRow()
        Try

            odr_Row("empID") = cboTeam.SelectedValue
            odr_Row("empName") = cboTeam.Text

            odt_Employee.Rows.Add(odr_Row)
            ' Close comes after Rows.Add, so if Add throws, for example on a duplicate key, the
            ' form stays open after the message.
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        Finally
            odr_Row = Nothing

        End Try

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim olng_Index As Long
        Dim odr_Row As DataRow


        Try
            ' Find returns Nothing when no row has this key; IndexOf then gives -1 and Rows(-1)
            ' throws, so the Catch runs and the form stays open.
            odr_Row = odt_Employee.Rows.Find(wl_AdhocEmployeeID)

            olng_Index = odt_Employee.Rows.IndexOf(odr_Row)

            ' Both columns are overwritten on the existing row, so its key value can change to the
            ' newly chosen employee's ID.
            odt_Employee.Rows(olng_Index)("empID") = cboTeam.SelectedValue
            odt_Employee.Rows(olng_Index)("empName") = cboTeam.Text

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Dim os_SQL As String

        Try

            ' Lists only active employees, sorted by name; ClsValueParser.BooleanValue(True)
            ' supplies the true value written into the SQL text.
            os_SQL = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(os_SQL)
            cboTeam.DisplayMember = "empName"
            cboTeam.ValueMember = "empID"
            ' Stepping to index 0 and then -1 leaves nothing selected, so a new entry needs an
            ' explicit pick before Save accepts it.
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try


    End Sub


    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim odr_Row As DataRow
        Try

            ' A missing key makes Find return Nothing, so the next line throws and the error is
            ' reported.
            odr_Row = odt_Employee.Rows.Find(wl_AdhocEmployeeID)

            cboTeam.SelectedValue = odr_Row("empID")

            odr_Row = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub frmAdhocEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.Cursor = Cursors.WaitCursor

            btnAddEmployee.Visible = False
            btnEmployeeRefresh.Visible = False
            Call wp_Fill()

            ' wp_Fill runs first so the combo already holds the items whose value wp_Retrieve
            ' selects.
            If wl_AdhocEmployeeID > 0 Then
                Call wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        Finally

            Me.Cursor = Cursors.Arrow

        End Try
    End Sub

    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click

        Try

            ' The form closes before the employee form is opened or focused, so any unsaved pick
            ' here is lost.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()

                ' ObjFrmEmployee holds a single shared employee form; a new one is created under
                ' the main MDI window only when none is held.
                If IsNothing(ObjectForm.ObjFrmEmployee) Then
                    ObjectForm.ObjFrmEmployee = New frmEmployee
                    ObjectForm.ObjFrmEmployee.MdiParent = BasCommon.ow_Main
                    ObjectForm.ObjFrmEmployee.Show()
                Else
                    ObjectForm.ObjFrmEmployee.Focus()
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnEmployeeRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployeeRefresh.Click
        Try

            Dim os_SQL As String

            os_SQL = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName asc"
            ' Repeats the query and selection reset of wp_Fill to reload the list.
            cboTeam.DataSource = clsDataStore.Access.FillStatement(os_SQL)
            cboTeam.DisplayMember = "empName"
            cboTeam.ValueMember = "empID"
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
            ' With no selection neither path runs; the error provider marks the combo and the form
            ' stays open.
            If Not IsNothing(cboTeam.SelectedValue) Then
                If wl_AdhocEmployeeID = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            Else
                errProvider.SetError(cboTeam, "Please select an Employee Name")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try

            Dim os_SQL As String
            Dim ob_Result As Boolean

            os_SQL = "SELECT prCanView " & _
                    "FROM ProfileRights " & _
                    "WHERE modID = " & enumModule.Employee & " " & _
                    "AND profID = " & ObjectForm.gl_ProfileID

            ' The prCanView value for the employee module and the current profile decides whether
            ' the add-employee button is enabled.
            ob_Result = clsDataStore.Access.GetSingleValue(os_SQL)

            If ob_Result = True Then
                btnAddEmployee.Enabled = True
            Else
                btnAddEmployee.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            Me.TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
