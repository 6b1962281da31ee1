' The form edits a list of terms and conditions held in a DataTable that the caller hands in
' through dt_QTermsCondition, and shows that table in grdTerms by binding. Clicking a grid row
' copies its text and key into the textbox and wl_QTStaticID; Save then edits that row by primary
' key, or adds a new row when the key is 0. Delete marks the row's IsDeleted column and leaves the
' row in the table. Terms can also be written to, and read back from, a .tac text file in which a
' header line marks where the terms begin.
Imports System.IO.File
Imports System.IO
Public Class frmQuotationTerms
    Implements ITransaction

    ''' <summary>
    ''' Key of the row being edited, with 0 meaning a new entry. Cell click sets it; wp_Clear, New
    ''' and form closing reset it; Save reads it to choose between add and edit.
    ''' </summary>
    Private wl_QTStaticID As Int64
    ''' <summary>
    ''' Holds the caller's table itself, so every add, edit, delete flag and upload made here
    ''' changes the object the caller passed in.
    ''' </summary>
    Private dt_Qterms As DataTable

#Region "Properties"
    Public Property StaticID() As Int64
        Get
            Return wl_QTStaticID
        End Get
        Set(ByVal value As Int64)
            wl_QTStaticID = value
        End Set
    End Property
    Public Property dt_QTermsCondition() As DataTable
        Get
            Return dt_Qterms
        End Get
        Set(ByVal value As DataTable)
            dt_Qterms = value
        End Set
    End Property
#End Region

