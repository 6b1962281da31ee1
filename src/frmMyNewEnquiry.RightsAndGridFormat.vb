' Controls an enquiry entry screen: it enables toolbar items and lookup buttons from the user's
' rights, routes save and delete requests, and builds the in-memory tables behind the product,
' attachment, link and FTP grids. On load, the rights are read once into three form-level flags,
' and the grid-click handler reuses those flags without querying again. wp_TableFormat creates
' each DataTable and binds it to its grid straight away. wp_AddTableStyles then formats every grid
' by column index, so it must run after binding, and the column order built here must match the
' indexes it uses. Every routine shows exceptions in a critical message box instead of letting
' them propagate.
Imports System.Windows.Forms
Imports System.Data
Imports EQMS.BasCommon

Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Rights flags for add, modify and delete. They are passed to wf_CheckModuleRights in
    ''' wp_CheckRightsOnLoad and read again in wp_CheckRightsOnGridClick, so that routine depends on
    ''' the load routine having run first; until then they hold the Boolean default, False.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

#Region "Form Events"
    ''' <summary>
    ''' Returns True only when the status column of the current enquiry (wl_enqID) reads as 0, and
    ''' False for any other value. If the query throws, the message is shown and the function ends
    ''' without a Return, so Visual Basic hands back the default, False.
    ''' </summary>
    Private Function wf_CheckOpenEnquiry() As Boolean

        Dim ls_SQL As String
        Dim ll_EnqId As Long

        Try

            ' Reads the status foreign key of the enquiry now on screen, not its id, even though
            ' the local that holds the result is named as an id.
            ls_SQL = "SELECT enqStatus_syscID FROM Enquiry WHERE enqid=" & wl_enqID
            ll_EnqId = clsDataStore.Access.GetSingleValue(ls_SQL)
            ' A zero status is the only case treated as open; every non-zero status counts as not
            ' open.
            If ll_EnqId = 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_SQL = Nothing
            ll_EnqId = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Closing the form raises the usual FormClosing and FormClosed events, so any handlers for
    ''' them run inside this Try; an exception from them is shown rather than crashing the app.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the saved rights to the toolbar and to the four quick-add buttons. A profile ID of
    ''' -1 skips every check, which leaves all these controls in whatever state they already had.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Dim lb_Val As Boolean
        Dim ls_SQL As String

        Try

            ' Toolbar items are addressed by position (0, 2 and 4), so reordering the strip's
            ' items changes which button each right controls.
            If Not ObjectForm.gl_ProfileID = -1 Then
                ' Module number 27 selects which module's add, modify and delete rights fill the
                ' three flags.
                Call wf_CheckModuleRights(27, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If

                ' This block only overrides item 2 when both flags agree. With Add True and Modify
                ' False, item 2 stays enabled from the block above. With Add False and Modify
                ' True, it stays disabled.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                If bw_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items(4).Enabled = True
                End If

                ' The four quick-add lookup buttons follow a different rights row: the view right
                ' of module 1 for this profile, rather than module 27.
                ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 1 & " AND profID = " & ObjectForm.gl_ProfileID
                lb_Val = clsDataStore.Access.GetSingleValue(ls_SQL)
                ' The single value is converted implicitly to Boolean, so any non-zero result
                ' enables the buttons and zero disables them.
                If lb_Val Then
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
    ''' Delete only goes ahead when a saved enquiry is loaded (wl_enqID &gt; 0) and the user answers
    ''' Yes. Answering No does nothing, and with no enquiry loaded the user gets a warning instead.
    ''' </summary>
    Private Sub wp_CheckCanDelete()

        Dim lc_Collection As New Collection

        Try
            If wl_enqID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call wp_Delete()
                End If
            Else
                MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole save: it applies the licence row limit, validates the form, inserts or
    ''' updates the enquiry, then resets and reloads the screen. Nothing after validation runs if
    ''' wf_Isvalid returns False.
    ''' </summary>
    Private Sub wp_Save()

        Dim ll_Count As Long
        Dim ll_Msg As Long
        Dim ls_URL1 As String
        Dim ls_SQL As String
        Dim ll_CNT As Long

        Try
            ' Only licence type 0 is limited. It counts every row in Enquiry, not just this user's
            ' rows, and compares the count with log_DataLock.
            If lg_LicenseType = 0 Then
                ls_SQL = "SELECT COUNT(*) FROM Enquiry"
                ll_CNT = clsDataStore.Access.GetSingleValue(ls_SQL)
                ' With log_DataLock = 10, a count of 10 blocks the save while a count of 9 lets it
                ' go ahead, because the test is greater-than-or-equal.
                If ll_CNT >= log_DataLock Then
                    ll_Msg = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail now", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "EQMS")
                    ' 6 is the value of MsgBoxResult.Yes, so the mailto link opens only when the
                    ' user answers Yes. A wait cursor is shown while wp_ProcessInfo handles it.
                    If ll_Msg = 6 Then
                        ls_URL1 = "mailto:sales@vendor.example?subject=Intersted to buy Eqms " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        Call wp_ProcessInfo(ls_URL1)
                        Cursor = Cursors.Arrow
                    End If
                    ' The save is abandoned once the limit is reached, whichever button the user
                    ' picked.
                    Exit Sub
                End If
            End If
            ' wl_enqID decides the path: 0 means the enquiry is new and gets inserted, and any
            ' other value updates that enquiry.
            If wf_Isvalid() Then
                If wl_enqID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' After the write, the form is cleared and the list refilled. The attended-by list
                ' is then reloaded, and the next follow-up date, time and remarks are enabled for
                ' the next entry.
                wp_Clear()
                wp_Fill()
                Call wp_GetAttendedBy()
                dtpNextFupDate.Enabled = True
                dtpNextFupTime.Enabled = True
                txtNextFupRemarks.Enabled = True
                ' Column 0 of the product grid is the local auto-increment key, and it is hidden
                ' again here after the refresh.
                grdProductDetail.Columns(0).Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
#End Region

#Region "Table Format"

    ''' <summary>
    ''' Builds the four detail tables in memory (products, attachments, links, FTP files) and binds
    ''' each one right after it is built. Each table has a local auto-increment key seeded at 1 as
    ''' its primary key, so rows can be told apart before they have a database id. The database id
    ''' and parent enquiry id columns default to 0. An IsDeleted flag marks removed rows so they can
    ''' be hidden without being taken out of the table.
    ''' </summary>
    Private Sub wp_TableFormat()

        Try

            ' Column order here fixes the grid indexes: 0 local key, 1 EPID, 2 ProdID, 3 ProdName,
            ' 4 Qty, 5 Rate, 6 Amount, 7 IsDeleted, which matches the columns wp_AddTableStyles
            ' hides and labels.
            dt_EnqProdDetail = New DataTable
            dt_EnqProdDetail.Columns.Add().ColumnName = "EPDetailStaticID"
            dt_EnqProdDetail.Columns("EPDetailStaticID").DataType = GetType(System.Int64)
            ' The key column has to be its own primary key so that Rows.Find and row identity work
            ' even while EPID is still 0 for rows not yet saved.
            dt_EnqProdDetail.PrimaryKey = New DataColumn() {dt_EnqProdDetail.Columns("EPDetailStaticID")}
            dt_EnqProdDetail.Columns("EPDetailStaticID").AutoIncrement = True
            dt_EnqProdDetail.Columns("EPDetailStaticID").AutoIncrementSeed = 1

            dt_EnqProdDetail.Columns.Add().ColumnName = "EPID"
            dt_EnqProdDetail.Columns("EPID").DataType = GetType(System.Int64)
            dt_EnqProdDetail.Columns("EPID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "ProdID"
            dt_EnqProdDetail.Columns("ProdID").DataType = GetType(System.Int64)
            dt_EnqProdDetail.Columns("ProdID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "ProdName"
            dt_EnqProdDetail.Columns("ProdName").DataType = GetType(System.String)
            dt_EnqProdDetail.Columns("ProdName").DefaultValue = ""

            dt_EnqProdDetail.Columns.Add().ColumnName = "Qty"
            dt_EnqProdDetail.Columns("Qty").DataType = GetType(System.Double)
            dt_EnqProdDetail.Columns("Qty").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "Rate"
            dt_EnqProdDetail.Columns("Rate").DataType = GetType(System.Double)
            dt_EnqProdDetail.Columns("Rate").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "Amount"
            dt_EnqProdDetail.Columns("Amount").DataType = GetType(System.Double)
            dt_EnqProdDetail.Columns("Amount").DefaultValue = 0

            ' IsDeleted defaults to False so new rows pass the view filter and show in the grid
            ' until they are flagged.
            dt_EnqProdDetail.Columns.Add().ColumnName = "IsDeleted"
            dt_EnqProdDetail.Columns("IsDeleted").DataType = GetType(System.Boolean)
            dt_EnqProdDetail.Columns("IsDeleted").DefaultValue = False

            ' The grid is bound now, before the other tables exist, so it picks up this table's
            ' finished column set.
            Call wp_EnqProductDetail()

            ' Attachment table order: 0 local key, 1 eaID, 2 enqID, 3 eaDate, 4 eaFileName, 5
            ' eaFilePath, 6 eaType_usrcID, 7 eaRemarks, 8 IsDeleted.
            odt_EnqAttachment = New DataTable

            odt_EnqAttachment.Columns.Add().ColumnName = "AttStaticID"
            odt_EnqAttachment.Columns("AttStaticID").DataType = GetType(System.Int64)
            odt_EnqAttachment.PrimaryKey = New DataColumn() {odt_EnqAttachment.Columns("AttStaticID")}
            odt_EnqAttachment.Columns("AttStaticID").AutoIncrement = True
            odt_EnqAttachment.Columns("AttStaticID").AutoIncrementSeed = 1

            odt_EnqAttachment.Columns.Add().ColumnName = "eaID"
            odt_EnqAttachment.Columns("eaID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns("eaID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add().ColumnName = "enqID"
            odt_EnqAttachment.Columns("enqID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns("enqID").DefaultValue = 0

            ' The date column has no default, so a new row holds DBNull here until a date is
            ' assigned.
            odt_EnqAttachment.Columns.Add().ColumnName = "eaDate"
            odt_EnqAttachment.Columns("eaDate").DataType = GetType(System.DateTime)

            odt_EnqAttachment.Columns.Add().ColumnName = "eaFileName"
            odt_EnqAttachment.Columns("eaFileName").DataType = GetType(System.String)
            odt_EnqAttachment.Columns("eaFileName").DefaultValue = ""

            odt_EnqAttachment.Columns.Add().ColumnName = "eaFilePath"
            odt_EnqAttachment.Columns("eaFilePath").DataType = GetType(System.String)
            odt_EnqAttachment.Columns("eaFilePath").DefaultValue = ""

            odt_EnqAttachment.Columns.Add().ColumnName = "eaType_usrcID"
            odt_EnqAttachment.Columns("eaType_usrcID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns("eaType_usrcID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add().ColumnName = "eaRemarks"
            odt_EnqAttachment.Columns("eaRemarks").DataType = GetType(System.String)
            odt_EnqAttachment.Columns("eaRemarks").DefaultValue = ""


            odt_EnqAttachment.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqAttachment.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqAttachment.Columns("IsDeleted").DefaultValue = False

            Call wp_FillAttachment()

            ' Link table order: 0 local key, 1 elID, 2 enqID, 3 elDate, 4 elFilePath, 5
            ' elFileName, 6 elType_usrcID, 7 elRemarks, 8 IsDeleted. The path comes before the
            ' name here, the reverse of the attachment table.
            odt_EnqLink = New DataTable

            odt_EnqLink.Columns.Add().ColumnName = "elStaticID"
            odt_EnqLink.Columns("elStaticID").DataType = GetType(System.Int64)
            odt_EnqLink.PrimaryKey = New DataColumn() {odt_EnqLink.Columns("elStaticID")}
            odt_EnqLink.Columns("elStaticID").AutoIncrement = True
            odt_EnqLink.Columns("elStaticID").AutoIncrementSeed = 1

            odt_EnqLink.Columns.Add().ColumnName = "elID"
            odt_EnqLink.Columns("elID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns("elID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "enqID"
            odt_EnqLink.Columns("enqID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns("enqID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "elDate"
            odt_EnqLink.Columns("elDate").DataType = GetType(System.DateTime)

            odt_EnqLink.Columns.Add().ColumnName = "elFilePath"
            odt_EnqLink.Columns("elFilePath").DataType = GetType(System.String)
            odt_EnqLink.Columns("elFilePath").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "elFileName"
            odt_EnqLink.Columns("elFileName").DataType = GetType(System.String)
            odt_EnqLink.Columns("elFileName").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "elType_usrcID"
            odt_EnqLink.Columns("elType_usrcID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns("elType_usrcID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "elRemarks"
            odt_EnqLink.Columns("elRemarks").DataType = GetType(System.String)
            odt_EnqLink.Columns("elRemarks").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqLink.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqLink.Columns("IsDeleted").DefaultValue = False

            Call wp_FillLink()

            ' The FTP table has one more column than the attachment table, efFileSize at index 8,
            ' which pushes IsDeleted to index 9.
            odt_EnqFTP = New DataTable

            odt_EnqFTP.Columns.Add().ColumnName = "efStaticID"
            odt_EnqFTP.Columns("efStaticID").DataType = GetType(System.Int64)
            odt_EnqFTP.PrimaryKey = New DataColumn() {odt_EnqFTP.Columns("efStaticID")}
            odt_EnqFTP.Columns("efStaticID").AutoIncrement = True
            odt_EnqFTP.Columns("efStaticID").AutoIncrementSeed = 1

            odt_EnqFTP.Columns.Add().ColumnName = "efID"
            odt_EnqFTP.Columns("efID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns("efID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "enqID"
            odt_EnqFTP.Columns("enqID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns("enqID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "efDate"
            odt_EnqFTP.Columns("efDate").DataType = GetType(System.DateTime)

            odt_EnqFTP.Columns.Add().ColumnName = "efFileName"
            odt_EnqFTP.Columns("efFileName").DataType = GetType(System.String)
            odt_EnqFTP.Columns("efFileName").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efFilePath"
            odt_EnqFTP.Columns("efFilePath").DataType = GetType(System.String)
            odt_EnqFTP.Columns("efFilePath").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efType_usrcID"
            odt_EnqFTP.Columns("efType_usrcID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns("efType_usrcID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "efRemarks"
            odt_EnqFTP.Columns("efRemarks").DataType = GetType(System.String)
            odt_EnqFTP.Columns("efRemarks").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efFileSize"
            odt_EnqFTP.Columns("efFileSize").DataType = GetType(System.Double)
            odt_EnqFTP.Columns("efFileSize").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqFTP.Columns("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqFTP.Columns("IsDeleted").DefaultValue = False

            Call wp_FillFTP()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Binding a DataTable to a DataGridView shows its DefaultView, so setting RowFilter on that
    ''' view hides soft-deleted rows while they stay in the table.
    ''' </summary>
    Private Sub wp_FillAttachment()

        Try

            ' The filter is set before DataSource is assigned, so the grid never shows rows
            ' flagged as deleted, even briefly.
            odt_EnqAttachment.DefaultView.RowFilter = "IsDeleted = False"
            grdAttachment.DataSource = odt_EnqAttachment

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillLink()
        Try

            odt_EnqLink.DefaultView.RowFilter = "IsDeleted = False"
            grdLink.DataSource = odt_EnqLink

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillFTP()

        Try

            odt_EnqFTP.DefaultView.RowFilter = "IsDeleted = False"
            grdFTP.DataSource = odt_EnqFTP

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same job for the product table. The lower-case false in the filter is valid because
    ''' DataView filter expressions ignore case in Boolean literals.
    ''' </summary>
    Private Sub wp_EnqProductDetail()

        Try
            dt_EnqProdDetail.DefaultView.RowFilter = "IsDeleted=false"
            grdProductDetail.DataSource = dt_EnqProdDetail

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Formats all five grids by column position, so it assumes each grid is already bound and that
    ''' its source columns come in the order built in wp_TableFormat or returned by the search
    ''' query. A missing index throws, and the catch then stops every grid that follows from being
    ''' formatted.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try

            ' The main list is bound in wp_FillSearchData, so its indexes must match the column
            ' order of the search SQL. Column 3 is always hidden.
            With grdMyEnquiry
                .Columns(0).HeaderText = "Enquiry No."
                .Columns(0).Width = 100
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' lg_Edition 1, 2 or 6 hides column 2 of the main list; every other edition shows
                ' it with the heading Time.
                Select Case lg_Edition
                    Case 1, 2, 6
                        .Columns(2).Visible = False
                    Case Else
                        .Columns(2).HeaderText = "Time"
                        .Columns(2).Width = 120
                        .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End Select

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

                .Columns(7).HeaderText = "Telephone No"
                .Columns(7).Width = 120
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 8 gets the Mobile No heading for editions 1, 2, 3, 4 and 7 and is hidden
                ' for edition 6. Any other edition matches no Case and keeps the grid's default
                ' heading and visibility.
                Select Case lg_Edition
                    Case 1, 2, 3, 4, 7
                        .Columns(8).HeaderText = "Mobile No"
                        .Columns(8).Width = 100
                        .Columns(8).ReadOnly = True
                        .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case 6
                        .Columns(8).Visible = False
                End Select

                .Columns(9).HeaderText = "Email ID"
                .Columns(9).Width = 100
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With

            ' Hides the local key, EPID, ProdID and IsDeleted, and leaves name, quantity, rate and
            ' amount visible as read-only columns.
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

            ' Shows only date, file name and remarks; the keys, the path, the type id and
            ' IsDeleted stay hidden.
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

            ' Unlike the attachment grid, the path (index 4) is shown here, and the name sits at
            ' index 5.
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

            ' Uses the same layout as the attachment grid, except that indexes 8 and 9 are hidden,
            ' so file size is not shown either.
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' When a row is selected, the edit item's state is reapplied from the cached modify flag
    ''' alone, with no database query. Unlike the load routine, it ignores the add right.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()

        Try

            If Not ObjectForm.gl_ProfileID = -1 Then
                If bw_Modify = True Then
                    TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' The parameter has no declared type, so it arrives as Object and is passed on to
    ''' FillStatement as given.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)

        Dim dt_Search As DataTable

        Try
            ' The query runs twice: the first result is bound to the list, and the second is
            ' stored in the form-level odt_enquiry for other routines to read.
            dt_Search = clsDataStore.Access.FillStatement(ls_SQL)
            odt_enquiry = clsDataStore.Access.FillStatement(ls_SQL)
            grdMyEnquiry.DataSource = dt_Search
            ' Clearing the selection after binding means no enquiry appears chosen until the user
            ' clicks one.
            grdMyEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

End Class
