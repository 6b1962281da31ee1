' Lists the enquiries of one employee or team within a date range and shows the full details of
' whichever enquiry the user clicks. wp_Fill builds the list query from wl_EmpID or wl_TeamID, the
' edition in lg_Edition and the two date pickers, then binds the result to grdEnquiry. A cell
' click reads the enquiry number into the shared wl_EnqID and calls wp_Clear before wp_Retrieve.
' wp_Retrieve reloads odt_RetEnquiry, dt_EnqProdDetail and dt_FollowUpDetail and copies their
' values into the text boxes and detail grids. Every query has two dialects, picked by edition:
' one formats dates with format(), the other with convert(varchar, ...).
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Convert

Partial Public Class frmDash_NewEnquiryMore
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variables"

#End Region

#Region " Functions "

    ''' <summary>
    ''' The body sets no result, so the function returns False, the Boolean default.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Resets the detail panel before another enquiry is loaded. Errors are shown in a message box
    ''' rather than passed to the caller.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Clearing the rows keeps these same table objects, so any grid already bound to
            ' dt_EnqProdDetail or dt_FollowUpDetail empties with them. wp_Retrieve later fills
            ' these same two tables again.
            odt_RetEnquiry.Clear()
            dt_EnqProdDetail.Clear()
            dt_FollowUpDetail.Clear()

            txtAddress.Text = ""
            txtAttendedBy.Text = ""
            txtEmailId.Text = ""
            txtEnquiryNo.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtTelNo.Text = ""
            txtWebsite.Text = ""
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""
            txtCustomerType.Text = ""
            txtSource.Text = ""
            txtPriority.Text = ""
            txtContactPerson.Text = ""
            txtRegion.Text = ""
            txtTime.Text = ""
            txtDate.Text = ""
            txtAmount.Text = ""
            txtStatus.Text = ""
            ' This must be cleared here because wp_Retrieve only writes lblCusname when the
            ' enquiry has a cusID, so otherwise the previous customer's name would stay.
            lblCusname.Text = ""


        Catch ex As Exception
            ' Same pattern as every handler here: the exception is caught, its message is shown
            ' under the title EQMS, and it is not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' The employee filter wins: when wl_EmpID is non-zero, wl_TeamID is ignored. When both are
    ''' zero, no query is built and l_str is still String.Empty when it reaches FillStatement.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim CBL As New ClsConditionBuilder
            Dim dt As New DataTable
            Dim l_str As String = String.Empty
            Dim l_strSelectField As String
            Dim l_strSelectField1 As String

            ' Single-employee list: one SELECT over Enquiry filtered by empID, then narrowed to
            ' the picked date range.
            If wl_EmpID <> 0 Then
                CBL = New ClsConditionBuilder
                l_str = String.Empty
                ' Only edition values 1 to 7 that match one of the listed enum members produce a
                ' query. Any other value leaves l_str empty. The first group formats dates as
                ' day-month-year with dashes and times as HH:mm. The second group uses convert
                ' style 111, which gives year/month/day with slashes, and style 108, which gives
                ' hh:mi:ss. In both groups these columns come back as text.
                Select Case lg_Edition
                    Case 1 To 7
                        Select Case lg_Edition
                            Case enumEdition.frontline, enumEdition.Growth, enumEdition.Enterprise, enumEdition.enterpriseMOD
                                l_str = "SELECT Enquiry.enqID AS [Enquiry No], " & _
                                "Enquiry.enqName AS [Customer], " & _
                                "format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [Next Followup Date], " & _
                                " format(Enquiry.enqNextFupTime,'HH:mm') AS [Next Followup Time], " & _
                                "Enquiry.enqNextFupRemarks AS [Next Followup Remarks] " & _
                                "FROM(Enquiry) WHERE Enquiry.empID=" & wl_EmpID

                            Case enumEdition.Entrprisesmall, enumEdition.EnterpriseTal
                                l_str = "SELECT Enquiry.enqID AS [Enquiry No], " & _
                                "Enquiry.enqName AS [Customer], " & _
                                "convert(varchar,Enquiry.enqNextFupDate,111) AS [Next Followup Date], " & _
                                " convert(varchar,Enquiry.enqNextFupTime,108) AS [Next Followup Time], " & _
                                "Enquiry.enqNextFupRemarks AS [Next Followup Remarks] " & _
                                "FROM Enquiry WHERE Enquiry.empID=" & wl_EmpID

                        End Select
                    End Select
                ' The builder takes the base query and appends an enqDate between condition from
                ' dtpFromDate to dtpToDate. GetQuery returns the combined SQL.
                CBL.BaseQuery = l_str
                CBL.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                l_str = CBL.GetQuery
                ' ORDER BY is appended only after GetQuery, so the date condition that the builder
                ' adds stays ahead of it.
                l_str = l_str & " ORDER by Enquiry.EnqId"
            ElseIf wl_TeamID <> 0 Then

                ' Team list: the union of enquiries whose empID is found through TeamEmployee or
                ' through Team for this TID, wrapped in a derived table named EnqList so that one
                ' ORDER BY covers both halves.
                CBL = New ClsConditionBuilder
                l_str = String.Empty
                l_strSelectField = String.Empty
                l_strSelectField1 = String.Empty
                Select Case lg_Edition
                    Case 1 To 7
                        Select Case lg_Edition
                            Case enumEdition.frontline, enumEdition.Growth, enumEdition.Enterprise, enumEdition.enterpriseMOD
                                ' This half opens both the outer SELECT and the derived table's
                                ' parenthesis. The closing ") AS EnqList" is only added to the
                                ' second half, so neither string is a valid statement until they
                                ' are joined. The inner aliases have no spaces, so the outer
                                ' SELECT can name them plainly and rename them to the spaced grid
                                ' headers.
                                l_strSelectField = " SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                                "NextFollowupTime AS [Next Followup Time]," & _
                                "NextFollowupRemarks AS [Next Followup Remarks] FROM " & _
                                "( SELECT Enquiry.enqID AS [EnquiryNo], " & _
                                "Enquiry.enqName AS [Customer], " & _
                                " format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate], " & _
                                " format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime]," & _
                                " Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry" & _
                                " WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

                            Case enumEdition.Entrprisesmall, enumEdition.EnterpriseTal
                                l_strSelectField = " SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                               "NextFollowupTime AS [Next Followup Time]," & _
                               "NextFollowupRemarks AS [Next Followup Remarks] FROM " & _
                               "( SELECT Enquiry.enqID AS [EnquiryNo], " & _
                               "Enquiry.enqName AS [Customer], " & _
                                 " convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                " convert(varchar,Enquiry.enqNextFupTime,108) AS [NextFollowupTime]," & _
                               " Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry" & _
                               " WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                        End Select
                    End Select
                CBL.BaseQuery = l_strSelectField
                CBL.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

                ' Each half goes through its own builder, so the same date range is applied inside
                ' both inner SELECTs. The outer query itself has no date condition.
                l_strSelectField = CBL.GetQuery
                ' UNION drops duplicate rows, so an enquiry matched through both TeamEmployee and
                ' Team appears once. Its five columns are identical in both halves.
                l_strSelectField = l_strSelectField & " UNION "

                ' A fresh builder is needed because the first one already holds its own base query
                ' and condition.
                CBL = New ClsConditionBuilder
                Select Case lg_Edition
                    Case 1 To 7
                        Select Case lg_Edition
                            Case enumEdition.frontline, enumEdition.Growth, enumEdition.Enterprise, enumEdition.enterpriseMOD

                                l_strSelectField1 = " SELECT Enquiry.enqID AS [EnquiryNo], " & _
                               "Enquiry.enqName AS [Customer], " & _
                               " format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate], " & _
                               " format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime], " & _
                               "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks]" & _
                               " FROM Enquiry" & _
                               " WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

                            Case enumEdition.Entrprisesmall, enumEdition.EnterpriseTal
                                l_strSelectField1 = " SELECT Enquiry.enqID AS [EnquiryNo], " & _
                               "Enquiry.enqName AS [Customer], " & _
                                " convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                " convert(varchar,Enquiry.enqNextFupTime,108) AS [NextFollowupTime], " & _
                               "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks]" & _
                               " FROM Enquiry" & _
                               " WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

                        End Select
                    End Select

                CBL.BaseQuery = l_strSelectField1
                CBL.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                l_strSelectField1 = CBL.GetQuery
                ' Ordering by EnquiryNo uses the inner alias that EnqList exposes, and it sorts
                ' the combined result of both halves.
                l_strSelectField1 = l_strSelectField1 & ") AS EnqList ORDER BY EnquiryNo"

                l_str = l_strSelectField + l_strSelectField1
            End If
            ' This overload fills the table that is passed in. The next step checks that table's
            ' row count.
            clsDataStore.Access.FillStatement(l_str, dt)
            ' The styling is applied only when rows exist, because wp_AddTableStylesToEnquiry
            ' indexes columns 0 to 4. Those match the five columns that every list query selects,
            ' in the same order. An empty result unbinds the grid instead.
            If dt.Rows.Count > 0 Then
                grdEnquiry.DataSource = dt
                wp_AddTableStylesToEnquiry()
            Else
                grdEnquiry.DataSource = Nothing
            End If
            l_str = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' A click on any cell in a row selects that row's enquiry. An empty grid exits before
    ''' CurrentRow is read.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            If grdEnquiry.RowCount = 0 Then
                Exit Sub
            End If
            ' wp_Clear runs first so that values from the previously shown enquiry do not survive
            ' into fields that wp_Retrieve fills only conditionally.
            wp_Clear()
            ' Column 0 is Enquiry No in both list queries. The value goes into the shared
            ' wl_EnqID, which is the only input that wp_Retrieve reads to choose the enquiry.
            wl_EnqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the enquiry with the id in wl_EnqID in several stages: the header row, the customer
    ''' name, the product lines and their total, the followups, and finally the next-followup
    ''' fields. An unknown id shows a message, resets wl_EnqID to 0 and clears the form.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim l_strSQL As String = String.Empty
            Dim l_lstr As String
            Dim l_strCustID As String


            Me.Cursor = Cursors.WaitCursor
            ' The same edition split as in wp_Fill. The LEFT JOINs keep the enquiry row even when
            ' a lookup is missing, and the looked-up names then come back as DBNull, which the
            ' checks below turn into empty text. usrChild is joined four times under different
            ' aliases, one for each kind of lookup.
            Select Case lg_Edition
                Case 1 To 7
                    Select Case lg_Edition
                        Case enumEdition.frontline, enumEdition.Growth, enumEdition.Enterprise, enumEdition.enterpriseMOD
                            l_strSQL = "SELECT Enquiry.enqID, Enquiry.enqDate, format(Enquiry.enqTime,'HH:mm') as enqtime, " & _
                            "Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                            " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, " & _
                            "Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " & _
                            " Enquiry.enqAmount,Enquiry.enqRemarks, " & _
                            "Enquiry.enqNextFupDate, format(Enquiry.enqNextFupTime,'HH:mm') as Enqnextfollowuptime, Enquiry.enqNextFupRemarks," & _
                                " [Customer Type].usrcName as customertype," & _
                                " Region.usrcName as region," & _
                                " Source.usrcName as source," & _
                                " Priority.usrcName as priority" & _
                                ",Promotion.promNo" & _
                                ",Status.syscName as Status,Enquiry.cusID FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                                " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                                " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                                " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId = " & " " & wl_EnqID
                        Case enumEdition.Entrprisesmall, enumEdition.EnterpriseTal
                            l_strSQL = "SELECT Enquiry.enqID, Enquiry.enqDate, convert(varchar,Enquiry.enqTime,108) as enqtime, " & _
                                "Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                                " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, " & _
                                "Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " & _
                                " Enquiry.enqAmount,Enquiry.enqRemarks, " & _
                                "Enquiry.enqNextFupDate, convert(varchar,Enquiry.enqNextFupTime,108) as Enqnextfollowuptime, Enquiry.enqNextFupRemarks," & _
                                    " [Customer Type].usrcName as customertype," & _
                                    " Region.usrcName as region," & _
                                    " Source.usrcName as source," & _
                                    " Priority.usrcName as priority" & _
                                    ",Promotion.promNo" & _
                                    ",Status.syscName as Status,Enquiry.cusID FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                                    " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId = " & " " & wl_EnqID
                    End Select
            End Select
            ' This overload returns a new table, which replaces the odt_RetEnquiry object rather
            ' than filling it.
            odt_RetEnquiry = clsDataStore.Access.FillStatement(l_strSQL)

            If odt_RetEnquiry.Rows.Count > 0 Then

                ' DataRow column lookup falls back to a case-insensitive match. This is why names
                ' such as enqTime, Source, Priority, status and cusid resolve to the differently
                ' cased aliases in the SELECT.
                If IsDBNull(odt_RetEnquiry.Rows(0)("enqId")) Then
                    txtEnquiryNo.Text = "<<NEW>>"
                Else
                    txtEnquiryNo.Text = odt_RetEnquiry.Rows(0)("enqId")
                End If
                txtDate.Text = odt_RetEnquiry.Rows(0)("enqDate")
                txtTime.Text = odt_RetEnquiry.Rows(0)("enqTime")

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqName")) Then
                    txtName.Text = ""
                Else
                    txtName.Text = odt_RetEnquiry.Rows(0)("enqName")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqContactPerson")) Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = odt_RetEnquiry.Rows(0)("enqContactPerson")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqAddress")) Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = odt_RetEnquiry.Rows(0)("enqAddress")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqTelephone")) Then
                    txtTelNo.Text = ""
                Else
                    txtTelNo.Text = odt_RetEnquiry.Rows(0)("enqTelephone")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqMoblie")) Then
                    txtMobileNo.Text = ""
                Else
                    txtMobileNo.Text = odt_RetEnquiry.Rows(0)("enqMoblie")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqEmail")) Then
                    txtEmailId.Text = ""
                Else
                    txtEmailId.Text = odt_RetEnquiry.Rows(0)("enqEmail")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqWebsite")) Then
                    txtWebsite.Text = ""
                Else
                    txtWebsite.Text = odt_RetEnquiry.Rows(0)("enqWebsite")
                End If

                ' Source and Priority are usrChild names found through the enquiry's lookup ids,
                ' not raw columns of Enquiry.
                If IsDBNull(odt_RetEnquiry.Rows(0)("Source")) Then
                    txtSource.Text = ""
                Else
                    txtSource.Text = odt_RetEnquiry.Rows(0)("Source")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("Priority")) Then
                    txtPriority.Text = ""
                Else
                    txtPriority.Text = odt_RetEnquiry.Rows(0)("Priority")
                End If

                ' The promotion number is written into the combo box's text rather than selected
                ' from its items.
                If IsDBNull(odt_RetEnquiry.Rows(0)("promNo")) Then
                    cboPromoNo.Text = ""
                Else
                    cboPromoNo.Text = odt_RetEnquiry.Rows(0)("promNo")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqRefferredBy")) Then
                    txtReferredBy.Text = ""
                Else
                    txtReferredBy.Text = odt_RetEnquiry.Rows(0)("enqRefferredBy")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqRemarks")) Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = odt_RetEnquiry.Rows(0)("enqRemarks")
                End If

                ' A null stored amount shows 0, but the product total further down overwrites it
                ' when the enquiry has product lines.
                If IsDBNull(odt_RetEnquiry.Rows(0)("enqAmount")) Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = odt_RetEnquiry.Rows(0)("enqAmount").ToString
                End If

                ' With no customer linked, wl_cusID becomes 0 and lblCusname keeps the empty text
                ' that wp_Clear set. Otherwise a second query fetches the customer's name.
                If IsDBNull(odt_RetEnquiry.Rows(0)("cusID")) Then
                    wl_cusID = 0
                Else
                    wl_cusID = odt_RetEnquiry.Rows(0)("cusid")
                    l_strCustID = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID
                    l_lstr = clsDataStore.Access.GetSingleValue(l_strCustID)
                    lblCusname.Text = l_lstr
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("customertype")) Then
                    txtCustomerType.Text = ""
                Else
                    txtCustomerType.Text = odt_RetEnquiry.Rows(0)("customertype")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("region")) Then
                    txtRegion.Text = ""
                Else
                    txtRegion.Text = odt_RetEnquiry.Rows(0)("region")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0)("enqAttendedBy")) Then
                    txtAttendedBy.Text = ""
                Else
                    txtAttendedBy.Text = odt_RetEnquiry.Rows(0)("enqAttendedBy")
                End If

                ' A missing status lookup is shown as "Open" rather than left blank.
                If IsDBNull(odt_RetEnquiry.Rows(0)("status")) Then
                    txtStatus.Text = "Open"
                Else
                    txtStatus.Text = odt_RetEnquiry.Rows(0)("status")
                End If

                'Enquiry product Details

                l_strSQL = " SELECT EnquiryProduct.EPID as EPID,EnquiryProduct.prodID as ProdID, Product.prodName as ProdName," & _
                            " EnquiryProduct.epQuantity as qty,EnquiryProduct.epRate as rate,EnquiryProduct.epAmount as amount" & _
                            " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                            " WHERE EnquiryProduct.enqID=" & wl_EnqID

                clsDataStore.Access.FillStatement(l_strSQL, dt_EnqProdDetail)

                ' The grid is only rebound when there are lines. The first column, EPID, is
                ' hidden.
                If dt_EnqProdDetail.Rows.Count > 0 Then
                    grdProductDetail.DataSource = dt_EnqProdDetail
                    grdProductDetail.Columns(0).Visible = False
                    wp_AddStylesToProductDetails()
                End If

                l_strSQL = " SELECT sum( EnquiryProduct.epAmount) as amount FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                            " WHERE EnquiryProduct.enqID =" & wl_EnqID

                ' When there are product lines, this replaces the enqAmount shown above. The
                ' displayed total is the sum of epAmount over the product lines; for example,
                ' lines of 100 and 30 show 130.
                Dim l_strTotal As String = clsDataStore.Access.GetSingleValue(l_strSQL).ToString
                ' An empty result leaves in place the enqAmount value set earlier.
                If l_strTotal <> "" Then
                    txtAmount.Text = l_strTotal
                End If


                'Followup Details
                Select Case lg_Edition
                    ' The followup query follows the same edition split. The first group formats
                    ' times with the 'Short Time' pattern, and the second uses convert style 108.
                    ' The joins add the followup type name, the enquiry's enqRemindOn and the
                    ' employee's name.
                    Case 1 To 7
                        Select Case lg_Edition
                            Case enumEdition.frontline, enumEdition.Growth, enumEdition.Enterprise, enumEdition.enterpriseMOD
                                l_strSQL = "SELECT  Followup.fupDate AS fupdate, Format(Followup.fupTime,'Short Time') AS fupTime, " & _
                                "  usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
                                " Followup.fupNextDate AS fupnextdate, Format(Followup.fupNextTime,'Short Time') AS fupnexttime, " & _
                                " Followup.fupNextRemarks AS fupnextremarks, " & _
                                "  Enquiry.enqRemindOn, Employee.empName FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                                " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                                " WHERE Followup.enqID =" & wl_EnqID

                            Case enumEdition.Entrprisesmall, enumEdition.EnterpriseTal
                                l_strSQL = "SELECT  Followup.fupDate AS fupdate, convert(varchar,Followup.fupTime,108) AS fupTime, " & _
                                 "  usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
                                 " Followup.fupNextDate AS fupnextdate, convert(varchar,Followup.fupNextTime,108) AS fupnexttime, " & _
                                 " Followup.fupNextRemarks AS fupnextremarks, " & _
                                 "  Enquiry.enqRemindOn, Employee.empName FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                 " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                                 " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                                 " WHERE Followup.enqID =" & wl_EnqID
                        End Select
                End Select

                clsDataStore.Access.FillStatement(l_strSQL, dt_FollowUpDetail)

                ' The followup styles are applied only when rows exist.
                If dt_FollowUpDetail.Rows.Count > 0 Then
                    grdFollowUp.DataSource = dt_FollowUpDetail
                    wp_AddStylesToFollowup()
                End If

                ' The grid is bound to dt_FollowUpDetail in every case, so it shows the table even
                ' when it is empty.
                grdFollowUp.DataSource = dt_FollowUpDetail

                l_strSQL = Nothing

                If odt_RetEnquiry.Rows.Count > 0 Then
                    ' The next-followup fields are filled last, after both detail queries. The
                    ' date column is the raw value converted to text, while the time comes from
                    ' the formatted Enqnextfollowuptime alias.
                    If odt_RetEnquiry.Rows(0).IsNull("enqNextFupDate") Then
                        txtNextFollowupDate.Text = ""
                    Else

                        txtNextFollowupDate.Text = odt_RetEnquiry.Rows(0)("enqNextFupDate")
                    End If

                    If IsDBNull(odt_RetEnquiry.Rows(0)("Enqnextfollowuptime")) Then
                        txtNextFollowupTime.Text = ""
                    Else
                        txtNextFollowupTime.Text = odt_RetEnquiry.Rows(0)("Enqnextfollowuptime")
                    End If

                    If IsDBNull(odt_RetEnquiry.Rows(0)("enqNextFupRemarks")) Then
                        txtNextFollowupRemarks.Text = ""
                    Else
                        txtNextFollowupRemarks.Text = odt_RetEnquiry.Rows(0)("enqNextFupRemarks")
                    End If

                End If

            Else
                ' When no row is found, wl_EnqID is reset to 0 so that no later step goes on using
                ' the missing id.
                MsgBox("Enquiry No. Does not Exist!", MsgBoxStyle.Information, "Invalid Enquiry No.")
                wl_EnqID = 0
                wp_Clear()
            End If

            ' The cursor is reset both here and after the Try block, so an exception caught by the
            ' handler still ends with the arrow cursor.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets up the five enquiry-list columns by position, so it must only run after grdEnquiry is
    ''' bound to a result from wp_Fill. The fixed widths add up to 120 + 300 + 150 + 122 + 223 = 915
    ''' pixels. The header texts replace the aliases from either list query, so both the employee
    ''' and team lists look the same.
    ''' </summary>
    Public Sub wp_AddTableStylesToEnquiry()
        Dim l_DataGridView As DataGridView
        l_DataGridView = grdEnquiry

        With l_DataGridView

            ' Enquiry No Column
            .Columns(0).HeaderText = "Enquiry No"
            .Columns(0).ReadOnly = True
            .Columns(0).Resizable = DataGridViewTriState.True
            .Columns(0).Width = 120
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Customer Name
            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).ReadOnly = True
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).Width = 300
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Next Followup Date
            .Columns(2).HeaderText = "Next Followup Date"
            .Columns(2).ReadOnly = True
            .Columns(2).Resizable = DataGridViewTriState.True
            .Columns(2).Width = 150
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Next Followup Time
            .Columns(3).HeaderText = "Next Followup Time"
            .Columns(3).ReadOnly = True
            .Columns(3).Resizable = DataGridViewTriState.True
            .Columns(3).Width = 122
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Next Followup Remarks
            .Columns(4).HeaderText = "Next Followup Remarks"
            .Columns(4).ReadOnly = True
            .Columns(4).Resizable = DataGridViewTriState.True
            .Columns(4).Width = 223
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        End With
    End Sub

#End Region

End Class
