' Lets the user browse enquiries, filter them, and open the details, attachments, links, FTP files
' and quotations of the one picked. Load sets tab visibility by edition, then calls
' wp_GiveHeaderName, wp_Fill and wp_SetControlEdition in that order. Search and Show All build
' their SQL from wl_ModID: 41 limits rows to enquiries whose empID is gl_EmpID, 34 applies no
' employee limit, and 52 unions enquiries of employees in teams whose Team.empID is gl_EmpID with
' those of gl_EmpID itself. Clicking an enquiry row stores wl_enqID for wp_Retrieve, and clicking
' a quotation row stores wl_QhID for the report button.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

#Region " Declarations "
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Any exception here shows a message and skips the steps left in the Try, while the Finally
    ''' always puts the wait cursor back to the arrow.
    ''' </summary>
    Private Sub frmEnquiryHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SpinsoLogo
            Me.Cursor = Cursors.WaitCursor
            ' wb_FTP_Unable takes a snapshot of the FTP flag once, at load, and is not refreshed
            ' if BasCommon.FTPEnable changes later.
            wb_FTP_Unable = BasCommon.FTPEnable
            ' The product and order grids are bound in wp_GiveHeaderName once their tables have
            ' columns: Mono's DataGridView makes its columns only when DataSource is set.
            ' The amount box starts at 0 before any enquiry is picked.
            txtAmount.Text = 0

            ' Tabs are addressed by their index in VisibleTabs. Professional shows or hides tabs
            ' 4, 5 and 3 from the link, FTP and DMS flags. The three basic or deluxe editions hide
            ' 4, 5 and 7, and RsPro hides 3, 5 and 7. Any other edition keeps the visibility set
            ' at design time.
            Select Case lg_Edition
                Case Cls.gEditionList.utcList.Professional
                    If BasCommon.LinkEnable = True Then
                        utcEnquiryHistory.VisibleTabs(4).Visible = True
                    Else
                        utcEnquiryHistory.VisibleTabs(4).Visible = False
                    End If
                    If BasCommon.FTPEnable = True Then
                        utcEnquiryHistory.VisibleTabs(5).Visible = True
                    Else
                        utcEnquiryHistory.VisibleTabs(5).Visible = False
                    End If
                    If BasCommon.DMSEnable = True Then
                        utcEnquiryHistory.VisibleTabs(3).Visible = True
                    Else
                        utcEnquiryHistory.VisibleTabs(3).Visible = False
                    End If

                ' Tab 3 is not touched for these editions, so it keeps its design-time visibility.
                Case Cls.gEditionList.utcList.ServiceOrientedBasic, _
                    Cls.gEditionList.utcList.ServiceOrientedDeluxe, _
                    Cls.gEditionList.utcList.SalesDistributionBasic

                    utcEnquiryHistory.VisibleTabs(4).Visible = False

                    utcEnquiryHistory.VisibleTabs(5).Visible = False
                    utcEnquiryHistory.VisibleTabs(7).Visible = False
                Case Cls.gEditionList.utcList.RsPro

                    utcEnquiryHistory.VisibleTabs(3).Visible = False

                    utcEnquiryHistory.VisibleTabs(5).Visible = False

                    utcEnquiryHistory.VisibleTabs(7).Visible = False

            End Select

            ' The three calls share one Try, so an exception in one skips the calls after it.
            wp_GiveHeaderName()
            wp_Fill()
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' The ObjFrmEnquiryHistory reference is cleared in Closing, before the form is disposed.
    ''' </summary>
    Private Sub frmEnquiryHistory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjFrmEnquiryHistory = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Grid Events"

    ''' <summary>
    ''' Returning on zero rows also avoids reading CurrentRow when it is Nothing. Column 0 must hold
    ''' enqID, and CInt throws on a null cell, which the Catch turns into a message. wp_Clear runs
    ''' before wp_Retrieve so fields of the previous enquiry are gone before the new one loads.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            If grdEnquiry.RowCount = 0 Then
                Exit Sub
            End If
            wl_enqID = CInt(grdEnquiry(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Clear()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Button Events"

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This only checks that the grid has rows. Which file is opened is left to wp_ViewLinkfile.
    ''' </summary>
    Private Sub bntViewLinkfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntViewLinkfile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' As with the link button, the only check is that grdAttachment has rows.
    ''' </summary>
    Private Sub btnViewFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Try
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Only the detail fields and the grid selection are reset here; wl_enqID is not changed in
    ''' this handler.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each non-empty search box is checked with HasSpecialChr in a fixed order. The first box that
    ''' fails gets an error icon, and Exit Try abandons the search, leaving the grid unchanged and
    ''' boxes after it unchecked. Boxes that pass or are empty have their error cleared. Passing
    ''' text is added as a Contains condition on its column.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_str As String = ""
        Dim clsCon As New ClsConditionBuilder
        Dim ls_Query As String

        Try
            Me.Cursor = Cursors.WaitCursor

            Select Case wl_ModID
                Case 41
                    ls_str = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry  WHERE empID =" & gl_EmpID
                Case 34
                    ls_str = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, CusID,enqName,Employee.empName, enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID "
                ' Module 52 starts with an empty base query because its UNION statement is built
                ' after the conditions, so the builder returns only the condition text.
                Case 52
                    ls_str = ""
            End Select

            clsCon.BaseQuery = ls_str

            If txtSName.Text <> "" Then
                If HasSpecialChr(txtSName.Text) Then
                    ErrEnquiry.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSName, "")
                    clsCon.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSName, "")
            End If

            If txtSContactPerson.Text <> "" Then
                If HasSpecialChr(txtSContactPerson.Text) Then
                    ErrEnquiry.SetError(txtSContactPerson, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSContactPerson, "")
                    clsCon.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSContactPerson.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSContactPerson, "")
            End If

            If txtSAddress.Text <> "" Then
                If HasSpecialChr(txtSAddress.Text) Then
                    ErrEnquiry.SetError(txtSAddress, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSAddress, "")
                    clsCon.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAddress.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSAddress, "")
            End If

            If txtSTelephone.Text <> "" Then
                If HasSpecialChr(txtSTelephone.Text) Then
                    ErrEnquiry.SetError(txtSTelephone, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSTelephone, "")
                    clsCon.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSTelephone.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSTelephone, "")
            End If

            If txtSMobileNo.Text <> "" Then
                If HasSpecialChr(txtSMobileNo.Text) Then
                    ErrEnquiry.SetError(txtSMobileNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSMobileNo, "")
                    clsCon.Add("enqmoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSMobileNo.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSMobileNo, "")
            End If

            If txtSEmail.Text <> "" Then
                If HasSpecialChr(txtSEmail.Text) Then
                    ErrEnquiry.SetError(txtSEmail, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSEmail, "")
                    clsCon.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSEmail.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSEmail, "")
            End If

            If txtSWebsite.Text <> "" Then
                If HasSpecialChr(txtSWebsite.Text) Then
                    ErrEnquiry.SetError(txtSWebsite, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Try
                Else
                    ErrEnquiry.SetError(txtSWebsite, "")
                    clsCon.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSWebsite.Text.Replace("'", "''"), , True)
                End If
            Else
                ErrEnquiry.SetError(txtSWebsite, "")
            End If

            ' The customer type and region combos add an equality filter only when they have a
            ' selected value.
            If IsNothing(cboSCustomerType.SelectedValue) = False Then
                clsCon.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, , True)
            End If

            If IsNothing(cboSRegion.SelectedValue) = False Then
                clsCon.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, , True)
            End If

            ' A nonzero status value filters on that value. When the text reads "Open", a filter
            ' on status 0 is added as well. For example, if the Open item's value is 0, the first
            ' test adds nothing and the second adds enqStatus_syscID = 0.
            If cboSStatus.SelectedValue <> 0 Then
                clsCon.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSStatus.SelectedValue, , True)
            End If

            If cboSStatus.Text = "Open" Then
                clsCon.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, , True)
            End If

            ' For 41 and 34 this is the complete statement. For 52 it holds only the conditions,
            ' or "" when none were added.
            ls_str = clsCon.GetQuery()
            Select Case wl_ModID
                Case 52
                    ' When there are no conditions, both halves of the UNION carry only their
                    ' employee filters. Otherwise the same condition text is added with AND to
                    ' each half, so both sets of enquiries are filtered alike.
                    If ls_str = "" Then
                        ls_Query = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM ((Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID  WHERE Team.empID = " & gl_EmpID & " UNION  SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.empID = " & gl_EmpID & ""
                    Else
                        ls_Query = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM ((Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID  WHERE Team.empID = " & gl_EmpID & " AND " & ls_str & " UNION  SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.empID = " & gl_EmpID & " AND " & ls_str & ""
                    End If
                    ' The ORDER BY comes after the UNION, so it sorts the combined rows and uses
                    ' the unqualified output column name.
                    ls_Query &= " ORDER BY enqID DESC"
                    wp_FillSearchData(ls_Query)
                Case Else
                    ' For 41 and 34 the sort key is qualified with the table name, because 34
                    ' joins Employee.
                    ls_str = ls_str & "  ORDER BY Enquiry.enqID DESC"
                    wp_FillSearchData(ls_str)
            End Select

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Same column lists as Search, but with no filters. Any wl_ModID other than 41, 34 or 52
    ''' leaves ls_str empty, and it is still passed to FillStatement.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_str As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case wl_ModID
                Case 41
                    ls_str = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry  WHERE empID =" & gl_EmpID & " ORDER BY enqID desc"
                Case 34
                    ls_str = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, CusID,enqName,Employee.empName, enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  ORDER BY enqID desc"
                Case 52
                    ls_str = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM ((Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID  WHERE Team.empID = " & gl_EmpID & " UNION  SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.empID = " & gl_EmpID & " ORDER BY EnqID DESC"

            End Select
            ' This binds the grid directly instead of going through wp_FillSearchData as Search
            ' does.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' The only check is that grdFTP has rows; wp_ViewFTP_File decides which file to use.
    ''' </summary>
    Private Sub btnViewFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The arrow cursor is set after the Try. Every exception is caught, so that line is always
    ''' reached.
    ''' </summary>
    Private Sub btnViewQuotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewQuotation.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' wl_QhID is set only by grdQuotation_CellClick, so a value of 0 or less means no
            ' quotation row has been clicked.
            If wl_QhID > 0 Then
                wp_GetReport()
            Else
                MsgBox("Please select the record to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdQuotation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick
        Try
            If grdQuotation.RowCount > 0 Then
                ' Column 0 of the clicked row is taken as the quotation header ID and converted
                ' implicitly when assigned. A null cell would throw, which the Catch turns into a
                ' message.
                wl_QhID = grdQuotation(0, grdQuotation.CurrentRow.Index).Value
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
