' Handlers for the main MDI form's report, dashboard, control-panel and data-version menu items.
' The window items keep one child window per ObjectForm reference. When that reference is Nothing
' they build the window, give it this form as MdiParent and show it; otherwise they bring the
' existing one forward. Report windows that come in several kinds are closed first when a
' different kind is asked for. The upgrade items read MAX(davID) from DataVersion, pick a
' wp_StartMigration target from that number, and answer the other known versions with a message.
' Each handler with a body shows any exception's message in a critical EQMS box.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Partial Public Class frmMainPremium
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Organisation MIS item: opens the shared MIS window in the Full_Report kind.
    ''' </summary>
    Private Sub tsmOrg_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' A new window is built only while ObjectForm holds no reference to one. The My and
            ' Team MIS items share that reference, so an MIS window open in another kind is closed
            ' first. An open organisation MIS window is reused.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> MIS.Full_Report Then ObjectForm.ObjFrmMyMIS.Close()
            ' After the Close above, a new window is built here only once ObjectForm.ObjFrmMyMIS
            ' has been set back to Nothing by the closing form.
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS
                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ' The next click of any MIS item compares against the kind assigned here.
                ObjectForm.ObjFrmMyMIS.LoadMIS = MIS.Full_Report
                ObjectForm.ObjFrmMyMIS.Show()
            Else
                ' A reused window is focused and then maximised. The team dashboard item only
                ' focuses.
                ObjectForm.ObjFrmMyMIS.Focus()
                ObjectForm.ObjFrmMyMIS.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmUpgradeFrom4to5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsmCurrentDataVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub tsmOrg_ControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Team dashboard item: keeps a single window in ObjectForm.objfrmTeamDashboard. With no kind
    ''' to compare, an open window is never closed, only focused.
    ''' </summary>
    Private Sub tsmiTeamRepDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.objfrmTeamDashboard) Then
                ObjectForm.objfrmTeamDashboard = New frmTeamDashboard
                ObjectForm.objfrmTeamDashboard.MdiParent = Me
                ObjectForm.objfrmTeamDashboard.Show()
            Else
                ObjectForm.objfrmTeamDashboard.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' All three monthly menu items share this one ObjectForm reference, and the report
            ' kind is read only when the window loads. A monthly report window open in another
            ' kind is closed (its FormClosed clears the reference), so a new one opens in this
            ' kind. One already in this kind is brought forward.
            If Not IsNothing(ObjectForm.objfrmMonthlyReport) AndAlso ObjectForm.objfrmMonthlyReport.LoadMonthlyReport <> SchedulerType.MonthlyReport Then ObjectForm.objfrmMonthlyReport.Close()
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ' The next click of any monthly item compares against the kind assigned here,
                ' before deciding whether to close and rebuild.
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = SchedulerType.MonthlyReport
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' This shares the same window reference as the other monthly report items. A window
            ' open in another kind is closed first, so the TeamMonthlyReport kind is shown.
            If Not IsNothing(ObjectForm.objfrmMonthlyReport) AndAlso ObjectForm.objfrmMonthlyReport.LoadMonthlyReport <> SchedulerType.TeamMonthlyReport Then ObjectForm.objfrmMonthlyReport.Close()
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = SchedulerType.TeamMonthlyReport
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' This shares the same window reference as the other monthly report items. A window
            ' open in another kind is closed first, so the OrgMonthlyReport kind is shown.
            If Not IsNothing(ObjectForm.objfrmMonthlyReport) AndAlso ObjectForm.objfrmMonthlyReport.LoadMonthlyReport <> SchedulerType.OrgMonthlyReport Then ObjectForm.objfrmMonthlyReport.Close()
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = SchedulerType.OrgMonthlyReport
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Control panel item: the same single-window pattern as the dashboard, but a reused window is
    ''' also maximised.
    ''' </summary>
    Private Sub tsmOrg_ControlPanel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmControlPanel) Then
                ObjectForm.ObjFrmControlPanel = New frmControlPanel
                ObjectForm.ObjFrmControlPanel.MdiParent = Me
                ObjectForm.ObjFrmControlPanel.Show()
            Else
                ObjectForm.ObjFrmControlPanel.Focus()
                ObjectForm.ObjFrmControlPanel.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored data version as the highest davID in Dataversion.
    ''' </summary>
    Private Sub tsmCurrentDataVersion_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Show Current Data Version
        Dim strSQL As String = String.Empty
        Dim intDataVer As Int16 = 0
        Try
            strSQL = "SELECT MAX(davID) FROM Dataversion"
            ' This is the same MAX(davID) value the upgrade items read to choose their migration
            ' step.
            intDataVer = clsDataStore.Access.GetSingleValue(strSQL)
            MsgBox("Current Data Version : " & intDataVer, MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Runs a migration only from version 1. A stored 1 calls wp_StartMigration(2), while 2, 3 and
    ''' 4 each get a message. Any other value, such as 5, matches no branch, so nothing is run or
    ''' shown.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom1To2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'This Part is to update data from daversion 1 to 2

        Dim strSQL As String
        Dim intVerID As Integer

        Try
            '================================
            'Get Current Data Version
            strSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            intVerID = clsDataStore.Access.GetSingleValue(strSQL)
            '================================

            If (intVerID = 1) Then
                'Then only UPdate Database.
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(2)
                Me.Cursor = Cursors.Arrow

            ElseIf (intVerID = 2) Then
                MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf (intVerID = 3) Then
                MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf (intVerID = 4) Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Runs a migration only from version 2. For example, a stored MAX(davID) of 2 calls
    ''' wp_StartMigration(3), while 1 asks for the 1-to-2 step first. A value of 5 or above matches
    ''' no branch and shows nothing.
    ''' </summary>
    Private Sub tsmUpgradeFrom2To3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strSQL As String
        Dim intVerID As Integer

        Try

            '================================
            'Get Current Data Version
            strSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            intVerID = clsDataStore.Access.GetSingleValue(strSQL)
            '================================

            If (intVerID = 1) Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf (intVerID = 2) Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(3)
                Me.Cursor = Cursors.Arrow
            ElseIf (intVerID = 3) Then
                MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf (intVerID = 4) Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Runs a migration only from version 3, calling wp_StartMigration(4). A stored 1 or 2 names
    ''' the step still needed, and 4 reports that the data is up to date.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom3To4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'This Part is to update data from daversion 3 to 4
        Dim strSQL As String
        Dim intVerID As Integer
        Try

            '================================
            'Get Current Data Version
            strSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            intVerID = clsDataStore.Access.GetSingleValue(strSQL)
            '================================

            If (intVerID = 1) Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf (intVerID = 2) Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf (intVerID = 3) Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf (intVerID = 4) Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Unlike the other upgrade items, this one acts on two stored versions. A stored 4 calls
    ''' wp_StartMigration(5), and a stored 3 calls wp_StartMigration(4). Versions 1 and 2 name the
    ''' earlier step still needed, and 5 reports that the data is up to date.
    ''' </summary>
    Private Sub tsmUpgradeFrom4to5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'This Part is to update data from daversion 4 to 5
        Dim strSQL As String

        Dim intVerID As Integer

        Try

            '================================
            'Get Current Data Version
            strSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            intVerID = clsDataStore.Access.GetSingleValue(strSQL)
            '================================

            If (intVerID = 1) Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf (intVerID = 2) Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf (intVerID = 3) Then
                ' At version 3 this runs the same step as the 3-to-4 item. Only a stored 4 leads
                ' to wp_StartMigration(5) below.
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf (intVerID = 4) Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(5)
                Me.Cursor = Cursors.Arrow
            ElseIf (intVerID = 5) Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
End Class
