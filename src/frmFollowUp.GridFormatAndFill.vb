' Sets up the follow-up form's grids and the in-memory tables behind them, loads enquiry search
' results, and copies a chosen file into a per-enquiry folder under the document store path.
' wp_TableFormat builds four DataTables (follow-up detail, attachment, link and FTP), each keyed
' by an auto-increment ID and carrying an IsDeleted flag. It binds each table to its grid through
' a fill method that hides flagged rows. wp_AddTableStyles then addresses those grids' columns by
' position, so it needs the tables already bound and their column order unchanged. wp_DMS builds
' the target folder from the form's enquiry ID, creates it when absent and copies the file named
' by ls_FileFrom into it.
#Region "Imports"

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Net.Mail

#End Region

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable Declaration"

#End Region

#Region "Grid Formating"

    ''' <summary>
    ''' Formats the enquiry, follow-up, attachment, link and FTP grids by column index, not by name,
    ''' so each index must match the column order of the bound data source. For the four detail
    ''' grids that order is the one wp_TableFormat gives its DataTables, and those grids have
    ''' columns only after that method has bound them. If a grid has fewer columns than an index
    ''' used here, the lookup throws, the catch shows the message, and every grid after that point
    ''' keeps its default settings.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        'Purpose    : Create New Table Style to Display Data 
        '------------------------------------------------------------------------------------------------------------------------------------

        Try
            ' grdEnquiry is bound to the search result in wp_FillSearchData, so the query behind
            ' it must return at least eleven columns, in the order these captions assume.
            With grdEnquiry
                .Columns(0).HeaderText = "Enquiry No"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Enquiry Date"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 110
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Customer Name"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 110
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 3 depends on the form's module ID: for 38 it is hidden, for 10 it is
                ' shown as a read-only Employee column 90 pixels wide. Any other value matches no
                ' case, so the column keeps whatever header, width and visibility the grid gave it
                ' when it was bound.
                Select Case wl_ModID
                    Case 38
                        .Columns(3).Visible = False
                    Case 10
                        .Columns(3).HeaderText = "Employee"
                        .Columns(3).ReadOnly = True
                        .Columns(3).Resizable = DataGridViewTriState.True
                        .Columns(3).Width = 90
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                .Columns(4).HeaderText = "Address"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Telephone"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Next Followup Date"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 140
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Next Followup Time"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 140
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Next Followup Remarks"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 160
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The reminder flag and remind-before columns stay in the data for code that reads
                ' them but are not shown to the user.
                .Columns(9).Visible = False 'enq Is Reminder Needed
                .Columns(10).Visible = False 'enq Remind Before id
            End With
            '------------------------------------------------------------------------------------------------------------------------------------

            'Table Style for Followup Detail 
            With grdFollowUp
                ' The first four follow-up columns are keys (the in-memory static ID, the stored
                ' follow-up ID, the enquiry and the employee), hidden because users work with the
                ' date, time, type and remarks columns instead.
                .Columns(0).Visible = False 'fupStaticID
                .Columns(1).Visible = False 'fupID
                .Columns(2).Visible = False 'enqID
                .Columns(3).Visible = False 'empID

                .Columns(4).HeaderText = "Date"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 100
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Time"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 6 holds the follow-up type ID and column 7 its display name, so only the
                ' name is shown.
                .Columns(6).Visible = False 'fup type id

                .Columns(7).HeaderText = "Type"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 100
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Remarks"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).HeaderText = "Next Date"
                .Columns(9).ReadOnly = True
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).Width = 130
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Next date, time and remarks get captions and widths but are then hidden, so
                ' those settings only take effect if Visible is set back to True.
                .Columns(9).Visible = False

                .Columns(10).HeaderText = "Next Time"
                .Columns(10).ReadOnly = True
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).Width = 130
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(10).Visible = False

                .Columns(11).HeaderText = "Next Remarks"
                .Columns(11).ReadOnly = True
                ' Unlike the other visible-capable columns, Next Remarks and Followup By are
                ' fixed-width (Resizable False), which still holds if they are made visible again.
                .Columns(11).Resizable = DataGridViewTriState.False
                .Columns(11).Width = 150
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(11).Visible = False

                .Columns(12).Visible = False 'enq Is Reminder Needed
                .Columns(13).Visible = False 'enq Remind Before ID
                .Columns(14).Visible = False 'enq Remind On

                ' Index 15 is empName and index 16 is IsDeleted in dt_FollowUpDetail; both are
                ' hidden, and IsDeleted rows are already filtered out by wp_FillFollowUpDetail.
                .Columns(15).HeaderText = "Followup By"
                .Columns(15).ReadOnly = True
                .Columns(15).Resizable = DataGridViewTriState.False
                .Columns(15).Width = 130
                .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(15).Visible = False

                .Columns(16).Visible = False
            End With
            '-----------------------------------------------------------------------------------------------------------------------------------

            'Table Style for Followup Attachemnt 
            With grdAttachment
                ' Columns 0 to 7 here follow dt_FollowUpAttachment: static key, stored ID, enquiry
                ' ID, date, file name, type ID, remarks, IsDeleted. Only date, file name and
                ' remarks are shown.
                .Columns(0).Visible = False 'AttStaticID
                .Columns(1).Visible = False 'eaID
                .Columns(2).Visible = False 'enqID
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

                .Columns(5).Visible = False 'Type_ Attachment Type

                .Columns(6).HeaderText = "Remarks"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 150
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False 'Isdeleted
            End With
            '-------------------------------------------------------------------------------------------------------------------------------------

            'Table Style for Followup Link 
            With grdFollowupLink
                ' The link grid has one more column than the attachment grid (elFilePath at index
                ' 4), which shifts file name, type and remarks one place right and puts IsDeleted
                ' at index 8.
                .Columns(0).Visible = False 'elStaticID
                .Columns(1).Visible = False 'elID
                .Columns(2).Visible = False 'enqID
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

                .Columns(6).Visible = False 'elType_usrcID

                .Columns(7).HeaderText = "Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 170
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).Visible = False
            End With
            '------------------------------------------------------------------------------------------------------------------------------------------

            'Table Style for Followup FTP
            With grdFTP
                ' The FTP grid uses the same eight-column layout as the attachment grid, taken
                ' from dt_FollowupFTP.
                .Columns(0).Visible = False 'efStaticID
                .Columns(1).Visible = False 'efID
                .Columns(2).Visible = False 'enqID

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

                .Columns(5).Visible = False 'efType_usrcID

                .Columns(6).HeaderText = "Remarks"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 150
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False 'IsDeleted
            End With
            '---------------------------------------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ' Any failure while formatting is reported here and not raised to the caller, so the
            ' form continues with partly formatted grids.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Formats the four product columns: name on the left, and quantity, rate and amount
    ''' right-aligned so numbers line up. It has no Try block, so a grid with fewer than four
    ''' columns throws to the caller instead of showing a message box.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        'Purpose    : Create New Table Style to Display Data 
        '------------------------------------------------------------------------------------------------------------------------------------

        With grdProductDetails
            .Columns(0).HeaderText = "Product Name"
            .Columns(0).ReadOnly = True
            .Columns(0).Resizable = DataGridViewTriState.True
            .Columns(0).Width = 100
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(1).HeaderText = "Quantity"
            .Columns(1).ReadOnly = True
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).Width = 50
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns(2).HeaderText = "Rate"
            .Columns(2).ReadOnly = True
            .Columns(2).Resizable = DataGridViewTriState.True
            .Columns(2).Width = 50
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns(3).HeaderText = "Amount"
            .Columns(3).ReadOnly = True
            .Columns(3).Resizable = DataGridViewTriState.True
            .Columns(3).Width = 100
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With
    End Sub

#End Region

#Region "Table Format"

    ''' <summary>
    ''' Rebuilds the four detail DataTables from scratch and binds each to its grid as soon as it is
    ''' complete. Assigning New DataTable drops any rows the previous tables held, so calling this
    ''' again clears the grids. Each table is bound before the next is built, so a failure partway
    ''' leaves the earlier grids bound and the later ones with their old source.
    ''' </summary>
    Private Sub wp_TableFormat()

        'Purpose    : Setting Table format and add table styles.
        '------------------------------------------------------------------------------------------------------------------------------

        Try
            'Fipup Detail Table
            dt_FollowUpDetail = New DataTable
            ' Columns are added unnamed and named right away, and the order they are added in
            ' becomes the index order that wp_AddTableStyles relies on.
            dt_FollowUpDetail.Columns.Add().ColumnName = "fupStaticID"
            dt_FollowUpDetail.Columns("fupStaticID").DataType = GetType(Int64)
            ' The static ID is the primary key, so it must be unique within the table. With
            ' AutoIncrement, seed 1 and the default step of 1, new rows get 1, 2, 3 and so on, for
            ' example three added follow-ups get 1, 2 and 3 whatever their stored fupID is.
            dt_FollowUpDetail.PrimaryKey = New DataColumn() {dt_FollowUpDetail.Columns("fupStaticID")}
            dt_FollowUpDetail.Columns("fupStaticID").AutoIncrement = True
            dt_FollowUpDetail.Columns("fupStaticID").AutoIncrementSeed = 1

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupID"
            dt_FollowUpDetail.Columns("fupID").DataType = GetType(Int64)
            ' fupID, enqID and empID default to 0, so a row added without them still holds a
            ' number rather than DBNull.
            dt_FollowUpDetail.Columns("fupID").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "enqID"
            dt_FollowUpDetail.Columns("enqID").DataType = GetType(Int64)
            dt_FollowUpDetail.Columns("enqID").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "empID"
            dt_FollowUpDetail.Columns("empID").DataType = GetType(Int64)
            dt_FollowUpDetail.Columns("empID").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupDate"
            ' The date columns have no default, so they stay DBNull until set. The time columns
            ' are plain strings rather than DateTime values.
            dt_FollowUpDetail.Columns("fupDate").DataType = GetType(DateTime)

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupTime"
            dt_FollowUpDetail.Columns("fupTime").DataType = GetType(String)

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupType_usrcID"
            dt_FollowUpDetail.Columns("fupType_usrcID").DataType = GetType(Int64)
            dt_FollowUpDetail.Columns("fupType_usrcID").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupType_name"
            dt_FollowUpDetail.Columns("fupType_name").DataType = GetType(String)
            dt_FollowUpDetail.Columns("fupType_name").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupRemarks"
            dt_FollowUpDetail.Columns("fupRemarks").DataType = GetType(String)
            dt_FollowUpDetail.Columns("fupRemarks").DefaultValue = ""

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupNextDate"
            dt_FollowUpDetail.Columns("fupNextDate").DataType = GetType(DateTime)

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupNextTime"
            dt_FollowUpDetail.Columns("fupNextTime").DataType = GetType(String)

            dt_FollowUpDetail.Columns.Add().ColumnName = "fupNextRemarks"
            dt_FollowUpDetail.Columns("fupNextRemarks").DataType = GetType(String)
            dt_FollowUpDetail.Columns("fupNextRemarks").DefaultValue = ""

            ' Reminder settings are copied onto each follow-up row: a Boolean flag defaulting to
            ' False, a remind-before code defaulting to 0 and a remind-on date that starts as
            ' DBNull.
            dt_FollowUpDetail.Columns.Add().ColumnName = "enqIsReminderNeeded"
            dt_FollowUpDetail.Columns("enqIsReminderNeeded").DataType = GetType(Boolean)
            dt_FollowUpDetail.Columns("enqIsReminderNeeded").DefaultValue = False

            dt_FollowUpDetail.Columns.Add().ColumnName = "enqRemindBefore_syscID"
            dt_FollowUpDetail.Columns("enqRemindBefore_syscID").DataType = GetType(Int64)
            dt_FollowUpDetail.Columns("enqRemindBefore_syscID").DefaultValue = 0

            dt_FollowUpDetail.Columns.Add().ColumnName = "enqRemindOn"
            dt_FollowUpDetail.Columns("enqRemindOn").DataType = GetType(DateTime)

            dt_FollowUpDetail.Columns.Add().ColumnName = "empName"
            dt_FollowUpDetail.Columns("empName").DataType = GetType(String)

            ' IsDeleted marks a row as removed without taking it out of the table. The fill
            ' methods filter on it, so flagged rows vanish from the grid but stay in Rows.
            dt_FollowUpDetail.Columns.Add().ColumnName = "IsDeleted"
            dt_FollowUpDetail.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_FollowUpDetail.Columns("IsDeleted").DefaultValue = False

            ' Binding happens right after the schema is complete, so the grid's columns come from
            ' these definitions in this order.
            wp_FillFollowUpDetail()
            '-----------------------------------------------------------------------------------------------------------------------------------

            'Followup Attachment Table
            dt_FollowUpAttachment = New DataTable
            ' The attachment table uses the same pattern as the detail table: its own
            ' auto-increment key seeded at 1, a stored ID and enquiry ID defaulting to 0, and an
            ' IsDeleted flag defaulting to False.
            dt_FollowUpAttachment.Columns.Add().ColumnName = "AttStaticID"
            dt_FollowUpAttachment.Columns("AttStaticID").DataType = GetType(Int64)
            dt_FollowUpAttachment.PrimaryKey = New DataColumn() {dt_FollowUpAttachment.Columns("AttStaticID")}
            dt_FollowUpAttachment.Columns("AttStaticID").AutoIncrement = True
            dt_FollowUpAttachment.Columns("AttStaticID").AutoIncrementSeed = 1

            dt_FollowUpAttachment.Columns.Add().ColumnName = "eaID"
            dt_FollowUpAttachment.Columns("eaID").DataType = GetType(Int64)
            dt_FollowUpAttachment.Columns("eaID").DefaultValue = 0

            dt_FollowUpAttachment.Columns.Add().ColumnName = "enqID"
            dt_FollowUpAttachment.Columns("enqID").DataType = GetType(Int64)
            dt_FollowUpAttachment.Columns("enqID").DefaultValue = 0

            dt_FollowUpAttachment.Columns.Add().ColumnName = "eaDate"
            dt_FollowUpAttachment.Columns("eaDate").DataType = GetType(DateTime)

            dt_FollowUpAttachment.Columns.Add().ColumnName = "eaFileName"
            dt_FollowUpAttachment.Columns("eaFileName").DataType = GetType(String)
            dt_FollowUpAttachment.Columns("eaFileName").DefaultValue = 0

            dt_FollowUpAttachment.Columns.Add().ColumnName = "eaType_usrcID"
            dt_FollowUpAttachment.Columns("eaType_usrcID").DataType = GetType(Int64)
            dt_FollowUpAttachment.Columns("eaType_usrcID").DefaultValue = 0

            dt_FollowUpAttachment.Columns.Add().ColumnName = "eaRemarks"
            dt_FollowUpAttachment.Columns("eaRemarks").DataType = GetType(String)
            dt_FollowUpAttachment.Columns("eaRemarks").DefaultValue = ""

            dt_FollowUpAttachment.Columns.Add().ColumnName = "IsDeleted"
            dt_FollowUpAttachment.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_FollowUpAttachment.Columns("IsDeleted").DefaultValue = False

            wp_FillFollowUpAttachment()
            '------------------------------------------------------------------------------------------------------------------------------------

            'Followup Link Table
            dt_FollowupLink = New DataTable
            ' The link table adds elFilePath, defaulting to an empty string, ahead of elFileName.
            ' That is why its grid has nine columns instead of eight.
            dt_FollowupLink.Columns.Add().ColumnName = "elStaticID"
            dt_FollowupLink.Columns("elStaticID").DataType = GetType(Int64)
            dt_FollowupLink.PrimaryKey = New DataColumn() {dt_FollowupLink.Columns("elStaticID")}
            dt_FollowupLink.Columns("elStaticID").AutoIncrement = True
            dt_FollowupLink.Columns("elStaticID").AutoIncrementSeed = 1

            dt_FollowupLink.Columns.Add().ColumnName = "elID"
            dt_FollowupLink.Columns("elID").DataType = GetType(Int64)
            dt_FollowupLink.Columns("elID").DefaultValue = 0

            dt_FollowupLink.Columns.Add().ColumnName = "enqID"
            dt_FollowupLink.Columns("enqID").DataType = GetType(Int64)
            dt_FollowupLink.Columns("enqID").DefaultValue = 0

            dt_FollowupLink.Columns.Add().ColumnName = "elDate"
            dt_FollowupLink.Columns("elDate").DataType = GetType(DateTime)

            dt_FollowupLink.Columns.Add().ColumnName = "elFilePath"
            dt_FollowupLink.Columns("elFilePath").DataType = GetType(String)
            dt_FollowupLink.Columns("elFilePath").DefaultValue = ""

            dt_FollowupLink.Columns.Add().ColumnName = "elFileName"
            dt_FollowupLink.Columns("elFileName").DataType = GetType(String)
            dt_FollowupLink.Columns("elFileName").DefaultValue = 0

            dt_FollowupLink.Columns.Add().ColumnName = "elType_usrcID"
            dt_FollowupLink.Columns("elType_usrcID").DataType = GetType(Int64)
            dt_FollowupLink.Columns("elType_usrcID").DefaultValue = 0

            dt_FollowupLink.Columns.Add().ColumnName = "elRemarks"
            dt_FollowupLink.Columns("elRemarks").DataType = GetType(String)
            dt_FollowupLink.Columns("elRemarks").DefaultValue = ""

            dt_FollowupLink.Columns.Add().ColumnName = "IsDeleted"
            dt_FollowupLink.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_FollowupLink.Columns("IsDeleted").DefaultValue = False

            wp_FillFollowupLink()
            '----------------------------------------------------------------------------------------------------------------------------------

            'Followup FTP Table
            dt_FollowupFTP = New DataTable
            ' The FTP table mirrors the attachment table column for column, with the ef prefix in
            ' place of ea.
            dt_FollowupFTP.Columns.Add().ColumnName = "efStaticID"
            dt_FollowupFTP.Columns("efStaticID").DataType = GetType(Int64)
            dt_FollowupFTP.PrimaryKey = New DataColumn() {dt_FollowupFTP.Columns("efStaticID")}
            dt_FollowupFTP.Columns("efStaticID").AutoIncrement = True
            dt_FollowupFTP.Columns("efStaticID").AutoIncrementSeed = 1

            dt_FollowupFTP.Columns.Add().ColumnName = "efID"
            dt_FollowupFTP.Columns("efID").DataType = GetType(Int64)
            dt_FollowupFTP.Columns("efID").DefaultValue = 0

            dt_FollowupFTP.Columns.Add().ColumnName = "enqID"
            dt_FollowupFTP.Columns("enqID").DataType = GetType(Int64)
            dt_FollowupFTP.Columns("enqID").DefaultValue = 0

            dt_FollowupFTP.Columns.Add().ColumnName = "efDate"
            dt_FollowupFTP.Columns("efDate").DataType = GetType(DateTime)

            dt_FollowupFTP.Columns.Add().ColumnName = "efFileName"
            dt_FollowupFTP.Columns("efFileName").DataType = GetType(String)
            dt_FollowupFTP.Columns("efFileName").DefaultValue = 0

            dt_FollowupFTP.Columns.Add().ColumnName = "efType_usrcID"
            dt_FollowupFTP.Columns("efType_usrcID").DataType = GetType(Int64)
            dt_FollowupFTP.Columns("efType_usrcID").DefaultValue = 0

            dt_FollowupFTP.Columns.Add().ColumnName = "efRemarks"
            dt_FollowupFTP.Columns("efRemarks").DataType = GetType(String)
            dt_FollowupFTP.Columns("efRemarks").DefaultValue = ""

            dt_FollowupFTP.Columns.Add().ColumnName = "IsDeleted"
            dt_FollowupFTP.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_FollowupFTP.Columns("IsDeleted").DefaultValue = False

            wp_FillFollowupFTP()
            '--------------------------------------------------------------------------------------------------------------------------------------

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

#End Region

#Region "Grid Fill"

    ''' <summary>
    ''' A DataTable bound to a DataGridView is shown through its DefaultView, so setting RowFilter
    ''' before binding hides every row whose IsDeleted is True. For example, if a row's IsDeleted
    ''' becomes True, it drops out of the grid while staying in dt_FollowUpDetail.
    ''' </summary>
    Private Sub wp_FillFollowUpDetail()
        Try

            dt_FollowUpDetail.DefaultView.RowFilter = "IsDeleted = False"
            grdFollowUp.DataSource = dt_FollowUpDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step as wp_FillFollowUpDetail, for the attachment table and grid.
    ''' </summary>
    Private Sub wp_FillFollowUpAttachment()
        Try

            dt_FollowUpAttachment.DefaultView.RowFilter = "IsDeleted = False"
            grdAttachment.DataSource = dt_FollowUpAttachment
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step, for the FTP table and grid.
    ''' </summary>
    Private Sub wp_FillFollowupFTP()
        Try

            dt_FollowupFTP.DefaultView.RowFilter = "IsDeleted = False"
            grdFTP.DataSource = dt_FollowupFTP
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step, for the link table and grid.
    ''' </summary>
    Private Sub wp_FillFollowupLink()
        Try
            dt_FollowupLink.DefaultView.RowFilter = "IsDeleted =FALSE"
            grdFollowupLink.DataSource = dt_FollowupLink
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Select From Search Form"

    ''' <summary>
    ''' The parameter has no As clause, so it is declared as Object and passed straight to
    ''' FillStatement as the query text.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Dim dt_TempFollowupEnqDetail As System.Data.DataTable

        Try
            'Opening The Recordset
            ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_SQL)
            dt_TempFollowupEnqDetail = clsDataStore.Access.FillStatement(ls_SQL)

            grdEnquiry.DataSource = dt_TempFollowupEnqDetail
            ' Binding can leave the first row selected; clearing the selection means no enquiry
            ' counts as chosen until the user clicks one.
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Copy Files from Client to Server"

    ''' <summary>
    ''' Copies the file in ls_FileFrom into a folder named after the current enquiry ID under the
    ''' DMS root. For example, a root of D:\Store and enquiry 42 give D:\Store\EQMS_DMS\Enquiry\42.
    ''' </summary>
    Private Sub wp_DMS()

        Dim ls_filePathToStore As String

        Try

            'File Path
            ls_filePathToStore = BasCommon.DMSPath
            ' wl_enqID is appended as it stands, so every enquiry gets its own subfolder and files
            ' from different enquiries do not share a folder.
            ls_filePathToStore = ls_filePathToStore & "\EQMS_DMS\" & "Enquiry" & "\" & wl_enqID


            'if filepath is not exists
            If wp_CheckDirectory(ls_filePathToStore) = False Then
                ' The folder is checked and created before the copy, because File.Copy needs the
                ' target directory to exist.
                wp_CreateDirectory(ls_filePathToStore)
            End If

            If ls_filePathToStore <> "" Then
                ' The copy goes through wp_CopyFlieClientToServer, which takes only the target
                ' folder; the source path comes from the form field ls_FileFrom.
                wp_CopyFlieClientToServer(ls_filePathToStore)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns Directory.Exists for the path. If an exception is caught, the message is shown and
    ''' the function ends without a Return, so it gives the Boolean default False and wp_DMS then
    ''' tries to create the folder.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean

        Try
            If System.IO.Directory.Exists(FilePath) = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

    ''' <summary>
    ''' Builds the target name by keeping only the last backslash-separated part of ls_FileFrom. For
    ''' example, C:\Docs\quote.pdf splits into C:, Docs and quote.pdf; the upper bound is 2, so the
    ''' file is copied to FilePath\quote.pdf.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)

        Dim Strs() As String
        Dim li_UpperBound As Integer

        Try
            Strs = Split(ls_FileFrom, "\")
            li_UpperBound = Strs.GetUpperBound(0)
            ' File.Copy is called without overwrite, so if a file of that name is already in the
            ' folder it throws an IOException, which the catch below shows as a message.
            File.Copy(ls_FileFrom, FilePath & "\" & Strs(li_UpperBound))

            Strs = Nothing
            ' Assigning Nothing to an Integer sets it to 0.
            li_UpperBound = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

End Class
