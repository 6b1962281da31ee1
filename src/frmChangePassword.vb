Option Explicit On
Imports System.Data.OleDb

Public Class frmChangePassword : Implements ITransaction
    ''' <summary>
    ''' Rights flags filled by reference from wf_CheckModuleRights in wp_CheckRightsOnLoad; as
    ''' fields they stay False if that check is skipped.
    ''' </summary>
    Dim bw_Add, bw_Modify, bw_Delete As Boolean

#Region "Function ISValid"
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Starts as valid and lets each empty field switch it off, so all three blank boxes
            ' get their own error marker in one pass instead of stopping at the first; Trim makes
            ' a box holding only spaces count as empty.
            wf_Isvalid = True

            If Trim(txtOldPwd.Text) = "" Then
                errProvider.SetError(txtOldPwd, "Plese Enter Old Password")
                wf_Isvalid = False
            End If

            If Trim(txtNewPwd.Text) = "" Then
                errProvider.SetError(txtNewPwd, "Please Enter New Password")
                wf_Isvalid = False
            End If

            If Trim(txtConfirmPwd.Text) = "" Then
                errProvider.SetError(txtConfirmPwd, "Please Enter Confirm Password")
                wf_Isvalid = False
            End If

            If wf_Isvalid = False Then
                wf_Isvalid = False
            Else
                wf_Isvalid = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
#End Region

#Region "Fruntinal"
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Clears text and error markers together; btnSave_Click calls this after a successful
            ' update so no old entry or marker is left behind.
            txtConfirmPwd.Text = "" : txtNewPwd.Text = "" : txtOldPwd.Text = ""
            errProvider.SetError(txtConfirmPwd, "") : errProvider.SetError(txtNewPwd, "")
            errProvider.SetError(txtOldPwd, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region

#Region " Form Methods"

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The wait cursor covers the rights lookup, and Finally restores the arrow even when
            ' that lookup throws.
            Me.Cursor = Cursors.WaitCursor

            'Check Rights
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmChangePassword_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the ObjFrmChangePassword reference when the form closes, so it no longer
            ' points at this closing instance.
            ObjFrmChangePassword = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "ErrProvider"
    ''' <summary>
    ''' Drops this box's marker as soon as the user types, so a marker set by wf_Isvalid only shows
    ''' until the field is edited.
    ''' </summary>
    Private Sub txtOldPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOldPwd.TextChanged
        errProvider.SetError(txtOldPwd, "")
    End Sub

    Private Sub txtNewPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewPwd.TextChanged
        errProvider.SetError(txtNewPwd, "")
    End Sub

    Private Sub txtConfirmPwd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.TextChanged
        errProvider.SetError(txtConfirmPwd, "")
    End Sub
#End Region

#Region "Toolstrip Events"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            Dim lngData As Long
            Dim strQry As String

            ' When validation fails nothing else runs, and the error markers are the only
            ' feedback.
            If wf_Isvalid() = True Then

                'Old Password
                strQry = "SELECT empid FROM Employee WHERE empPassword='" & Trim(txtOldPwd.Text.Replace("'", "''")) & "' AND empid=" & gl_EmpID
                ' The query matches both the old password and gl_EmpID, so a positive empid means
                ' the old password belongs to the current employee; single quotes are doubled so
                ' they stay inside the SQL literal.
                lngData = clsDataStore.Access.GetSingleValue(strQry)
                If lngData > 0 Then
                    'New Password
                    If Trim(txtNewPwd.Text.Replace("'", "''")) = Trim(txtConfirmPwd.Text.Replace("'", "''")) Then
                        ' The match above uses the same quote doubling and trimming as the stored
                        ' value, so " abc " and "abc" count as equal and "abc" is what gets
                        ' written.
                        strQry = "UPDATE Employee Set empPassword='" & Trim(txtNewPwd.Text.Replace("'", "''")) & "' WHERE empid=" & gl_EmpID
                        clsDataStore.Access.UpdateStatement(strQry)
                        MsgBox("Record Saved.", MsgBoxStyle.Information, "EQMS")
                        wp_Clear()

                    Else
                        MsgBox("New Password & Confirm Password Did Not Match !!!", MsgBoxStyle.Exclamation, "EQMS")
                    End If
                Else
                    MsgBox("Old Password Did Not Match !!!", MsgBoxStyle.Critical, "EQMS")
                End If
            End If
            lngData = Nothing : strQry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A gl_ProfileID of -1 skips the rights check, leaving btnSave in its designer state.
            If gl_ProfileID <> -1 Then
                wf_CheckModuleRights(29, bw_Add, bw_Modify, bw_Delete)

                ' Both checks set the same button, so the modify result, applied second, decides:
                ' add True with modify False ends disabled, and add False with modify True ends
                ' enabled.
                If bw_Add = False Then : btnSave.Enabled = False
                ElseIf bw_Add = True Then : btnSave.Enabled = True
                End If

                If bw_Modify = False Then : btnSave.Enabled = False
                ElseIf bw_Modify = True Then : btnSave.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_SetBackColor()
        Try
            BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
