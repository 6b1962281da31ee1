' Loads, shows and manages a single enquiry for the logged-in employee on a Windows form. On load,
' the licence type and edition set the date limits and decide which tabs appear, and the lookup
' combo boxes are filled from active usrChild rows. wp_Retrieve reads the enquiry chosen by
' wl_enqID, limited to ObjectForm.gl_EmpID, into the fields, then refills the product, attachment,
' link and FTP tables. wp_FillByRemind copies Remind_EnquiryNo into wl_enqID before calling it.
' wl_enqID and wl_cusID are shared state, reset by New, by a failed retrieve and when the form
' closes.
Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' Enquiry id passed in through Remind_EnquiryNo. It starts at zero, and only wp_FillByRemind
    ''' reads it, copying it into wl_enqID.
    ''' </summary>
    Private ll_RemindEnqID As Long = 0
    ''' <summary>
    ''' Set back to zero when the form closes, together with the other ids.
    ''' </summary>
    Dim wl_enqNumber As Long
    ''' <summary>
    ''' Copy of FTPEnable taken at load. The edition 4 branch of the load handler reads FTPEnable
    ''' directly rather than this copy.
    ''' </summary>
    Dim wb_FTPEnable As Boolean

#Region "Public Property"
    ''' <summary>
    ''' Must be set before wp_FillByRemind is called, because that method filters on this id.
    ''' Setting the property by itself loads nothing.
    ''' </summary>
    Public Property Remind_EnquiryNo() As Long
        Get
            Return ll_RemindEnqID
        End Get
        Set(ByVal value As Long)
            ll_RemindEnqID = value
        End Set
    End Property
#End Region

#Region "Fill Methods"
    ''' <summary>
    ''' Shows the wait cursor while loading, and the Finally block restores the arrow cursor on
    ''' success or failure. Any exception is shown in a message box, and the remaining load steps
    ''' are skipped.
    ''' </summary>
    Private Sub frmMyNewEnquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor
            wb_FTPEnable = FTPEnable
            ' For every licence type except the non-expiring demo and trial, the enquiry date
            ' cannot go past the licence expiry date, and the next follow-up date can be at most
            ' one year after it. The demo and trial licences keep the pickers' default limits.
            If lg_LicenseType <> enumLicenseType.Demo_Not_Expiring_After_6_Months And lg_LicenseType <> enumLicenseType.Trial Then
                dtpEnqDate.MaxDate = CDate(og_License.ExpiryDate)
                dtpNextFupDate.MaxDate = DateAdd(DateInterval.Year, 1, CDate(og_License.ExpiryDate))
            Else
            End If
            ' wp_Fill, called below, sets this label visible again for non-trial licences with the
            ' text "Last 10 Enquiries". So after load the label is visible for every licence type,
            ' and only its text differs.
            If lg_LicenseType = enumLicenseType.Trial Then
                lblEnqTotal.Visible = True
            Else
                lblEnqTotal.Visible = False
            End If
            ' The case-conversion toolstrip items for the name and contact-person menus are all
            ' hidden when the form opens.
            toolstripLowerCase.Visible = False
            toolstripProperCase.Visible = False
            toolstripUpperCase.Visible = False
            toolstripCpPropercase.Visible = False
            toolstripCPuppercase.Visible = False
            toolstripCpLowercase.Visible = False
            ' The rights check, the combo fills and the grid setup run first. The defaults that
            ' follow are then assigned last, so a fresh form always shows amount 0 and the
            ' "<<NEW>>" marker.
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_grdenquiryfill()
            wp_TableFormat()
            wp_AddTableStyles()
            wp_GetAttendedBy()
            txtAmount.Text = "0"
            txtName.Focus()
            ' "<<NEW>>" marks that no saved enquiry is loaded. wp_Retrieve uses the same text when
            ' enqId is null.
            txtEnquiryNo.Text = "<<NEW>>"
            ' Status and amount are read-only here: the amount comes from the product lines and
            ' the status from the database. The black fore colour keeps the disabled text
            ' readable.
            txtStatus.Enabled = False
            txtStatus.ForeColor = Color.Black
            txtAmount.Enabled = False
            txtAmount.ForeColor = Color.Black
            ' lg_Edition picks which tabs are shown. Editions 1 and 6 hide tabs 2 and 4, and
            ' editions 2, 3 and 7 hide tabs 3 and 4. Edition 4 shows tab 3 only with LinkEnable,
            ' tab 2 only with DMSEnable and tab 4 only with FTPEnable. Any other edition value
            ' leaves the tabs as designed.
            Select Case lg_Edition
                Case 1, 6
                    utcMyEnquiry.VisibleTabs(2).Visible = False
                    utcMyEnquiry.VisibleTabs(4).Visible = False

                Case 2, 3, 7
                    utcMyEnquiry.VisibleTabs(3).Visible = False
                    utcMyEnquiry.VisibleTabs(4).Visible = False

                Case 4
                    If LinkEnable = True Then
                        utcMyEnquiry.VisibleTabs(3).Visible = True

                    Else
                        utcMyEnquiry.VisibleTabs(3).Visible = False

                    End If
                    If DMSEnable = True Then
                        utcMyEnquiry.VisibleTabs(2).Visible = True

                    Else
                        utcMyEnquiry.VisibleTabs(2).Visible = False
                    End If

                    If FTPEnable = True Then
                        utcMyEnquiry.VisibleTabs(4).Visible = True
                    Else
                        utcMyEnquiry.VisibleTabs(4).Visible = False
                    End If
            End Select

            ' Runs after the tab visibility is set, so it works on the final tab layout.
            wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared customer, enquiry and number ids so the next use starts with nothing
    ''' selected. It also drops the reference ObjectForm holds to this form.
    ''' </summary>
    Private Sub frmMyNewEnquiry_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_cusID = 0
            wl_enqID = 0
            wl_enqNumber = 0
            ObjectForm.ObjFrmMyNewEnquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#Region "Fill cbo"

    ''' <summary>
    ''' Binds each lookup combo to the usrChild rows of one usrpID category, keeping only active
    ''' rows sorted by name. Region and customer type are loaded twice: once for the entry fields
    ''' and once for the grid search boxes. Each non-empty box is set to index 0 and then to -1, so
    ''' it ends bound with nothing selected and the user must choose.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Used only for licences of type Trial, to hold the total count of enquiries.
            Dim ll_MaxMins As Long
            '------Region
            Dim ls_SQL As String = ("SELECT usrcID, usrcName from usrChild Where usrpID =" & enumEnquirySubControls.Region & "")
            ' The active-flag literal comes from ClsValueParser.BooleanValue, so the SQL matches
            ' what the database stores for true.
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboRegion.DisplayMember = "usrcName"
            cboRegion.ValueMember = "usrcID"
            ' The count guard is needed because setting SelectedIndex to 0 on an empty ComboBox
            ' throws ArgumentOutOfRangeException.
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = 0
                cboRegion.SelectedIndex = -1
            End If

            '--------Customer type
            ls_SQL = "select usrcID, usrcName from usrChild Where usrpID = " & enumEnquirySubControls.ContactType & ""
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            cboCustType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboCustType.DisplayMember = "usrcName"
            cboCustType.ValueMember = "usrcID"
            If cboCustType.Items.Count > 0 Then
                cboCustType.SelectedIndex = 0
                cboCustType.SelectedIndex = -1
            End If

            '-------- Enquiry type
            ls_SQL = "select usrcID, usrcName from usrChild Where usrpID = " & enumEnquirySubControls.EnquiryType & ""
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            cboSource.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSource.DisplayMember = "usrcName"
            cboSource.ValueMember = "usrcID"
            If cboSource.Items.Count > 0 Then
                cboSource.SelectedIndex = 0
                cboSource.SelectedIndex = -1
            End If

            ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & enumEnquirySubControls.Priority & ""
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            cboPriority.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboPriority.DisplayMember = "usrcName"
            cboPriority.ValueMember = "usrcID"
            If cboPriority.Items.Count > 0 Then
                cboPriority.SelectedIndex = 0
                cboPriority.SelectedIndex = -1
            End If

            '--------Promocode
            ls_SQL = "Select PromId,PromNo From Promotion"

            ' Promotions are loaded with no active filter and no ORDER BY, so every promotion
            ' appears in the order the database returns.
            cboPromoNo.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboPromoNo.DisplayMember = "PromNo"
            cboPromoNo.ValueMember = "PromId"
            If cboPromoNo.Items.Count > 0 Then
                cboPromoNo.SelectedIndex = 0
                cboPromoNo.SelectedIndex = -1
            End If
            '----Grid
            '------Region
            ls_SQL = ("SELECT usrcID, usrcName from usrChild Where usrpID = " & enumEnquirySubControls.Region & "")
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            ' The search-area region box runs the same query again and gets its own data source,
            ' separate from cboRegion.
            cboSRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If

            '--------Customer typeS
            ls_SQL = ("SELECT usrcID, usrcName from usrChild Where usrpID =" & enumEnquirySubControls.ContactType & "")
            ls_SQL = ls_SQL & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL = ls_SQL & " ORDER BY usrcName ASC"
            cboSCustomerType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"
            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                cboSCustomerType.SelectedIndex = -1
            End If

            ' A trial licence shows the count of all Enquiry rows against a limit of 10, for every
            ' employee. For example, 7 rows gives "Trial Version Total : 7/10". Other licences
            ' show the fixed heading in black.
            If lg_LicenseType = enumLicenseType.Trial Then
                Dim ls_sql1 As String = "SELECT COUNT(*) FROM Enquiry"
                ll_MaxMins = clsDataStore.Access.GetSingleValue(ls_sql1)
                lblEnqTotal.Text = "Trial Version Total : " & ll_MaxMins & "/10"
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "Last 10 Enquiries"
                lblEnqTotal.ForeColor = Color.Black
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds grdMyEnquiry to just the reminded enquiry, and only if it belongs to the current
    ''' employee, then loads that enquiry into the fields. If the id is not found for this employee,
    ''' the grid is empty and wp_Retrieve shows its not-found message and clears the form.
    ''' </summary>
    Public Sub wp_FillByRemind()
        Try

            Dim ls_sql As String
            ' The enquiry time is formatted through ClsFieldParser as hours and minutes separated
            ' by ":".
            ls_sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") _
            & ",CusID,enqName,enqContactPerson,enqAddress,enqTelephone,enqmoblie,enqemail " _
            & " FROM Enquiry WHERE enqID=" & ll_RemindEnqID & " AND empid =" & ObjectForm.gl_EmpID _
            & " ORDER by EnqId"
            grdMyEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ls_sql = Nothing
            ' wp_Retrieve reads only wl_enqID, so this id has to be set before the call.
            wl_enqID = ll_RemindEnqID
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' One query fetches the enquiry, using LEFT JOINs to turn the source, priority, promotion and
    ''' status ids into names. A missing lookup row therefore gives a null name instead of dropping
    ''' the enquiry. Filtering on both enqID and empID means zero rows covers both a missing enquiry
    ''' and one assigned to another employee.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim ls_sql As String
            Dim odt_EnqDetail As New DataTable
            Dim ls_cusName As String
            Cursor = Cursors.WaitCursor
            ls_sql = "SELECT Enquiry.enqID," _
           & " Enquiry.enqDate," _
           & " Enquiry.enqTime," _
           & " Source.usrcName AS Source, " _
           & " Priority.usrcName AS Priority," _
           & " Enquiry.enqRefferredBy," _
           & " Enquiry.enqRemarks," _
           & " Promotion.promNo," _
           & " Enquiry.enqName," _
           & " Enquiry.enqContactPerson," _
           & " Enquiry.enqAddress, " _
           & " Enquiry.enqTelephone," _
           & " Enquiry.enqMoblie," _
           & " Enquiry.enqEmail," _
           & " Enquiry.enqWebsite," _
           & " Enquiry.enqAmount," _
           & " Enquiry.cusID," _
           & " Enquiry.enqCustType_usrcID, " _
           & " Enquiry.enqRegion_usrcID," _
           & " Enquiry.enqAttendedBy," _
           & "Enquiry.enqNextFupDate," _
           & "Enquiry.enqNextFupTime," _
           & "Enquiry.enqNextFupRemarks," _
           & " Status.syscName AS [Status]" _
           & " FROM (((Enquiry LEFT JOIN usrChild AS Source" _
           & " ON Enquiry.enqSource_usrcID = Source.usrcID)" _
           & " LEFT JOIN usrChild AS Priority" _
           & " ON Enquiry.enqPriority_usrcID = Priority.usrcID)" _
           & " LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) " _
           & " LEFT JOIN sysChild AS Status" _
           & " ON Enquiry.enqStatus_syscID = Status.syscID" _
           & " WHERE Enquiry.enqID =" & wl_enqID _
           & " AND Enquiry.empID =" & ObjectForm.gl_EmpID

            odt_EnqDetail = clsDataStore.Access.FillStatement(ls_sql)

            If odt_EnqDetail.Rows.Count > 0 Then
                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqId")) Then
                    txtEnquiryNo.Text = "<<NEW>>"
                Else
                    txtEnquiryNo.Text = odt_EnqDetail.Rows(0).Item("enqId")
                End If
                ' Date and time are assigned with no null check. A null there raises an exception,
                ' which is caught and shown in the Catch block.
                dtpEnqDate.Value = odt_EnqDetail.Rows(0).Item("enqDate")
                dtpEnqTime.Value = odt_EnqDetail.Rows(0).Item("enqTime")
                ' A null follow-up date or time resets the picker text instead of assigning
                ' DBNull.
                If Not IsDBNull(odt_EnqDetail.Rows(0).Item("enqNextFupDate")) Then
                    dtpNextFupDate.Value = odt_EnqDetail.Rows(0).Item("enqNextFupDate")
                Else
                    dtpNextFupDate.ResetText()
                End If
                If Not IsDBNull(odt_EnqDetail.Rows(0).Item("enqNextFupTime")) Then
                    dtpNextFupTime.Value = odt_EnqDetail.Rows(0).Item("enqNextFupTime")
                Else
                    dtpNextFupTime.ResetText()
                End If
                ' Each nullable text column becomes an empty string when null. The same pattern
                ' repeats for the other contact fields.
                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqName")) Then
                    txtName.Text = ""
                Else
                    txtName.Text = odt_EnqDetail.Rows(0).Item("enqName")
                End If

                ' Names longer than 20 characters are cut to their first 15 plus "...". A
                ' 25-character name therefore shows 18 characters, while names of 16 to 20
                ' characters appear in full.
                If txtName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(txtName.Text, 1, 15)
                    lblDisplay.Text = lblDisplay.Text + "..."
                Else
                    lblDisplay.Text = txtName.Text
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqContactPerson")) Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = odt_EnqDetail.Rows(0).Item("enqContactPerson")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqAddress")) Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = odt_EnqDetail.Rows(0).Item("enqAddress")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqTelephone")) Then
                    txtTelNo.Text = ""
                Else
                    txtTelNo.Text = odt_EnqDetail.Rows(0).Item("enqTelephone")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqMoblie")) Then
                    txtMobileNo.Text = ""
                Else
                    txtMobileNo.Text = odt_EnqDetail.Rows(0).Item("enqMoblie")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqEmail")) Then
                    txtEmailId.Text = ""
                Else
                    txtEmailId.Text = odt_EnqDetail.Rows(0).Item("enqEmail")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqWebsite")) Then
                    txtWebsite.Text = ""
                Else
                    txtWebsite.Text = odt_EnqDetail.Rows(0).Item("enqWebsite")
                End If

                ' These combos are set by display name, not by id. If the name is not among the
                ' active items loaded by wp_Fill, no list item is selected.
                If IsDBNull(odt_EnqDetail.Rows(0).Item("Source")) Then
                    cboSource.Text = ""
                Else
                    cboSource.Text = CStr(odt_EnqDetail.Rows(0).Item("Source"))
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("Priority")) Then
                    cboPriority.Text = ""
                Else
                    cboPriority.Text = odt_EnqDetail.Rows(0).Item("Priority")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("promNo")) Then
                    cboPromoNo.Text = ""
                Else
                    cboPromoNo.Text = odt_EnqDetail.Rows(0).Item("promNo")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqRefferredBy")) Then
                    txtReferredBy.Text = ""
                Else
                    txtReferredBy.Text = odt_EnqDetail.Rows(0).Item("enqRefferredBy")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqRemarks")) Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = odt_EnqDetail.Rows(0).Item("enqRemarks")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqNextFupRemarks")) Then
                    txtNextFupRemarks.Text = ""
                Else
                    txtNextFupRemarks.Text = odt_EnqDetail.Rows(0).Item("enqNextFupRemarks")
                End If

                ' This amount is temporary: it is replaced further down by the sum of the product
                ' lines.
                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqAmount")) Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = odt_EnqDetail.Rows(0).Item("enqAmount").ToString
                End If

                ' lblCusname is emptied when no customer is linked.
                If IsDBNull(odt_EnqDetail.Rows(0).Item("cusID")) Then
                    wl_cusID = 0
                    lblCusname.Text = ""
                Else
                    ' The customer name is fetched in a separate query by cusID, and wl_cusID
                    ' keeps the id for the other methods.
                    wl_cusID = odt_EnqDetail.Rows(0).Item("cusid")
                    ls_sql = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID
                    ls_cusName = clsDataStore.Access.GetSingleValue(ls_sql)
                    lblCusname.Text = ls_cusName
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqCustType_usrcID")) Then
                    ' Null customer type and region are set as SelectedValue 0, which is used here
                    ' as the no-selection value.
                    cboCustType.SelectedValue = 0
                Else
                    cboCustType.SelectedValue = odt_EnqDetail.Rows(0).Item("enqCustType_usrcID")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqRegion_usrcID")) Then
                    cboRegion.SelectedValue = 0
                Else
                    cboRegion.SelectedValue = odt_EnqDetail.Rows(0).Item("enqRegion_usrcID")
                End If

                If IsDBNull(odt_EnqDetail.Rows(0).Item("enqAttendedBy")) Then
                    txtAttendedBy.Text = ""
                Else
                    txtAttendedBy.Text = odt_EnqDetail.Rows(0).Item("enqAttendedBy")
                End If

                ' A null status is shown as "Open".
                If IsDBNull(odt_EnqDetail.Rows(0).Item("status")) Then
                    txtStatus.Text = "Open"
                Else
                    txtStatus.Text = odt_EnqDetail.Rows(0).Item("status")
                End If


                ' The INNER JOIN with Product leaves out any enquiry line whose product row does
                ' not exist.
                ls_sql = " SELECT EnquiryProduct.EPID as EPID," _
                & "EnquiryProduct.prodID as ProdID," _
                & " Product.prodName as ProdName," _
                & " EnquiryProduct.epQuantity as qty," _
                & "EnquiryProduct.epRate as rate," _
                & "EnquiryProduct.epAmount as amount" _
                & " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" _
                & " WHERE EnquiryProduct.enqID=" & wl_enqID

                ' The product table is cleared before it is refilled, as are the attachment, link
                ' and FTP tables below.
                dt_EnqProdDetail.Clear()
                ' Fills the existing table in place. The grid is bound and its EPID column hidden
                ' only when rows come back.
                clsDataStore.Access.FillStatement(ls_sql, dt_EnqProdDetail)
                If dt_EnqProdDetail.Rows.Count > 0 Then
                    grdProductDetail.DataSource = dt_EnqProdDetail
                    grdProductDetail.Columns(0).Visible = False
                End If

                ls_sql = "SELECT eaID,enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks " _
                & " FROM EnquiryAttachment WHERE enqID = " & wl_enqID

                ' Attachments, links and FTP files use the same clear-then-fill pattern. The first
                ' (id) column of each grid is hidden only when rows exist.
                odt_EnqAttachment.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqAttachment)
                If odt_EnqAttachment.Rows.Count > 0 Then
                    grdAttachment.Columns(0).Visible = False
                End If

                ls_sql = "SELECT elID,enqID,elFileName,elFilePath,elDate,elType_usrcID,elRemarks " _
                & " FROM EnquiryLink WHERE enqID = " & wl_enqID

                odt_EnqLink.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqLink)
                If odt_EnqLink.Rows.Count > 0 Then
                    grdLink.Columns(0).Visible = False
                End If

                ls_sql = "SELECT efID,enqID,efFileName,efDate,efType_usrcID,efRemarks,efFilesize " _
                & " FROM EnquiryFTP WHERE enqID = " & wl_enqID

                odt_EnqFTP.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqFTP)
                If odt_EnqFTP.Rows.Count > 0 Then
                    grdFTP.Columns(0).Visible = False
                End If

                ' The total amount is the sum of the product line amounts. SUM over no lines gives
                ' NULL, which is shown as "0"; lines of 100 and 250 show "350".
                ls_sql = " SELECT sum( EnquiryProduct.epAmount) as amount" _
                & " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" _
                & " WHERE EnquiryProduct.enqID =" & wl_enqID

                Dim lo_Amount As Object = clsDataStore.Access.GetSingleValue(ls_sql)
                If IsDBNull(lo_Amount) Then
                    txtAmount.Text = "0"
                Else
                    txtAmount.Text = lo_Amount.ToString
                End If
                ' Clears any validation marks left on the three required fields from an earlier
                ' save attempt.
                ErrNewEnquiry.SetError(txtName, "")
                ErrNewEnquiry.SetError(cboCustType, "")
                ErrNewEnquiry.SetError(cboRegion, "")
                ' Follow-up fields are locked for an existing enquiry. They are unlocked again by
                ' New or by a failed retrieve.
                txtNextFupRemarks.Enabled = False
                dtpNextFupDate.Enabled = False
                dtpNextFupTime.Enabled = False
            Else
                ' One message covers both a missing enquiry and one owned by another employee. The
                ' id is then zeroed and the form cleared, so it returns to the new-enquiry state.
                MsgBox("Enquiry No. " & wl_enqID & vbCrLf _
             & "Does not Exist!" & vbCrLf & "       Or " & vbCrLf _
             & "Enquiry is not assigned to you.",
             MsgBoxStyle.Information, "Invalid Enquiry No.")
                wl_enqID = 0
                wp_Clear()
                txtName.Focus()
                txtNextFupRemarks.Enabled = True
                dtpNextFupDate.Enabled = True
                dtpNextFupTime.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region


#Region "Button Events"

    ''' <summary>
    ''' Resets the form to a new enquiry: it zeroes wl_enqID, clears the fields and grid selection,
    ''' checks rights again, refreshes the attended-by value and unlocks the follow-up fields.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wl_enqID = 0
            wp_Clear()
            grdMyEnquiry.ClearSelection()
            wp_CheckRightsOnLoad()
            wp_GetAttendedBy()
            txtName.Focus()
            dtpNextFupDate.Enabled = True
            dtpNextFupTime.Enabled = True
            txtNextFupRemarks.Enabled = True
            grdProductDetail.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus away first gives the control being edited its leave and validation events
    ''' before wp_Save runs. The rights are then checked again for the saved state.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            txtRemarks.Focus()
            wp_Save()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is only tried while wf_CheckOpenEnquiry returns True. Otherwise the user is told
    ''' the enquiry is already booked, lost or cancelled.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If wf_CheckOpenEnquiry() = True Then
                wp_CheckCanDelete()
            Else
                MsgBox("Enquiry is already Booked/Lost/Cancelled.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

#End Region


End Class
