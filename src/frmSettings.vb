''' <summary>
''' Loads three yes/no DMS flags from SystemSettingsChild into three combo boxes, lets the user
''' change them, and writes them back. On load the form first hides controls according to
''' lg_LicenseType and lg_Edition, then wp_Fill reads the stored row and selects index 1 for True
''' and 0 for False. Saving goes through wp_Edit, which turns each combo's index back into a
''' Boolean, runs one UPDATE, and then copies the same values into DMSEnable, FTPEnable and
''' LinkEnable. Each step catches its own errors and shows them in a message box.
''' </summary>
Public Class frmSettings
    Inherits System.Windows.Forms.Form
    Implements IMaster
    Dim wo_objcb As New clsDMSSettings
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' Any index other than 0 counts as True, so a combo with no selection (index -1) is
            ' saved as True.
            Dim wp_dms, wp_dmss, wp_link As Boolean
            Dim _sql As String
            If cboattachment.SelectedIndex = 0 Then
                wp_dms = False
            Else
                wp_dms = True
            End If
            If cboattachments.SelectedIndex = 0 Then
                wp_dmss = False
            Else
                wp_dmss = True
            End If
            If cbolink.SelectedIndex = 0 Then
                wp_link = False
            Else
                wp_link = True
            End If
            ' The flags map in order to sscYesNo1, sscYesNo2 and sscYesNo3, with
            ' ClsValueParser.BooleanValue producing the SQL text for each, and only rows whose
            ' sspID equals eSystemSettingsParent.DMS are updated.
            _sql = "UPDATE SystemSettingsChild SET " & _
                   " sscYesNo1 = " & ClsValueParser.BooleanValue(wp_dms) & "," & _
                   " sscYesNo2 = " & ClsValueParser.BooleanValue(wp_dmss) & "," & _
                   " sscYesNo3 = " & ClsValueParser.BooleanValue(wp_link) & _
                   " " & _
                   " WHERE sspID = " & eSystemSettingsParent.DMS
            clsDataStore.Access.UpdateStatement(_sql)
            MsgBox("DMS Settings saved!", MsgBoxStyle.Information, "EQMS")
            ' The globals change only after UpdateStatement returns; if it throws, the catch shows
            ' the error and the globals keep their old values.
            DMSEnable = wp_dms
            FTPEnable = wp_dmss
            LinkEnable = wp_link

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim _sql As String
        Dim dt As New DataTable
        Try
            _sql = "SELECT sscYesNo1,sscYesNo2,sscYesNo3 FROM SystemSettingsChild " & _
                   " WHERE sspID = " & 1

            clsDataStore.Access.FillStatement(_sql, dt)
            ' With no matching row the combos keep their current selection; if several rows match,
            ' only the first is read.
            If dt.Rows.Count > 0 Then
                If dt.Rows(0)("sscYesNo1") = True Then
                    cboattachment.SelectedIndex = 1
                Else
                    cboattachment.SelectedIndex = 0
                End If
                If dt.Rows(0)("sscYesNo2") = True Then
                    cboattachments.SelectedIndex = 1
                Else
                    cboattachments.SelectedIndex = 0
                End If
                If dt.Rows(0)("sscYesNo3") = True Then
                    cbolink.SelectedIndex = 1
                Else
                    cbolink.SelectedIndex = 0
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Or evaluates both comparisons. In this branch only license type 3 hides the link
            ' row, so edition 4 with any other license type shows all three rows.
            If lg_LicenseType = 3 Or lg_Edition = 4 Then
                If lg_LicenseType = 3 Then
                    lbllink.Visible = False
                    cbolink.Visible = False

                End If
            Else
                ' Every other combination keeps only the first attachment row and moves its label
                ' and combo to fixed positions.
                cboattachments.Visible = False
                lblattachments.Visible = False
                lblattachment.Location = New Point(11, 61)
                cboattachment.Location = New Point(123, 59)
                lbllink.Visible = False
                cbolink.Visible = False
            End If
            ' Fill runs after the layout changes, so hidden combos still get their stored values,
            ' and wp_Edit saves those values back unchanged.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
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

End Class
