' Lets a user view, save and test SMS gateway settings that are kept in four text columns of one
' SystemSettingsChild row. On load, wp_Fill reads those columns into the ws_ fields, decrypts the
' stored password and puts a filled clsSMS object into the pgSMSSettings grid. Edits in the grid
' change that same object. Saving runs wp_Edit, which encrypts the password, writes all four
' values in one transaction and then copies them to the BasCommon shared settings. The test button
' builds its request from the object's current values, so it also uses edits that have not been
' saved.
Imports System.Net
Public Class frmSMSControlPanel : Implements IMaster

#Region "Common Variable"
    Dim wb_SMSEnable As Boolean
    Dim ws_URL As String
    Dim ws_UserName As String
    Dim ws_Password As String
    Dim ws_SenderName As String

#End Region

#Region "Class Variable"
    ''' <summary>
    ''' One object is shared by loading, grid editing, saving and testing, and it holds the password
    ''' in plain text.
    ''' </summary>
    Dim objCB As New clsSMS
#End Region

#Region "Methods"
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add


    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ls_SMSURL As String
        Dim ls_SMSUserName As String
        Dim ls_SMSPassword As String
        Dim ls_SMSSenderName As String
        Dim ls_SQL As String

        Dim objDT As New clsDataStore.Access.Transaction

        Try
            'Calling the Encyption function here
            ls_SMSURL = objCB.URL
            ls_SMSUserName = objCB.UserName
            ' Only the password is encrypted before storage; the other three values are stored
            ' exactly as entered.
            ls_SMSPassword = ClsEncryptDecrypt.Encrypt(objCB.Password)
            ls_SMSSenderName = objCB.SenderName

            'Create new transaction
            objDT.BeginTransaction()

            ' Single quotes are doubled so each value stays inside its SQL literal; for example,
            ' a'b is written as 'a''b'.
            ls_SQL = "UPDATE SystemSettingsChild  SET sscText1 = '" & ls_SMSURL.Replace("'", "''") & _
                     "',sscText2 = '" & ls_SMSUserName.Replace("'", "''") & "', sscText3 = '" & ls_SMSPassword.Replace("'", "''") & _
                     "',sscText4 = '" & ls_SMSSenderName.Replace("'", "''") & _
                     "' WHERE sspID = " & 6
            objDT.UpdateStatement(ls_SQL)
            objDT.CommitTransaction()

            ' The shared settings are updated only after the commit succeeds, so they never hold
            ' values that were rolled back. The password is stored here as the decrypted form of
            ' what was just written.
            BasCommon.SMSURL = ls_SMSURL
            BasCommon.SMSUserName = ls_SMSUserName
            BasCommon.SMSPassword = ClsEncryptDecrypt.Decrypt(ls_SMSPassword)
            BasCommon.SMSSenderName = ls_SMSSenderName

            MsgBox("SMS settings saved!", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            ' The update is undone if it or the commit throws, and the BasCommon values are left
            ' as they were.
            objDT.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            'Get SMS URL
            ls_SQL = "SELECT " & "sscText1 FROM SystemSettingsChild WHERE sspID = " & 6
            ' A DBNull column becomes an empty string, and each of the four reads follows the same
            ' pattern.
            ws_URL = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            'Get SMS default User Name
            ls_SQL = "SELECT " & "sscText2 FROM SystemSettingsChild WHERE sspID = " & 6
            ws_UserName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            'Get SMS default Password
            ls_SQL = "SELECT " & "sscText3 FROM SystemSettingsChild WHERE sspID = " & 6
            ws_Password = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            'Get SMS Sender Name
            ls_SQL = "SELECT " & "sscText4 FROM SystemSettingsChild WHERE sspID = " & 6
            ws_SenderName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQL)), "", clsDataStore.Access.GetSingleValue(ls_SQL))

            'Calling the Decryption Function here in this form for the Password
            If ws_Password = "" Then
                objCB.Password = ws_Password
            Else
                objCB.Password = ClsEncryptDecrypt.Decrypt(ws_Password)
            End If
            objCB.URL = ws_URL
            objCB.UserName = ws_UserName
            objCB.SenderName = ws_SenderName
            pgSMSSettings.SelectedObject = objCB

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

    Private Sub frmSMSControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' wp_Fill reports its own errors, so the grid is still made visible even if reading
            ' failed before objCB was assigned to it.
            wp_Fill()
            pgSMSSettings.Visible = True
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

    Private Sub tsbTestSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTestSMS.Click
        ' These tokens are searched for in the configured URL template and replaced with the
        ' current settings and the typed number.
        Dim SMSUN As String = "@un@"
        Dim SMSPWD As String = "@pwd@"
        Dim SMSSID As String = "@sID@"
        Dim SMSMbN As String = "@mno@"
        Dim SMSTXT As String = "@msg@"
        Dim txt As String
        Dim fsms As String
        Dim client As New WebClient()
        Try
            Dim surl As String
            Dim uname As String
            Dim ssid As String
            Dim pwd As String

            surl = objCB.URL
            ssid = objCB.SenderName
            uname = objCB.UserName
            pwd = objCB.Password
            txt = "SMS setting Confirmation" & Chr(13) & "Powered by EQMS" & Chr(13) & "a software product of Brightline Labs" & Chr(13) & "www.brightline.example"

            Try
                ' A blank sender name is allowed, but the URL, user name and password are all
                ' required.
                If surl = "" Or uname = "" Or pwd = "" Then
                    MsgBox("SMS settings are not configured." & vbCrLf & "Please contact your System Administrator or Brightline Labs for more details.", MsgBoxStyle.Critical, "EQMS")
                Else
                    fsms = InputBox("Please enter valid mobile number.", "Enter Mobile No.", "")
                    ' InputBox returns an empty string when the user presses Cancel or enters
                    ' nothing, and then no request is made.
                    If fsms <> "" Then
                        ' Each value is escaped before it is substituted, so spaces, ampersands
                        ' and the Chr(13) line breaks in the message, which become %0D, do not
                        ' break the query string. If a token is missing from the template, that
                        ' value is simply left out.
                        surl = surl.Replace(SMSUN, Uri.EscapeDataString(uname))
                        surl = surl.Replace(SMSPWD, Uri.EscapeDataString(pwd))
                        surl = surl.Replace(SMSSID, Uri.EscapeDataString(ssid))
                        surl = surl.Replace(SMSMbN, Uri.EscapeDataString(fsms))
                        surl = surl.Replace(SMSTXT, Uri.EscapeDataString(txt))
                        Dim url As String = surl
                        ' Success is reported only when UploadString returns without throwing, and
                        ' the response text is not examined.
                        client.UploadString(url, "POST")
                        MsgBox("SMS sent successfully", MsgBoxStyle.Information, "EQMS")
                    End If
                End If
            Catch ex As Exception
                ' This inner handler reports failures from building or sending the request as send
                ' failures, apart from other errors.
                MsgBox("SMS sending failed." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The WebClient is disposed on every path, including when validation fails or the user
            ' cancels.
            client.Dispose()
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
