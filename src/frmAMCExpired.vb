' Shows a license-expiry notice at startup and controls the way into the application. On load, the
' license type and the days left choose the title and message. For an expired maintenance license,
' the continue button is enabled only after a countdown timer ends. The continue button then opens
' either the setup wizard or the main window, depending on whether any user holds the wizard
' right. Picture clicks open web pages through the shell, and the IMaster members exist to satisfy
' the interface but hold no logic.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.data
Imports System.Data.DataTable
Imports System.Data.SqlClient
Public Class frmAMCExpired
    Implements IMaster
    ''' <summary>
    ''' Countdown, in timer ticks, before the continue button is enabled for an expired maintenance
    ''' license.
    ''' </summary>
    Dim wl_Wait As Long = 3
    Private Sub frmAMCExpired_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub frmAMCExpired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Maintenance licenses get three cases, including one that has already expired, which
            ' may still continue once the timer finishes.
            If lg_LicenseType = EN_LICENSE_TYPE.AMC Then
                ' GetExpiryDays is read again in each test. A value from 1 to 30 shows a count, so
                ' 12 gives "expire in 12 day(s)"; a value above 30 changes nothing in either
                ' branch.
                If og_License.GetExpiryDays <= 30 And og_License.GetExpiryDays > 0 Then
                    lblTitle.Text = "Your AMC will expire in " & og_License.GetExpiryDays & " day(s)"
                    lblAMC.Text = "-  You would not be entitled for free support " & vbNewLine & _
                                        "-  To renew your AMC contact galbetia.com"
                    btnIagree.Enabled = True
                ElseIf og_License.GetExpiryDays = 0 Then
                    lblTitle.Text = "Your AMC will expire TODAY"
                    lblAMC.Text = "-  You would not be entitled for free support " & vbNewLine & _
                                        "-  To renew your AMC contact galbetia.com"
                    btnIagree.Enabled = True
                ElseIf og_License.GetExpiryDays < 0 Then
                    lblTitle.Text = "Your AMC expired"
                    lblAMC.Text = "-  You would not be entitled for free support " & vbNewLine & _
                                        "-  To renew your AMC contact galbetia.com"
                    ' The button is not enabled here; tmAMC_Tick enables it after wl_Wait ticks.
                    tmAMC.Start()
                End If
            Else  'If the license is from Eval & Subscrition - msg should convey the same sense 
                ' Other license types have no negative case, so an expired one leaves the labels
                ' and the button as they were.
                If og_License.GetExpiryDays <= 30 And og_License.GetExpiryDays > 0 Then
                    lblTitle.Text = "Your license will expire in " & og_License.GetExpiryDays & _
                        " day(s)"
                    lblAMC.Text = "-  We request you to renew your license to continue " & vbNewLine & _
                        "   using EQMS " & vbNewLine & _
                        "-  To Renew your license contact galbetia.com"
                    btnIagree.Enabled = True
                ElseIf og_License.GetExpiryDays = 0 Then
                    lblTitle.Text = "Your license will expire TODAY"
                    lblAMC.Text = "-  We request you to renew your license to continue " & vbNewLine & _
                        "   using EQMS " & vbNewLine & _
                        "-  To Renew your license contact galbetia.com"
                    btnIagree.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnIagree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIagree.Click
        Try
            ' Counts user-right rows for the wizard right, with the enum value joined straight
            ' into the SQL text.
            Dim sSQL As String = "SELECT COUNT(usrpID) FROM UsrChild WHERE usrpID = " & EN_RIGHTS.WIZARD
            Dim lValue As Long = 0
            lValue = clsDataStore.Access.GetSingleValue(sSQL)
            ' No user holds the wizard right yet, so setup runs first. Hide comes before
            ' ShowDialog because the modal call blocks until the wizard closes.
            If lValue = 0 Then
                Me.Hide()
                frmWizard.ShowDialog()
            Else
                ow_Main.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnContactUs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContactUs.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Only users who pass the registration rights check may open the registration form;
            ' others get a refusal message.
            If wf_GetRightsRegistration() = True Then
                frmRegister.Show()
            Else
                MsgBox("You are not authorized to update License Details." & vbNewLine & _
                "Kindly contact System Administrator " & vbNewLine & _
                "For more details contact Fabrikam Ltd", MsgBoxStyle.Critical, "EQMS")
            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#Region "IMaster Implementation"
    ''' <summary>
    ''' Returns False, the Boolean default, since nothing is assigned.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

    Private Sub tmAMC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmAMC.Tick

        Try
            ' With the starting value of 3, ticks take the count to 2, then 1, then 0, so the
            ' button is enabled on the third tick.
            wl_Wait = wl_Wait - 1
            If wl_Wait = 0 Then
                ' Stopping and disposing the timer means it fires no more once the button is
                ' enabled and focused.
                tmAMC.Stop()
                tmAMC.Dispose()
                btnIagree.Enabled = True
                btnIagree.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try

            Dim objProcess As New System.Diagnostics.Process
            Dim objProcessStart As New System.Diagnostics.ProcessStartInfo
            objProcessStart.FileName = ProcessName
            ' Shell execution lets the system open the target with its default handler, so a web
            ' address opens in the browser.
            objProcessStart.UseShellExecute = True
            objProcessStart.WindowStyle = Diagnostics.ProcessWindowStyle.Maximized
            objProcess.StartInfo = objProcessStart
            System.Diagnostics.Process.Start(objProcessStart)
            objProcess.Dispose()
            objProcessStart = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub Piceqms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Piceqms.Click
        ' The product edition is added as a query value that marks where the visit came from.
        wp_ProcessInfo("http://www.galbetia.com/eqms/index.htm?Source=EQMS_" & Product_Edition & "_Exe")
    End Sub

    Private Sub picspinso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picspinso.Click
        wp_ProcessInfo("http://www.galbetia.com/index.htm?Source=eqms_" & Product_Edition & "_Exe")
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        ' Application.Exit asks the message loops to close and then returns, so the page open on
        ' the next line still runs in this handler.
        Application.Exit()
        wp_ProcessInfo("http://www.galbetia.com/index.htm?Source=eqms_" & Product_Edition & "_Exe")
    End Sub
End Class
