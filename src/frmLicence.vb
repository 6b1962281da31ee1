' Shows the licence screen, where a product key for this machine is built, a licence key or
' support-contract key can be registered, and a request text can be sent out by clipboard, Notepad
' or an Outlook draft. On load the form builds the product key from the global edition number and
' a drive serial number, reads any stored keys into the text boxes, and then builds the request
' text. The fields ws_EditionName and ws_CopyData are filled once at load and are read later by
' the copy and mail handlers. The order of the load steps therefore matters.
Option Strict Off
Option Explicit On


Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Public Class frmLicence

    ''' <summary>
    ''' Set by wp_SetEditionName. It is embedded in the request text and the mail subject; for an
    ''' unlisted edition it stays Nothing, which joins in as empty text.
    ''' </summary>
    Dim ws_EditionName As String
    ''' <summary>
    ''' Full request text built once at load. It is not rebuilt after registration, so it still
    ''' holds the product key shown at load.
    ''' </summary>
    Dim ws_CopyData As String

    ''' <summary>
    ''' Builds the product key as prefix, "-", application version, "/", then the value clsPKey
    ''' derives from the drive serial number, and shows it in txtProductKey.
    ''' </summary>
    Private Sub wp_showPKey()
        Dim ll_Edition As Long
        Dim ll_ClientType As Long
        Dim lo_Lkey As clsLkey
        Dim lo_PKey As clsPKey

        Dim ws_pKey As String
        Dim ws_DriveSerialNo As String
        Dim lo_SerialLkey As clsLkey

        ' Maps the edition to an edition number and client type; editions 1 and 6 get client type
        ' 1, editions 2, 3, 4 and 7 get type 2. Any other value, such as 5, leaves both at 0.
        Select Case lg_Edition
            Case Is <= 7
                Select Case lg_Edition
                    Case Is = 1 : ll_Edition = 1 : ll_ClientType = 1
                    Case Is = 2 : ll_Edition = 2 : ll_ClientType = 2
                    Case Is = 6 : ll_Edition = 6 : ll_ClientType = 1
                    Case Is = 3 : ll_Edition = 3 : ll_ClientType = 2
                    Case Is = 7 : ll_Edition = 7 : ll_ClientType = 2
                    Case Is = 4 : ll_Edition = 4 : ll_ClientType = 2

                End Select
        End Select


        lo_SerialLkey = New clsLkey
        ' The serial number depends on the edition and client type, so the product key differs
        ' between editions on the same drive.
        ws_DriveSerialNo = lo_SerialLkey.GetDriveSerialNumber(ll_Edition, ll_ClientType)
        '--------------------------------------------------
        lo_Lkey = New clsLkey
        lo_PKey = New clsPKey

        ws_pKey = lo_SerialLkey.GetPrifix(ll_Edition, ll_ClientType) & "-" & Application.ProductVersion & "/" & lo_PKey.getPKey(ws_DriveSerialNo)
        lo_SerialLkey = Nothing
        '---------------------------------------------------
        txtProductKey.Text = ws_pKey
    End Sub


    ''' <summary>
    ''' Registers the typed licence key only if it matches the key computed for this drive, edition
    ''' and client type.
    ''' </summary>
    Private Sub wp_UpdateLkey()
        Dim ll_Edition As Long
        Dim ll_ClientType As Long
        Dim ws_DriveSerialNo As String
        Dim ws_LicenseKey As String
        '------------------------------------------
        Dim lo_Lkey As New clsLkey

        ' A blank or all-space entry is rejected before any key is computed.
        If Trim(txtLicenceKey.Text) = "" Then
            MsgBox("Invalid Licence key !!!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Uses the same edition-to-client-type table as wp_showPKey; both must agree, or the
        ' expected licence key will not match the product key that was sent out.
        Select Case lg_Edition
            Case Is <= 7
                Select Case lg_Edition
                    Case Is = 1 : ll_Edition = 1 : ll_ClientType = 1
                    Case Is = 2 : ll_Edition = 2 : ll_ClientType = 2
                    Case Is = 6 : ll_Edition = 6 : ll_ClientType = 1
                    Case Is = 4 : ll_Edition = 4 : ll_ClientType = 2
                    Case Is = 3 : ll_Edition = 3 : ll_ClientType = 2
                    Case Is = 7 : ll_Edition = 7 : ll_ClientType = 2


                End Select
        End Select


        ws_DriveSerialNo = lo_Lkey.GetDriveSerialNumber(ll_Edition, ll_ClientType)
        ws_LicenseKey = lo_Lkey.GetLicenceKey(ws_DriveSerialNo)

        ' On a match the key is stored and both boxes are locked. bg_IsDemo is cleared so the rest
        ' of the program treats this session as licensed.
        If ws_LicenseKey = Trim(txtLicenceKey.Text) Then

            lo_Lkey.RegisterLicenseKey(ws_LicenseKey)
            txtLicenceKey.Enabled = False
            txtProductKey.Text = "Registered Product"
            txtProductKey.Enabled = False
            bg_IsDemo = False

            MsgBox("Product Registered Successfully !", MsgBoxStyle.Information, "Registration Successful")

        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)
        End If

        lo_Lkey = Nothing
    End Sub
    ''' <summary>
    ''' Puts ws_CopyData on the clipboard. Clipboard.SetText throws on null or empty text, and that
    ''' error is caught and shown.
    ''' </summary>
    Private Sub wp_button_copy()
        Try
            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetText(ws_CopyData)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Validates the support-contract key against whatever is in the licence box, not against a
    ''' stored key, and registers it on success.
    ''' </summary>
    Private Sub wp_UpdateAmcKey()


        Dim ws_AmcKey As String
        Dim ws_LkeY As String
        Dim ws_AmcExDate As String

        Dim lo_Lkey As New clsLkey


        ws_LkeY = txtLicenceKey.Text
        ws_AmcKey = txtAMCKey.Text

        If lo_Lkey.IsvalidAMCKey(ws_AmcKey, ws_LkeY) Then

            lo_Lkey.RegisterAMCKey(ws_AmcKey)
            txtAMCKey.Enabled = False
            MsgBox("AMC Key  Registered Successfully !", MsgBoxStyle.Information, "Registration Successful")

        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)
        End If

        lo_Lkey = Nothing


    End Sub
    ''' <summary>
    ''' Trailing spaces on some names are kept as they stand, and they carry into the mail subject.
    ''' </summary>
    Private Sub wp_SetEditionName()
        Try
            Select Case lg_Edition
                Case Is = 1 : ws_EditionName = "Basic "
                Case Is = 6 : ws_EditionName = "My "
                Case Is = 2 : ws_EditionName = "Standard "
                Case Is = 4 : ws_EditionName = "Enterprise "
                Case Is = 3 : ws_EditionName = "Professional"
                Case Is = 7 : ws_EditionName = "Premium"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Assembles the request form from the edition name, the global version parts, the current day
    ''' formatted as day, short month name and two-digit year, the product key box, and the global
    ''' company details. Payment and old-licence lines are left blank for the user to fill in.
    ''' </summary>
    Private Sub wp_SetCopyContent()
        Try
            ws_CopyData = ""

            ws_CopyData = "----------Product Details---------------------------" & vbNewLine & vbNewLine & _
            "Product Name : " & "EQMS " & vbNewLine & _
            "Edition : " & ws_EditionName & vbNewLine & _
            "Version : " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & vbNewLine & _
            "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbNewLine & _
            "Product Key :" & vbNewLine & txtProductKey.Text & vbNewLine & vbNewLine & _
             "----------Registered  To----------------------------" & vbNewLine & vbNewLine & _
            "Name : " & gs_CompanyName & vbNewLine & vbNewLine & _
            "Address : " & gs_CompanyAddress & vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
             "----------Payment Details---------------------------" & vbNewLine & _
            "Amount : " & vbNewLine & _
            "Date : " & vbNewLine & _
            "Cheque No. : " & vbNewLine & _
            "Bank/Branch : " & vbNewLine & vbNewLine & vbNewLine & _
             "----------Old License-------------------------------" & vbNewLine & _
            "Old License Key in case of format" & vbNewLine & vbNewLine & _
            "License Key : " & vbNewLine & vbNewLine & _
            "AMC Key : " & vbNewLine & vbNewLine & _
            "User Name : " & vbNewLine & vbNewLine & _
             "----------For Official Use Only---------------------" & vbNewLine & vbNewLine & _
            "AMC Expires On : " & vbNewLine & vbNewLine & _
            "Verified By : "


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' wp_showPKey must run before wp_SetCopyContent because the request text copies
    ''' txtProductKey.Text. wp_SetEditionName must also run before it, or the edition line is empty.
    ''' </summary>
    Private Sub frmLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        wp_showPKey()

        Dim ws_LicenseKey As String
        Dim ws_AmcKey As String
        Dim lo_Lkey As New clsLkey


        ' Stored licence and contract keys are shown as read; they are not checked here.
        ws_LicenseKey = wf_ReadIni_LicenseKey("LKey")
        txtLicenceKey.Text = ws_LicenseKey

        ws_AmcKey = wf_ReadIni_LicenseKey("AMCKey")
        txtAMCKey.Text = ws_AmcKey

        wp_SetEditionName()
        wp_SetCopyContent()
        lo_Lkey = Nothing


    End Sub


    ''' <summary>
    ''' Clears the shared ObjectForm.ObjLicence reference so it does not point at a closed form.
    ''' </summary>
    Private Sub frmLicence_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            ObjectForm.ObjLicence = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Call wp_UpdateLkey()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Exit Sub

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.vendor.example/EQMS")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' UseShellExecute lets a web address be opened by its registered handler instead of being run
    ''' as a program.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try

            Dim Call_HelpIntro As New Process
            Dim CalLHelpintro_NFO As New ProcessStartInfo

            CalLHelpintro_NFO.FileName = ProcessName
            CalLHelpintro_NFO.UseShellExecute = True
            CalLHelpintro_NFO.WindowStyle = ProcessWindowStyle.Maximized
            Call_HelpIntro.StartInfo = CalLHelpintro_NFO

            Process.Start(CalLHelpintro_NFO)

            Call_HelpIntro.Dispose()
            CalLHelpintro_NFO = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")


        End Try

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

    End Sub

    ''' <summary>
    ''' Generates a contract key for a fixed start date and the Premium type, then shows the key,
    ''' the date decoded back from it, and the support type read from it. The start date is a string
    ''' converted implicitly, so how it is read depends on the current culture.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lo_lKey As New clsLkey
        Dim ws_AmcKey As String
        Dim ws_AmcStartDate As Date
        Dim ll_AmcType As clsLkey.eAMCType
        ws_AmcKey = ""
        ws_AmcStartDate = "01/02/2010"
        ws_AmcKey = lo_lKey.GetAMCKey(ws_AmcStartDate, clsLkey.eAMCType.Premium, "", "")
        MsgBox(ws_AmcKey)
        MsgBox(lo_lKey.getAmcDate(ws_AmcKey))


        ' Any value outside the three support types falls to the error message.
        Select Case lo_lKey.getSupportType(ws_AmcKey)
            Case clsLkey.eSupportType.Basic : MsgBox("basic support")
            Case clsLkey.eSupportType.Standard : MsgBox(" Standard support")
            Case clsLkey.eSupportType.Premium : MsgBox(" Premium support")
            Case Else : MsgBox("Error support type")
        End Select

        lo_lKey = Nothing

    End Sub


    Private Sub btnUpdateAmcKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAmcKey.Click
        Call wp_UpdateAmcKey()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the copy-to menu just inside the picture button's top-left corner, 2 pixels in each
    ''' direction.
    ''' </summary>
    Private Sub picButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picButton.Click
        Try

            Dim loc_point As Point
            loc_point = New Point()
            loc_point.X = 2
            loc_point.Y = 2
            conMenuCopyTo.Show(picButton, loc_point)
            loc_point = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The cursor is set to Arrow afterwards, not back to whatever it was before.
    ''' </summary>
    Private Sub lblGalbetia_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGalbetia.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.vendor.example/EQMS?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmclipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmclipboard.Click
        Try
            wp_button_copy()
            ' The message is shown even when wp_button_copy has already reported a clipboard
            ' error, because that error is caught inside it.
            MsgBox("Product key copied to clipboard, please use CTRL + V or Paste to paste the details in your mail", MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the request text, starts Notepad with focus, activates it by the process ID that
    ''' Shell returns, and sends Ctrl+V. The copy must come first, or the paste inserts the old
    ''' clipboard content.
    ''' </summary>
    Private Sub tsmtextfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmtextfile.Click
        Dim obj As Object
        Try

            wp_button_copy()

            obj = Shell("Notepad.exe", AppWinStyle.NormalFocus)
            AppActivate(obj)
            SendKeys.Send("^V")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens an Outlook mail draft through COM with the request text as its body. Display shows the
    ''' draft for the user to send and does not send it, and any Outlook error is shown in a message
    ''' box.
    ''' </summary>
    Private Sub tsmOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOutlook.Click

        Dim objOL As Outlook.Application
        Dim objMsg As Outlook.MailItem
        Try

            objOL = New Outlook.Application
            objMsg = objOL.CreateItem(Outlook.OlItemType.olMailItem)

            With objMsg
                .To = "support@vendor.example"
                ' The subject repeats the version and edition so requests can be told apart
                ' without opening them.
                .Subject = "License request for EQMS " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & " " & ws_EditionName
                .Body = ws_CopyData
                .Display()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
End Class