#Region "Transaction Functions"
    ''' <summary>
    ''' Fails only for an empty textbox, showing the error and moving focus there. Text made only of
    ''' spaces passes, because the check compares with "".
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If txtTermsCondition.Text = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtTermsCondition, "Please enter Terms and Conditions.")
                txtTermsCondition.Focus()
            Else
                errProvider.SetError(txtTermsCondition, "")
            End If
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message,MsgBoxStyle.Critical,"EQMS")
        End Try
    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
        ' The row is created before the Try block, so a table that was never set throws here and
        ' the error reaches btnSave_Click's handler instead of this one.
        Dim dr_QuotationTerms As DataRow = dt_Qterms.NewRow
        Try
            ' Only QTTerms is set; every other column keeps the table's default value.
            dr_QuotationTerms("QTTerms") = txtTermsCondition.Text
            dt_Qterms.Rows.Add(dr_QuotationTerms)
            ' Clearing resets the key to 0, so the next Save adds another row unless a grid row is
            ' clicked first.
            wp_Clear()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
        Finally
            dr_QuotationTerms = Nothing
        End Try

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        txtTermsCondition.Text = ""
        errProvider.SetError(txtTermsCondition, "")
        wl_QTStaticID = 0
    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim dr_QuotationTerms As DataRow
        Dim ll_RowNumber As Int64
        Try
            ' Rows.Find works only when the table has a primary key. If no row has this key,
            ' IndexOf gives -1, the indexer throws, the message box shows the error, and the
            ' textbox is not cleared.
            dr_QuotationTerms = dt_Qterms.Rows.Find(wl_QTStaticID)
            ll_RowNumber = dt_Qterms.Rows.IndexOf(dr_QuotationTerms)
            dt_Qterms.Rows(ll_RowNumber)("QTTerms") = txtTermsCondition.Text

            ' The key returns to 0 here, so saving again without clicking a row adds a new term
            ' instead of editing this one.
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Edit()")
        End Try
    End Sub

    ''' <summary>
    ''' The same table object is bound each time, so rows added or flagged elsewhere appear through
    ''' the binding.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            grdTerms.DataSource = dt_Qterms
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Fill()")
        End Try
    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region


    ''' <summary>
    ''' Added button save if we select existing data from the grid and click save will edit type of query
    ''' If add new data on textcondition-click save will save new type query
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                ' Example: after clicking a row whose QTStaticID is 7, the key is 7 and Save edits
                ' that row; after New, Clear or any finished save, the key is 0 and Save adds a
                ' row.
                If wl_QTStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message + "btnSave_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Added btn New click clear textcondition and id on new data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Repeats what wp_Clear does.
            txtTermsCondition.Text = ""
            errProvider.SetError(txtTermsCondition, "")
            wl_QTStaticID = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnNew_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Added btn Delete set isdelete is true
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim ll_ID As Int64
            ' With no rows, CurrentRow would be Nothing, so the check stops before the cell lookup
            ' below.
            If grdTerms.RowCount = 0 Then
                MsgBox(" Please select a record to delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ll_ID = grdTerms.CurrentRow.Cells("QTStaticID").Value
            ' The row is only flagged through IsDeleted and is not removed from the table.
            dt_Qterms.Rows.Find(ll_ID).Item("IsDeleted") = True
            ' Clearing puts the key back to 0, so the flagged row cannot be edited by the next
            ' Save.
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnDelete_Click()")
        End Try
    End Sub


    ''' <summary>
    ''' Form Load wp_Fill() method and set icon 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmQuotationTerms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Binding has to come first, because wp_AddTableStyles sets grid columns by index and
            ' those columns exist only once the table is bound.
            wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' On close form we need to set wl_QTStaticID = 0 and ObjectForm.ObjFrmQuotaitionTermsCondition = Nothing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmQuotationTerms_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_QTStaticID = 0
            ' Clears the reference ObjectForm keeps to this form as it closes.
            ObjectForm.ObjFrmQuotaitionTermsCondition = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmQuotationTerms_Closing()")
        End Try

    End Sub
    ''' <summary>
    ''' Just added grid cell click get value textCondition
    ''' if we click set txtTermsCondition text selected row text "QTTerms" and also set wl_QTStaticID
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdTerms_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTerms.CellClick
        Try
            If grdTerms.RowCount = 0 Then
                MsgBox(" Please Select A record To Edit", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Key and text come from CurrentRow, and that is the row a later Save edits through
            ' wp_Edit.
            wl_QTStaticID = grdTerms.CurrentRow.Cells("QTStaticID").Value
            txtTermsCondition.Text = grdTerms.CurrentRow.Cells("QTTerms").Value

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "grdTerms_CellClick")
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    Private Sub bntSaveAsTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSaveAsTemplate.Click
        Try
            ' An empty grid writes no file and only flags the textbox.
            If Me.grdTerms.Rows.Count > 0 Then
                wp_SaveTemplate()
            Else
                errProvider.SetError(txtTermsCondition, "Please enter Terms and Conditions")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            wp_UploadFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar button does the same as btnUpload.
    ''' </summary>
    Private Sub tsbUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbUpload.Click
        Try
            wp_UploadFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsbSAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSAT.Click
        Try
            If Me.grdTerms.Rows.Count > 0 Then
                wp_SaveTemplate()
            Else
                errProvider.SetError(txtTermsCondition, "Please enter Terms and Conditions")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Added wp_AddTableStyles() to set Grid properties. Headertext name and Width, Visible or invisible 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles()
        Try
            With Me.grdTerms
                ' Columns 0 to 2 and 4 are hidden, leaving column 3 as the only visible one, the
                ' terms text. wp_SaveTemplate also reads column 3, so the table must keep its
                ' terms in that position.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Terms & Conditions"
                .Columns(3).Width = 370
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Added wp_SaveTemplate() to save the terms to a new file with extension .tac
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SaveTemplate()
        Dim sw As New SaveFileDialog
        Dim lc_strTempTermsCondition As String
        Dim lc_Path As String = String.Empty
        Dim lc_FilePath As String = String.Empty
        Dim lc_datasave() As String
        Try
            sw.Filter = "Terms & condition (*.tac)|*.tac"
            sw.ShowDialog()
            lc_FilePath = sw.FileName
            If lc_FilePath <> "" Then
                ' The ShowDialog result is not checked, so a cancelled dialog is caught only by the
                ' empty FileName. A file that exists is written over once the dialog's overwrite
                ' prompt is accepted.
                ReDim lc_datasave(0)
                ' wp_UploadFile ignores every line up to and including this header line.
                lc_datasave(0) = "<<Terms and Conditions>>"
                ' WriteAllLines creates or truncates the file and writes the header; each term is
                ' then appended on its own line. Example: terms "A" and "B" give the lines header,
                ' A, B.
                File.WriteAllLines(lc_FilePath, lc_datasave)
                For Each row As DataGridViewRow In grdTerms.Rows
                    ' Each grid row becomes exactly one line, so a term that contains line breaks
                    ' is read back by wp_UploadFile as several separate terms.
                    lc_strTempTermsCondition = row.Cells.Item(3).Value + Environment.NewLine
                    File.AppendAllText(lc_FilePath, lc_strTempTermsCondition)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Added Upload File Event
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_UploadFile()
        Dim op As New OpenFileDialog
        Dim count As Int32 = 0
        Dim blnChkFile As Boolean = False
        Dim lc_Folder As String
        Dim dr As DataRow
        Dim datastrarray() As String
        Dim datastr As String
        Try
            op.Filter = "Terms & condition(*.tac)|*.tac"
            op.ShowDialog()
            lc_Folder = op.FileName
            ' A cancelled dialog leaves FileName empty, so nothing is read.
            If lc_Folder <> "" Then
                If System.IO.File.Exists(lc_Folder) Then
                    datastrarray = File.ReadAllLines(lc_Folder)
                    For Each line As String In datastrarray
                        ' Once the header has been seen, the flag stays True for the rest of the
                        ' file.
                        If line = "<<Terms and Conditions>>" Then
                            blnChkFile = True
                        End If
                        ' Lines before the first header and every header line are skipped, and
                        ' each other line, including a blank one, becomes a row. Example: lines
                        ' "x", header, "A", "" add the rows "A" and "".
                        If blnChkFile = True And line <> "<<Terms and Conditions>>" Then
                            ' Uploaded rows are added after the existing rows, which stay as they
                            ' are, and only QTTerms is set on each new row.
                            dr = dt_Qterms.NewRow
                            dr("QTTerms") = line
                            dt_Qterms.Rows.Add(dr)
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the form and toolstrip to the shared background colour held in BasCommon.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
