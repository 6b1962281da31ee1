''' <summary>
''' Windows form that lists closed enquiries and reopens one of them. The caller sets LoadReOpen
''' before the form loads, because that module id chooses both the rights check and the query scope:
''' team or organization. On load, wp_CheckRightsOnLoad sets the toolbar and caption, and wp_Fill
''' binds the closed enquiries (status id not 0) to grdEnquiry, styled by wp_AddTableStyles.
''' Clicking a row or searching by number sets wl_EnqID. Save then resets that enquiry's status and
''' closing fields and deletes its OrderProduct rows in one transaction. After that, wp_Clear and
''' wp_Fill reload the list.
''' </summary>
Public Class frmReOpenEnquiry
    Implements ITransaction

    ''' <summary>
    ''' Result of the last fill or search, bound to grdEnquiry; btnNew_Click and the Closing handler
    ''' set it to Nothing.
    ''' </summary>
    Dim dt_Enquiry As DataTable
    ''' <summary>
    ''' Enquiry that Save will reopen; 0 means none is selected yet.
    ''' </summary>
    Dim wl_EnqID As Long
    ''' <summary>
    ''' Rights flags passed to wf_CheckModuleRights and then read to enable toolbar items; they
    ''' start False and are not read for administrators.
    ''' </summary>
    Dim bw_Add, bw_Modify, bw_Delete As Boolean
    ''' <summary>
    ''' Module id that selects team or organization scope; any other value leaves every query string
    ''' empty.
    ''' </summary>
    Dim wl_ModID As Long
    ''' <summary>
    ''' Must be set before the form loads, since Load uses the module id for rights, query and
    ''' caption.
    ''' </summary>
    Public Property LoadReOpen() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    ''' <summary>
    ''' wp_Clear procedure clear all ctrls content on the form
    ''' </summary>
    ''' <remarks>
    ''' wp_clear procedure clear all ctrls content in the form 
    ''' </remarks>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Clearing the rows of the bound table empties the grid in place. If dt_Enquiry is
            ' Nothing, this call throws, the catch shows the message, and the reset of wl_EnqID
            ' and rights below is skipped.
            txtEnquiryNo.Text = ""
            dt_Enquiry.Clear()
            wl_EnqID = 0
            ' Re-applies rights so Save's enabled state follows the modify right again after a
            ' reopen or failed search.
            wp_CheckRightsOnLoad()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
    ''' <summary>
    ''' wp_Fill procedure
    ''' </summary>
    ''' <remarks>
    ''' retrieves the closed enquiries from the database.
    ''' </remarks>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String = String.Empty
        Try
            ' The module id picks the query; a value matching neither case leaves ls_sql empty,
            ' and the empty string goes to FillStatement.
            Select Case wl_ModID
                Case enumModules.enumTeamEnquiry
                    ' The team scope is two result sets joined by UNION. The first holds
                    ' closed enquiries of employees in teams whose Team.empID is the user. The
                    ' second holds the user's own closed enquiries. GROUP BY collapses the repeats
                    ' caused by an employee appearing in several TeamEmployee rows. The final
                    ' ORDER BY sorts the combined result, newest enquiry first.
                    ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                             " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID)  LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                             " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                             " AND Team.empID = " & gl_EmpID & _
                             " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, sysChild.syscName, usrChild.usrcName, Enquiry.enqStatusDate, " & _
                             " Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount, Enquiry.enqStatus_syscID" & _
                             " UNION " & _
                             " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                            " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                            " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                            " AND Enquiry.empID = " & gl_EmpID & _
                            " ORDER BY Enquiry.EnqId DESC"

                ' Organization scope lists every closed enquiry with no employee filter; closed
                ' means any status id other than 0, which is the value Save writes on reopen.
                Case enumModules.enumOrganizationEnquiry
                    ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                             " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                             " WHERE Enquiry.enqStatus_syscID <> 0 ORDER BY Enquiry.EnqId DESC"
            End Select


            ' Both queries return the same eleven columns in the same order, which
            ' wp_AddTableStyles addresses by index.
            dt_Enquiry = clsDataStore.Access.FillStatement(ls_sql)
            If dt_Enquiry.Rows.Count > 0 Then
                With grdEnquiry
                    .DataSource = dt_Enquiry
                    ' No row starts selected; wl_EnqID is set only by a click or a search, not by
                    ' this fill.
                    .ClearSelection()
                    wp_AddTableStyles()
                End With
            Else
                ' With no rows the grid is unbound, then rebound to an empty result so the column
                ' headers still show.
                grdEnquiry.DataSource = Nothing
                wp_GiveHeaderNameToGrid()
            End If

        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
            ls_sql = Nothing
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
    ''' <summary>
    ''' This procedure sets the line wise  propeties of the grid at runtime.
    ''' </summary>
    ''' <remarks>
    ''' wp_AddTableStyles procedure sets the Properties of the grid.
    ''' </remarks>
    Private Sub wp_AddTableStyles()
        ' Columns are set by position: 0 enqID, 1 date, 2 formatted time, 3 name, 4 status name, 5
        ' reason name, 6 status date, 7 remarks, 8 employee name, 9 booked amount, 10 status id.
        ' Changing the SELECT list order breaks these settings, and an index past the column count
        ' throws into the catch.
        Try
            With grdEnquiry
                .Columns(0).HeaderText = "Enquiry No"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Enquiry Date"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The time column is hidden for the acquisition and basic editions; every other
                ' lg_Edition value shows and styles it.
                Select Case lg_Edition
                    Case enumEquipment.enumAcquisition : .Columns(2).Visible = False
                    Case enumEquipment.enumBasic : .Columns(2).Visible = False

                    Case Else
                        .Columns(2).HeaderText = "Enquiry Time"
                        .Columns(2).ReadOnly = True
                        .Columns(2).Resizable = DataGridViewTriState.True
                        .Columns(2).Width = 100

                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                .Columns(3).HeaderText = "Name"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 90
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Enquiry Status"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 110
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Booked Reason"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 110
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Status Date"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 90
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 90
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Empolyee Name"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Booked Amount"
                .Columns(9).ReadOnly = True
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).Width = 120
                ' Only the amount column is right aligned, so numbers line up.
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' The status id stays in the result but is hidden from the user.
                .Columns(10).Visible = False
            End With
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the rights of the login user as per the privileges given on Add, Modify or Delete
    ''' </summary>
    ''' <remarks>
    ''' Checks the rights of the login user on load of form as per the privileges given on Add, Modify or Delete
    ''' </remarks>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Administrators skip the whole check, so the toolbar keeps its designed state and the
            ' caption is not changed.
            If gl_ProfileID <> enumAdministrator.Administrator Then
                ' Only the two known modules fetch rights and set the caption; for any other id
                ' the flags keep their prior values.
                Select Case wl_ModID
                    Case enumModules.enumTeamEnquiry
                        wf_CheckModuleRights(enumModules.enumTeamEnquiry, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Team Re Open Enquiry"
                    Case enumModules.enumOrganizationEnquiry
                        wf_CheckModuleRights(enumModules.enumOrganizationEnquiry, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Organization Re Open Enquiry"
                End Select
                ' Toolbar items 0 and 1 first follow the add right alone.
                If bw_Add = False Then
                    Me.TlStrip.Items(0).Enabled = False
                    Me.TlStrip.Items(1).Enabled = False
                ElseIf bw_Add = True Then
                    Me.TlStrip.Items(0).Enabled = True
                    Me.TlStrip.Items(1).Enabled = True

                End If
                ' This block changes item 1 only when both rights agree. Example: add True and
                ' modify False matches neither branch, so item 1 stays enabled from the block
                ' above.
                If bw_Modify = False And bw_Add = False Then
                    Me.TlStrip.Items(1).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    Me.TlStrip.Items(1).Enabled = True
                End If

                ' At load, Save follows the modify right. A grid click later re-applies it from
                ' the modify right.
                If bw_Modify = False Then
                    Me.TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True Then
                    Me.TlStrip.Items(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the rights of the login user as per the privileges given on Add, Modify or Delete
    ''' </summary>
    ''' <remarks>
    ''' Checks the rights of the login user on click of grid as per the privileges given on Add, Modify or Delete
    ''' </remarks>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            ' Only Save (item 2) is re-evaluated on a click, again skipped for administrators.
            If gl_ProfileID <> enumAdministrator.Administrator Then

                If bw_Modify = True Then
                    Me.TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    Me.TlStrip.Items(2).Enabled = False
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Method to display Heading on the Grid even if data source is empty.
    ''' </summary>
    ''' <remarks>
    ''' Creates a dummy dataset with a false condition and sets this as grid source.
    ''' </remarks>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim ls_sql As String = String.Empty

            ' Uses the same column list as wp_Fill so wp_AddTableStyles finds the same positions;
            ' WHERE 1 <> 1 matches no row but still returns the column schema.
            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                    " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                     " WHERE 1 <> 1"

            ' Bound directly, not kept in dt_Enquiry, so dt_Enquiry still holds the empty result
            ' from wp_Fill.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            grdEnquiry.ClearSelection()
            wp_AddTableStyles()
            ls_sql = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Method to Set Back color
    ''' </summary>
    ''' <remarks>
    ''' The Forms BackColor is derived from a global variable. If user sets his own backcolor then this procedure
    ''' Sets it automatically. 
    ''' </remarks>
    Private Sub wp_SetBackColor()
        ' Applies the shared gc_BackColor to both the form and its toolbar so they match.
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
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

    Private Sub btnEnquiryNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryNo.Click
        Dim ls_SQL As String = String.Empty
        Try
            ' Both a numeric value and non-blank text are required before querying. Example: " 42
            ' " passes IsNumeric, and Val gives 42 for the enqID filter.
            If IsNumeric(txtEnquiryNo.Text) = True And Trim(txtEnquiryNo.Text) <> "" Then
                Me.Cursor = Cursors.WaitCursor
                Select Case wl_ModID
                    ' Same team union as wp_Fill, with an enqID filter added to both halves, so at
                    ' most the one enquiry comes back.
                    Case enumModules.enumTeamEnquiry
                        ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID)  LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                                " AND Team.empID = " & gl_EmpID & _
                                " AND Enquiry.enqID = " & Val(txtEnquiryNo.Text) & _
                                " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, sysChild.syscName, usrChild.usrcName, Enquiry.enqStatusDate, " & _
                                " Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount, Enquiry.enqStatus_syscID" & _
                                " UNION " & _
                                " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                                " AND Enquiry.empID = " & gl_EmpID & _
                                " AND Enquiry.enqID = " & Val(txtEnquiryNo.Text) & _
                                " ORDER BY Enquiry.EnqId DESC"

                    ' The organization search tests enqStatus_syscID > 0, where wp_Fill tests <>
                    ' 0.
                    Case enumModules.enumOrganizationEnquiry
                        ls_SQL = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON " & _
                                " Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                " WHERE Enquiry.enqID = " & Val(txtEnquiryNo.Text) & _
                                " AND Enquiry.enqStatus_syscID>0" & _
                                " ORDER BY Enquiry.EnqId DESC"
                End Select
                dt_Enquiry = clsDataStore.Access.FillStatement(ls_SQL)
                ' A match replaces the grid content and sets wl_EnqID, so Save works on the
                ' searched enquiry without a row click.
                If dt_Enquiry.Rows.Count > 0 Then
                    grdEnquiry.DataSource = dt_Enquiry
                    wp_AddTableStyles()
                    wl_EnqID = Val(txtEnquiryNo.Text)
                    lblDisplay.Text = ""
                Else
                    MsgBox("Cannot Find Enquiry No." & vbCrLf & vbCrLf & _
                           "It could be due to any of the following reasons" & vbCrLf & _
                           "Enquiry does not exists" & vbCrLf & _
                           "Enquiry is already open" & vbCrLf & _
                           "You do not not have sufficient privileages to access the enquiry details", MsgBoxStyle.Information, "EQMS")
                    ' No match resets the form and reloads the full list, and wl_EnqID goes back
                    ' to 0.
                    wp_Clear()
                    wp_Fill()
                End If
            Else
                MsgBox("Please Enter Enquiry No.", MsgBoxStyle.Information)
            End If
            ' The cursor is reset here and again in Finally, which also covers the exception path.
            Me.Cursor = Cursors.Arrow
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
            ls_SQL = Nothing
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The transaction object is created before the Try so the catch can call
        ' RollbackTransaction on it.
        Dim lotr As New clsDataStore.Access.Transaction
        Dim wl_ContactID As Long
        Dim wl_EmpID As Long
        Dim ls_sql As String
        Try
            ' wl_EnqID is 0 until a grid row is clicked or a search finds a match.
            ' wp_Clear and btnNew_Click reset it to 0.
            If wl_EnqID <> 0 Then
                ' Reads the current status id into wl_ContactID. A value above 0 means closed and
                ' can be reopened; 0 means the enquiry is already open.
                ls_sql = "SELECT EnqStatus_syscID FROM Enquiry WHERE EnqID = " & wl_EnqID
                wl_ContactID = clsDataStore.Access.GetSingleValue(ls_sql)
                If wl_ContactID > 0 Then
                    ' The owner's empID is read and written back unchanged in the UPDATE below.
                    ls_sql = "SELECT empID FROM Enquiry WHERE EnqID = " & wl_EnqID
                    wl_EmpID = clsDataStore.Access.GetSingleValue(ls_sql)
                    ' The UPDATE and DELETE run in one transaction; an exception in either goes to
                    ' the catch, which rolls back.
                    lotr.BeginTransaction()
                    ' Status 0 marks the enquiry open. Follow-up, booking, reason, status date,
                    ' remarks, payment and incentive fields are reset to NULL, 0 or empty.
                    lotr.UpdateStatement("UPDATE Enquiry SET EnqStatus_syscID=0,enqNextFupDate=NULL,enqNextFupTime=NULL,enqNextFupRemarks='' " & _
                                         ",enqBookedAmount=0,enqReason_usrcID=0,enqStatusDate=NULL,enqRemarks=''," & _
                                         "Empid=" & wl_EmpID & _
                                         ",enqPaymentType_usrcID=0,enqBankName=''," & _
                                         "enqChequeNo=''," & _
                                         "enqAmountPaid=0," & _
                                         " enqPaymentDate=NULL," & _
                                         "enqPaymentRemark=''," & _
                                         "enqIncentive=0" & _
                                         " WHERE EnqID = " & wl_EnqID)
                    ' Removes the enquiry's order product rows as part of the reopen.
                    lotr.DeleteStatement("DELETE FROM OrderProduct WHERE enqID=" & wl_EnqID)
                    lotr.CommitTransaction()
                    MsgBox("Enquiry No. " & wl_EnqID & "  Is Re Open", MsgBoxStyle.Information, "EQMS")
                    lblDisplay.Text = ""
                    ' Clearing and refilling drops the reopened enquiry from the list, since it no
                    ' longer has a non-zero status.
                    wp_Clear()
                    wp_Fill()
                Else
                    ' Reached when the status read back is not above 0. The text box is cleared,
                    ' but wl_EnqID keeps its value.
                    MsgBox("Sorry! Enquiry is already opened.", MsgBoxStyle.Information, "EQMS")
                    txtEnquiryNo.Text = ""
                End If
            Else
                MsgBox("Please Select The Enquiry To Be Re-Open.", MsgBoxStyle.Information, "EQMS")
            End If
        Catch Exp As Exception
            lotr.RollbackTransaction()
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
            ls_sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the selection and reloads the list; rights are not re-applied here, unlike wp_Clear.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            txtEnquiryNo.Text = ""
            wl_EnqID = 0
            lblDisplay.Text = ""
            grdEnquiry.ClearSelection()
            ' wp_Fill assigns a new table right after, so wp_Clear is not called while this is
            ' Nothing.
            dt_Enquiry = Nothing
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmReOpenEnquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the shared ObjFrmReOpenEnquiry reference to this form and releases the table.
            ObjFrmReOpenEnquiry = Nothing
            dt_Enquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmReOpenEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            ' Rights run before the fill; for non-administrators they also set the caption from
            ' the module id.
            wp_CheckRightsOnLoad()
            wp_Fill()
            Select Case wl_ModID
                Case enumModules.enumTeamEnquiry
                    ' The module scope is appended to the label's designed text.
                    Me.lblQuoDet.Text = Me.lblQuoDet.Text & " (Team)"
                Case enumModules.enumOrganizationEnquiry
                    Me.lblQuoDet.Text = Me.lblQuoDet.Text & " (Organization)"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub txtEnquiryNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnquiryNo.KeyPress
        Dim ls_SQL As String = String.Empty
        ' Only the Enter key (character code 13) starts a search; other keys are typed normally.
        If Asc(e.KeyChar) = Keys.Enter Then
            Try
                ' Unlike the Search button, only emptiness is checked here. Non-numeric text such
                ' as "abc" gives Val 0, so the query looks for enqID 0.
                If txtEnquiryNo.Text <> "" Then
                    Select Case wl_ModID
                        Case enumModules.enumTeamEnquiry
                            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                     " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID)  LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                     " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                                     " AND Team.empID = " & gl_EmpID & _
                                     " AND Enquiry.enqID = " & Val(txtEnquiryNo.Text) & _
                                     " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, sysChild.syscName, usrChild.usrcName, Enquiry.enqStatusDate, " & _
                                     " Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount, Enquiry.enqStatus_syscID" & _
                                     " UNION " & _
                                     " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                     " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                     " WHERE Enquiry.enqStatus_syscID <> 0 " & _
                                     " AND Enquiry.empID = " & gl_EmpID & _
                                     " AND Enquiry.enqID = " & Val(txtEnquiryNo.Text) & _
                                     " ORDER BY Enquiry.EnqId DESC"
                        ' Organization search by number uses the > 0 status test and has no ORDER
                        ' BY, since the enqID filter leaves at most one enquiry.
                        Case enumModules.enumOrganizationEnquiry
                            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                                     " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) LEFT JOIN usrChild ON " & _
                                     " Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                                     " WHERE Enquiry.enqID=" & Val(txtEnquiryNo.Text) & _
                                     " AND Enquiry.enqStatus_syscID>0"
                    End Select
                    dt_Enquiry = clsDataStore.Access.FillStatement(ls_SQL)
                    If dt_Enquiry.Rows.Count > 0 Then
                        ' As with the Search button, a successful search also selects the
                        ' enquiry, so Save acts on the row shown.
                        grdEnquiry.DataSource = dt_Enquiry
                        wp_AddTableStyles()
                        wl_EnqID = Val(txtEnquiryNo.Text)
                        lblDisplay.Text = ""
                    Else
                        MsgBox("Cannot Find Enquiry No." & vbCrLf & vbCrLf & _
                               "It could be due to any of the following reasons" & vbCrLf & _
                               "Enquiry does not exists" & vbCrLf & _
                               "Enquiry is already open" & vbCrLf & _
                               "You do not not have sufficient privileages to access the enquiry details", MsgBoxStyle.Information, "EQMS")
                        ' A miss only empties the text box; the grid and wl_EnqID keep their
                        ' previous values, unlike the button, which reloads the list.
                        txtEnquiryNo.Text = ""
                    End If
                Else
                    MsgBox("Please Enter Enquiry No.", MsgBoxStyle.Information)
                End If
            Catch Exp As Exception
                MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
                ls_SQL = Nothing
            End Try
        End If
    End Sub

    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        ' Runs before the Try, so the Save state is updated on every cell click, even one on an
        ' empty grid.
        wp_CheckRightsOnGridClick()
        Try
            ' The row check covers an unbound or empty grid; an exception reading CurrentRow is
            ' caught below.
            If grdEnquiry.RowCount > 0 Then
                ' Column 0 holds enqID, the key Save uses.
                wl_EnqID = grdEnquiry.CurrentRow.Cells(0).Value
                ' Column 3 holds the enquiry name shown beside the grid.
                lblDisplay.Text = grdEnquiry.CurrentRow.Cells(3).Value
                ' Names over 20 characters are cut to 15 plus "...". Example: a 25-character name
                ' shows as 18 characters; names of 20 or fewer show in full.
                If lblDisplay.Text.Length > 20 Then
                    lblDisplay.Text = Mid(lblDisplay.Text, 1, 15)
                    lblDisplay.Text = lblDisplay.Text & "..."
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
