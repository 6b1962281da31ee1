' A dialog that lets the user pick a new enquiry type from the active usrChild rows with usrpID
' 14, showing the name of the current type. The caller sets TypeID before the form loads, so Load
' can look up the current name. Save stores the chosen usrcID in TypeID and marks the edit. Any
' other way of closing resets TypeID to 0, so the caller reads 0 as "no change". Closing also
' clears the shared ObjectForm reference to this form.
Imports System.ComponentModel

Public Class frmChangeEnquiryType : Implements ITransaction

    ''' <summary>
    ''' Holds the current type ID on entry and the chosen ID after Save; it is reset to 0 when the
    ''' form closes without saving.
    ''' </summary>
    Dim ll_TypeId As Long
    ''' <summary>
    ''' Set only by Save; FormClosed checks it to decide whether ll_TypeId survives the close.
    ''' </summary>
    Dim lb_EditFlag As Boolean

    ''' <summary>
    ''' Read by the caller after the dialog closes to get the chosen type, or 0 if nothing was
    ''' saved.
    ''' </summary>
    Public Property TypeID() As Long
        Get
            TypeID = ll_TypeId
        End Get
        Set(ByVal value As Long)
            ll_TypeId = value
        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Dim ls_sql As String
        Dim ldt_result As New DataTable

        Try
            ' Lists the active usrChild rows with usrpID 14; the refresh button runs the same
            ' query.
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & 14 & "" & _
                      " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_sql, ldt_result)

            With cboEnquiryType
                ' Change Type
                .DataSource = ldt_result
                .DisplayMember = "usrcName"
                .ValueMember = "usrcID"
                ' Clears the selection after binding, so nothing is preselected and SelectedValue
                ' stays Nothing until the user picks an item, which Save checks for.
                If (.Items.Count > 0) Then
                    .SelectedValue = 0
                    .SelectedIndex = -1
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    Private Sub frmChangeEnquiryType_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Without a Save, the ID is zeroed so the caller sees no change.
            If lb_EditFlag = False Then
                ll_TypeId = 0
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmChangeEnquiryType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ls_sql As String
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_Fill()

            ' Depends on TypeID having been set before Show, because it looks up the current
            ' type's name by ll_TypeId.
            ls_sql = "SELECT usrcName FROM usrChild WHERE usrcID = " & ll_TypeId & "" & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            txtCurType.Text = clsDataStore.Access.GetSingleValue(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmChangeEnquiryType_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Releases the shared ObjectForm reference to this dialog when it closes.
            ObjectForm.ObjFrmChangeEnquiryType = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEnquiryType.Click

        Try

            ' Closing first runs FormClosed, which zeroes TypeID because no Save happened. The
            ' parameter form is then created as an MDI child of ow_Main, or the open one is
            ' reused.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()

                If IsNothing(ObjectForm.ObjFrmParameter) Then
                    ObjectForm.ObjFrmParameter = New frmParameter
                    ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                    ObjectForm.ObjFrmParameter.Show()
                    ' Set after Show, so the parameter form's Load handler has already run before
                    ' the enquiry type is selected.
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.EnquiryType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjectForm.ObjFrmParameter.Focus()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.EnquiryType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshEnquiryType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshEnquiryType.Click
        Dim ldt_ResultTable As New DataTable
        Dim ls_sql As String

        Try
            ' Reloads the list so that types added through the parameter form appear, and clears
            ' the selection again.
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & 14 & "" & _
                      " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_sql, ldt_ResultTable)

            With cboEnquiryType 'Change Type
                .DataSource = ldt_ResultTable
                .DisplayMember = "usrcName"
                .ValueMember = "usrcID"
                If (.Items.Count > 0) Then
                    .SelectedValue = 0
                    .SelectedIndex = -1
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_sql = Nothing
            ldt_ResultTable = Nothing

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Close discards the choice; FormClosed also sees lb_EditFlag False.
            ll_TypeId = 0
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' With no item picked, an error is shown and the form stays open. For example, picking
            ' the row with usrcID 5 sets TypeID to 5.
            If IsNothing(cboEnquiryType.SelectedValue) Then
                Call errProvider.SetError(cboEnquiryType, "Please select the Enquiry Type.")
                Exit Sub
            Else
                ll_TypeId = CLng(cboEnquiryType.SelectedValue)
                Call errProvider.SetError(cboEnquiryType, "") 'Enquiry Type
            End If

            ' Must be set before Close so FormClosed keeps the chosen ID instead of zeroing it.
            lb_EditFlag = True
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Applies gc_BackColor to both the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
