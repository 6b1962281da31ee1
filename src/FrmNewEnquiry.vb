Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' Module rights for this form, filled by wp_CheckRightsOnLoad through wf_CheckModuleRights and
    ''' read again by wp_CheckRightsOnGridClick. All three start False, so the grid-click check only
    ''' gives sensible results once the load check has run.
    ''' </summary>
    Private bw_Add, bw_Modify, bw_Delete As Boolean

#Region "Date Retrieve Business logic Functions"

    ''' <summary>
    ''' Styles the five grids by column index, so it must run after each grid has its columns. The
    ''' indexes match the column order that wp_TableFormat builds. For example, grdProductDetail
    ''' index 3 is ProdName and index 7 is IsDeleted. Reordering or inserting a column in those
    ''' tables means changing the indexes here too.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdNewEnquiry
                .Columns(0).HeaderText = "Enquiry No."
                .Columns(0).Width = 90
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Editions 1 and 2 hide column 2 (shown as Time). Any other edition value shows it
                ' as a read-only 120-wide column.
                Select Case lg_Edition
                    Case 1, 2
                        .Columns(2).Visible = False
                    Case Else
                        .Columns(2).HeaderText = "Time"
                        .Columns(2).Width = 120
                        .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                ' Column 3 of the enquiry grid stays hidden whatever the edition.
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Customer Name"
                .Columns(4).Width = 120
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Contact Person Name"
                .Columns(5).Width = 140
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Address"
                .Columns(6).Width = 120
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Mobile No"
                .Columns(7).Width = 100
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Email ID"
                .Columns(8).Width = 100
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).HeaderText = "Assigned To"
                .Columns(9).Width = 100
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' Index 0 to 2 hold the static key, EPID and ProdID, and index 7 holds IsDeleted. All
            ' four are hidden, so only name, quantity, rate and amount are visible.
            With grdProductDetail
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Product Name"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Qty"
                .Columns(4).Width = 90
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Rate"
                .Columns(5).Width = 90
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Amount"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Visible = False
            End With
            ' Index 5 and 6 are eaFilePath and eaType_usrcID, and index 8 is IsDeleted. Those are
            ' hidden, leaving date, file name and remarks visible.
            With grdAttachment
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 80
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 200
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 150
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False
            End With
            ' Unlike the attachment grid, index 4 (elFilePath) is shown here as File Path, before
            ' the file name at index 5.
            With grdLink
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 90
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Path"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 220
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "File Name"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 180
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).Visible = False
                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 170
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False
            End With
            ' The FTP table has the extra efFileSize column at index 8, which pushes IsDeleted to
            ' index 9. That is why this grid hides both 8 and 9.
            With grdFTP
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 80
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 200
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 150
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False
                .Columns(9).Visible = False
            End With
        Catch ex As Exception
            ' One handler covers every grid. A missing column index in an earlier grid (for
            ' example grdNewEnquiry) stops styling of all the grids after it and shows only the
            ' exception text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads one enquiry header by wl_enqNumber and copies row 0 into the form controls. Text
    ''' fields that are DBNull become empty strings, so a reload clears stale text rather than
    ''' leaving it.
    ''' </summary>
    Private Sub wp_RetrieveFromEnquiryNo()
        Try
            Dim l_dt_Header As New DataTable
            Dim sSql As String
            ' The usrChild table is joined twice under the aliases Source and Priority, so both
            ' display names come back in one row. LEFT JOINs keep the enquiry row even when the
            ' source, priority or promotion is missing; those columns then come back null.
            ' wl_enqNumber is concatenated without quotes, so its text must be numeric for the
            ' WHERE clause to parse.
            sSql = "SELECT Enquiry.enqID, Enquiry.enqDate, Enquiry.enqTime, Source.usrcName AS Source, Priority.usrcName AS Priority, Enquiry.enqRefferredBy, Enquiry.enqRemarks, Promotion.promNo, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqAmount, Enquiry.CusID,Enquiry.enqCustType_usrcID,Enquiry.enqRegion_usrcID FROM ((Enquiry LEFT JOIN usrChild AS Source ON  Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)  LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID WHERE (((Enquiry.enqID)=" & wl_enqNumber & "))"
            l_dt_Header = clsDataStore.Access.FillStatement(sSql)
            ' With no matching row, the method leaves after the message and every control keeps
            ' whatever it showed before.
            If l_dt_Header.Rows.Count = 0 Then
                MsgBox("Enquiry No. does not exits !", MsgBoxStyle.Exclamation, "Invalid Enquiry No.")
                Exit Sub
            End If
            ' A null enqID shows the <<NEW>> placeholder in place of a number.
            If IsDBNull(l_dt_Header.Rows(0).Item("enqId")) Then
                txtEnquiryNo.Text = "<<NEW>>"
            Else
                txtEnquiryNo.Text = l_dt_Header.Rows(0).Item("enqId")
            End If
            ' enqDate and enqTime are assigned without a DBNull check. A null in either raises an
            ' exception at this point, so the handler fires and none of the later fields are
            ' filled.
            dtpEnqDate.Value = l_dt_Header.Rows(0).Item("enqDate")
            dtpEnqTime.Value = l_dt_Header.Rows(0).Item("enqTime")
            If IsDBNull(l_dt_Header.Rows(0).Item("enqName")) Then
                txtName.Text = ""
            Else
                txtName.Text = l_dt_Header.Rows(0).Item("enqName")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqAddress")) Then
                txtAddress.Text = ""
            Else
                txtAddress.Text = l_dt_Header.Rows(0).Item("enqAddress")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqTelephone")) Then
                txtTelNo.Text = ""
            Else
                txtTelNo.Text = l_dt_Header.Rows(0).Item("enqTelephone")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqMoblie")) Then
                txtMobileNo.Text = ""
            Else
                txtMobileNo.Text = l_dt_Header.Rows(0).Item("enqMoblie")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqEmail")) Then
                txtEmailId.Text = ""
            Else
                txtEmailId.Text = l_dt_Header.Rows(0).Item("enqEmail")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqWebsite")) Then
                txtWebsite.Text = ""
            Else
                txtWebsite.Text = l_dt_Header.Rows(0).Item("enqWebsite")
            End If
            ' Customer type is matched by SelectedValue using the stored ID. This only selects an
            ' item when the combo's values are those usrcIDs. A null ID sets the Text to empty
            ' instead.
            If IsDBNull(l_dt_Header.Rows(0).Item("enqCustType_usrcID")) Then
                cboCustType.Text = ""
            Else
                cboCustType.SelectedValue = l_dt_Header.Rows(0).Item("enqCustType_usrcID")
            End If
            ' Source and priority are matched by display text from the joined usrChild aliases,
            ' not by ID, so the combo item text must equal usrcName exactly.
            If IsDBNull(l_dt_Header.Rows(0).Item("Source")) Then
                cboSource.Text = ""
            Else
                cboSource.Text = l_dt_Header.Rows(0).Item("Source")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("Priority")) Then
                cboPriority.Text = ""
            Else
                cboPriority.Text = l_dt_Header.Rows(0).Item("Priority")
            End If
            ' The promotion number comes from the LEFT JOIN. An enquiry without a promotion gives
            ' null here and clears the combo.
            If IsDBNull(l_dt_Header.Rows(0).Item("promNo")) Then
                cboPromoNo.Text = ""
            Else
                cboPromoNo.Text = l_dt_Header.Rows(0).Item("promNo")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqRefferredBy")) Then
                txtReferredBy.Text = ""
            Else
                txtReferredBy.Text = l_dt_Header.Rows(0).Item("enqRefferredBy")
            End If
            If IsDBNull(l_dt_Header.Rows(0).Item("enqRemarks")) Then
                txtRemarks.Text = ""
            Else
                txtRemarks.Text = l_dt_Header.Rows(0).Item("enqRemarks")
            End If
            ' This check runs after the fields are filled. A wl_enqID of zero shows the not-exists
            ' message but leaves the loaded values on screen.
            If wl_enqID = 0 Then
                MsgBox("Enquiry No. does not exits !", MsgBoxStyle.Exclamation, "Invalid Enquiry No.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub



    '********************************Function for Delete***********************************************

    Private Sub wp_CheckCanDelete()
        'Check all parameters before Deletion.
        Dim Coll_Delete As New Collection
        ' Holds the Yes/No answer from the delete confirmation.
        Dim res As DialogResult
        Try
            'CHECK FOR VALID DELETION
            If wl_enqID > 0 Then
                ' Deletion needs a positive wl_enqID plus an explicit Yes. Answering No returns
                ' without calling wp_Delete and without any message.
                res = MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If res = DialogResult.Yes Then
                    wp_Delete()
                End If
            Else
                ' Reached when wl_enqID is zero or negative, meaning no saved enquiry is selected.
                MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
#Region "Rights Functions"
    ''' <summary>
    ''' Sets toolbar items 0, 2 and 4 and the four add buttons from the current profile's rights.
    ''' Nothing here runs when the profile ID is -1, so that profile keeps the designer's enabled
    ''' states.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then
                ' Module 7 supplies the add, modify and delete flags used for the toolbar. The
                ' window caption is set only inside this branch.
                Call wf_CheckModuleRights(7, bw_Add, bw_Modify, bw_Delete)
                Me.Text = "Organization Enquiry"
                ' Items 0 and 2 both follow the add right first. Item 2 may then be changed again
                ' by the combined check below.
                If bw_Add = False Then
                    TlStrip.Items.Item(0).Enabled = False
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items.Item(0).Enabled = True
                    TlStrip.Items.Item(2).Enabled = True
                End If
                ' Item 2 is forced off only when both rights are False, and forced on only when
                ' both are True. Mixed rights keep the add-based state. For example, add True with
                ' modify False leaves item 2 enabled from the step above, while add False with
                ' modify True leaves it disabled.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items.Item(2).Enabled = True
                End If
                ' Item 4 follows the delete right alone.
                If bw_Delete = False Then
                    TlStrip.Items.Item(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items.Item(4).Enabled = True
                End If
                ' This is a separate lookup of prCanView for module 1 and this profile. It governs
                ' the four quick-add buttons, independent of the module 7 rights above. The
                ' literal 1 concatenates to the text "modID = 1".
                Dim sSql As String = "SELECT prCanView FROM ProfileRights WHERE modID = " & 1 & " AND profID = " & ObjectForm.gl_ProfileID
                Dim bl_CanView As Boolean = CBool(clsDataStore.Access.GetSingleValue(sSql))
                If bl_CanView = True Then
                    btnAddCustomerType.Enabled = True
                    btnAddRegion.Enabled = True
                    btnAddSource.Enabled = True
                    btnAddPriority.Enabled = True
                Else
                    btnAddCustomerType.Enabled = False
                    btnAddRegion.Enabled = False
                    btnAddSource.Enabled = False
                    btnAddPriority.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' After a grid click, item 2 follows the modify right alone. With add True and modify False,
    ''' item 2 is enabled after load but turns disabled once a row is clicked.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not ObjectForm.gl_ProfileID = -1 Then
                If bw_Modify = True Then
                    TlStrip.Items.Item(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
#Region "Product Detail Table Format"
    ''' <summary>
    ''' Rebuilds four in-memory tables, each followed at once by its own fill routine, in this
    ''' order: product detail, attachments, links, FTP. Each table has an auto-increment Long
    ''' primary key for local row identity, a database ID column defaulting to 0, and an IsDeleted
    ''' flag defaulting to False. Assigning a new DataTable discards any unsaved rows held in the
    ''' previous one.
    ''' </summary>
    Private Sub wp_TableFormat()
        Try
            dt_EnqProdDetail = New DataTable
            ' Columns.Add() with no arguments creates a String column with a generated name. The
            ' code renames it and then changes its type, which is allowed because the table holds
            ' no rows yet.
            dt_EnqProdDetail.Columns.Add.ColumnName = "EPDetailStaticID"
            dt_EnqProdDetail.Columns("EPDetailStaticID").DataType = GetType(Long)
            ' The key is auto-incremented from seed 1 with the default step of 1. New rows get 1,
            ' 2, 3 and so on, whatever EPID they carry.
            dt_EnqProdDetail.PrimaryKey = New DataColumn() {dt_EnqProdDetail.Columns("EPDetailStaticID")}
            dt_EnqProdDetail.Columns("EPDetailStaticID").AutoIncrement = True
            dt_EnqProdDetail.Columns("EPDetailStaticID").AutoIncrementSeed = 1

            dt_EnqProdDetail.Columns.Add.ColumnName = "EPID"
            dt_EnqProdDetail.Columns("EPID").DataType = GetType(Long)
            ' EPID and ProdID default to 0, so a row added without them carries 0 rather than
            ' DBNull.
            dt_EnqProdDetail.Columns("EPID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add.ColumnName = "ProdID"
            dt_EnqProdDetail.Columns("ProdID").DataType = GetType(Long)
            dt_EnqProdDetail.Columns("ProdID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add.ColumnName = "ProdName"
            dt_EnqProdDetail.Columns("ProdName").DataType = GetType(String)
            dt_EnqProdDetail.Columns("ProdName").DefaultValue = ""

            dt_EnqProdDetail.Columns.Add.ColumnName = "Qty"
            dt_EnqProdDetail.Columns("Qty").DataType = GetType(Double)
            dt_EnqProdDetail.Columns("Qty").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add.ColumnName = "Rate"
            dt_EnqProdDetail.Columns("Rate").DataType = GetType(Double)
            dt_EnqProdDetail.Columns("Rate").DefaultValue = 0

            ' Amount is a plain column, not an expression over Qty and Rate. Whatever code adds a
            ' row must set it; otherwise it stays at the default 0.
            dt_EnqProdDetail.Columns.Add.ColumnName = "Amount"
            dt_EnqProdDetail.Columns("Amount").DataType = GetType(Double)
            dt_EnqProdDetail.Columns("Amount").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add.ColumnName = "IsDeleted"
            dt_EnqProdDetail.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_EnqProdDetail.Columns("IsDeleted").DefaultValue = False

            ' The product table must be fully defined before this call, because the fill routine
            ' runs against dt_EnqProdDetail as built above.
            Call wp_EnqProductDetail()
            odt_EnqAttachment = New DataTable
            odt_EnqAttachment.Columns.Add.ColumnName = "AttStaticID"
            odt_EnqAttachment.Columns("AttStaticID").DataType = GetType(Long)
            ' Same keying scheme as the product table: AttStaticID is local and counts up from 1,
            ' while eaID defaults to 0.
            odt_EnqAttachment.PrimaryKey = New DataColumn() {odt_EnqAttachment.Columns("AttStaticID")}
            odt_EnqAttachment.Columns("AttStaticID").AutoIncrement = True
            odt_EnqAttachment.Columns("AttStaticID").AutoIncrementSeed = 1

            odt_EnqAttachment.Columns.Add.ColumnName = "eaID"
            odt_EnqAttachment.Columns("eaID").DataType = GetType(Long)
            odt_EnqAttachment.Columns("eaID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add.ColumnName = "enqID"
            odt_EnqAttachment.Columns("enqID").DataType = GetType(Long)
            odt_EnqAttachment.Columns("enqID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add.ColumnName = "eaDate"
            ' eaDate has no default, so a row added without a date holds DBNull here.
            odt_EnqAttachment.Columns("eaDate").DataType = GetType(Date)

            odt_EnqAttachment.Columns.Add.ColumnName = "eaFileName"
            odt_EnqAttachment.Columns("eaFileName").DataType = GetType(String)
            odt_EnqAttachment.Columns("eaFileName").DefaultValue = ""

            odt_EnqAttachment.Columns.Add.ColumnName = "eaFilePath"
            odt_EnqAttachment.Columns("eaFilePath").DataType = GetType(String)
            odt_EnqAttachment.Columns("eaFilePath").DefaultValue = ""

            odt_EnqAttachment.Columns.Add.ColumnName = "eaType_usrcID"
            odt_EnqAttachment.Columns("eaType_usrcID").DataType = GetType(Long)
            odt_EnqAttachment.Columns("eaType_usrcID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add.ColumnName = "eaRemarks"
            odt_EnqAttachment.Columns("eaRemarks").DataType = GetType(String)
            odt_EnqAttachment.Columns("eaRemarks").DefaultValue = ""

            odt_EnqAttachment.Columns.Add.ColumnName = "IsDeleted"
            odt_EnqAttachment.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_EnqAttachment.Columns("IsDeleted").DefaultValue = False
            ' Called only after all nine attachment columns exist. These columns match the indexes
            ' that wp_AddTableStyles uses for grdAttachment.
            Call wp_FillAttachment()

            odt_EnqLink = New DataTable
            odt_EnqLink.Columns.Add.ColumnName = "elStaticID"
            odt_EnqLink.Columns("elStaticID").DataType = GetType(Long)
            odt_EnqLink.PrimaryKey = New DataColumn() {odt_EnqLink.Columns("elStaticID")}
            odt_EnqLink.Columns("elStaticID").AutoIncrement = True
            odt_EnqLink.Columns("elStaticID").AutoIncrementSeed = 1

            odt_EnqLink.Columns.Add.ColumnName = "elID"
            odt_EnqLink.Columns("elID").DataType = GetType(Long)
            odt_EnqLink.Columns("elID").DefaultValue = 0

            odt_EnqLink.Columns.Add.ColumnName = "enqID"
            odt_EnqLink.Columns("enqID").DataType = GetType(Long)
            odt_EnqLink.Columns("enqID").DefaultValue = 0

            odt_EnqLink.Columns.Add.ColumnName = "elDate"
            ' elDate also has no default and stays DBNull unless the adding code sets it.
            odt_EnqLink.Columns("elDate").DataType = GetType(Date)

            odt_EnqLink.Columns.Add.ColumnName = "elFilePath"
            odt_EnqLink.Columns("elFilePath").DataType = GetType(String)
            odt_EnqLink.Columns("elFilePath").DefaultValue = ""

            odt_EnqLink.Columns.Add.ColumnName = "elFileName"
            odt_EnqLink.Columns("elFileName").DataType = GetType(String)
            odt_EnqLink.Columns("elFileName").DefaultValue = ""

            odt_EnqLink.Columns.Add.ColumnName = "elType_usrcID"
            odt_EnqLink.Columns("elType_usrcID").DataType = GetType(Long)
            odt_EnqLink.Columns("elType_usrcID").DefaultValue = 0

            odt_EnqLink.Columns.Add.ColumnName = "elRemarks"
            odt_EnqLink.Columns("elRemarks").DataType = GetType(String)
            odt_EnqLink.Columns("elRemarks").DefaultValue = ""

            odt_EnqLink.Columns.Add.ColumnName = "IsDeleted"
            odt_EnqLink.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_EnqLink.Columns("IsDeleted").DefaultValue = False
            ' The link table follows the same nine-column layout, except that file path comes
            ' before file name. grdLink's index 4 and 5 headers depend on that order.
            Call wp_FillLink()
            odt_EnqFTP = New DataTable
            odt_EnqFTP.Columns.Add.ColumnName = "efStaticID"
            odt_EnqFTP.Columns("efStaticID").DataType = GetType(Long)
            odt_EnqFTP.PrimaryKey = New DataColumn() {odt_EnqFTP.Columns("efStaticID")}
            odt_EnqFTP.Columns("efStaticID").AutoIncrement = True
            odt_EnqFTP.Columns("efStaticID").AutoIncrementSeed = 1

            odt_EnqFTP.Columns.Add.ColumnName = "efID"
            odt_EnqFTP.Columns("efID").DataType = GetType(Long)
            odt_EnqFTP.Columns("efID").DefaultValue = 0

            odt_EnqFTP.Columns.Add.ColumnName = "enqID"
            odt_EnqFTP.Columns("enqID").DataType = GetType(Long)
            odt_EnqFTP.Columns("enqID").DefaultValue = 0

            odt_EnqFTP.Columns.Add.ColumnName = "efDate"
            odt_EnqFTP.Columns("efDate").DataType = GetType(Date)

            odt_EnqFTP.Columns.Add.ColumnName = "efFileName"
            odt_EnqFTP.Columns("efFileName").DataType = GetType(String)
            odt_EnqFTP.Columns("efFileName").DefaultValue = ""

            odt_EnqFTP.Columns.Add.ColumnName = "efFilePath"
            odt_EnqFTP.Columns("efFilePath").DataType = GetType(String)
            odt_EnqFTP.Columns("efFilePath").DefaultValue = ""

            odt_EnqFTP.Columns.Add.ColumnName = "efType_usrcID"
            odt_EnqFTP.Columns("efType_usrcID").DataType = GetType(Long)
            odt_EnqFTP.Columns("efType_usrcID").DefaultValue = 0

            odt_EnqFTP.Columns.Add.ColumnName = "efRemarks"
            odt_EnqFTP.Columns("efRemarks").DataType = GetType(String)
            odt_EnqFTP.Columns("efRemarks").DefaultValue = ""

            ' efFileSize exists only in the FTP table. It defaults to 0 and takes index 8, so
            ' IsDeleted moves to index 9.
            odt_EnqFTP.Columns.Add.ColumnName = "efFileSize"
            odt_EnqFTP.Columns("efFileSize").DataType = GetType(Double)
            odt_EnqFTP.Columns("efFileSize").DefaultValue = 0

            odt_EnqFTP.Columns.Add.ColumnName = "IsDeleted"
            odt_EnqFTP.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_EnqFTP.Columns("IsDeleted").DefaultValue = False
            ' The FTP table is built and filled last. An exception reaching the handler from any
            ' earlier step leaves it and any other later tables unbuilt.
            Call wp_FillFTP()
        Catch ex As Exception
            ' A single handler covers all four tables. For example, an exception from
            ' wp_FillAttachment that reaches here stops odt_EnqLink and odt_EnqFTP from being
            ' recreated.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
