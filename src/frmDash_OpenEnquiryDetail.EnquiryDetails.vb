' Loads one enquiry, chosen by wl_EnqID, into this detail form when wp_Retrieve is called through
' ITransaction. A header query left-joins the enquiry to its lookup tables, and each of its fields
' is copied into a text box, with nulls turned into empty text or a default. Further queries fill
' the product grid, replace the amount with the product total, look up the customer name and fill
' the follow-up grid. The SQL text changes with lg_Edition only in how times are formatted. When
' no row matches, the user is told, wl_EnqID is reset to 0 and wp_Clear empties the form.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinSchedule
Imports System.Data.SqlClient

Partial Public Class frmDash_OpenEnquiryDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Retrieve"

    ''' <summary>
    ''' Reads wl_EnqID and lg_Edition, so both must be set before the call. It fills odt_RetEnquiry,
    ''' dt_EnqProdDetail and dt_FollowUpDetail, and sets wl_cusID along the way.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' The wait cursor is set before the Try so it shows while the queries run. The reset after
        ' End Try restores the cursor on both the success path and the error path.
        Me.Cursor = Cursors.WaitCursor
        Dim ls_FromClause, ls_SQL As String

        Try
            ' An lg_Edition outside both case lists below leaves ls_SQL as this empty string.
            ls_SQL = ""
            Me.Cursor = Cursors.WaitCursor

            '-----------------Enquiry Retrieve--------------

            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ' Each lookup column joins its own alias of usrChild, so the four codes
                    ' resolve to separate names. The LEFT JOINs keep the enquiry even when a code
                    ' is unset, which is why the null checks below exist.
                    ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate, format(Enquiry.enqTime,'HH:mm') as enqtime, " _
                        & "Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " _
                        & " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, " _
                        & "Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " _
                        & " Enquiry.enqAmount,Enquiry.enqRemarks, " _
                        & "Enquiry.enqNextFupDate, format(Enquiry.enqNextFupTime,'HH:mm') as Enqnextfollowuptime, " _
                        & "Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region, " _
                        & "Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status,Enquiry.cusID " _
                        & "FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] " _
                        & "ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " _
                        & " LEFT JOIN usrChild AS Region " _
                        & "ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
                        & " LEFT JOIN usrChild AS Source " _
                        & "ON Enquiry.enqSource_usrcID = Source.usrcID) " _
                        & " LEFT JOIN usrChild AS Priority " _
                        & "ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion " _
                        & "ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status " _
                        & "ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_EnqID

                ' Selects the same columns and joins as the branch above, but formats times with
                ' SQL Server CONVERT style 108, which yields hh:mm:ss. SUBSTRING keeps the first
                ' five characters, so 14:35:22 becomes 14:35, matching the HH:mm output of the
                ' other branch.
                Case 4, 7
                    ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate, substring(convert(varchar,Enquiry.enqTime,108),1,5) as enqtime, " _
                        & "Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " _
                        & " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, " _
                        & "Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " _
                        & " Enquiry.enqAmount,Enquiry.enqRemarks, " _
                        & "Enquiry.enqNextFupDate, substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) as Enqnextfollowuptime, " _
                        & "Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region, " _
                        & "Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status,Enquiry.cusID " _
                        & "FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] " _
                        & "ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " _
                        & " LEFT JOIN usrChild AS Region " _
                        & "ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
                        & " LEFT JOIN usrChild AS Source " _
                        & "ON Enquiry.enqSource_usrcID = Source.usrcID) " _
                        & " LEFT JOIN usrChild AS Priority " _
                        & "ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion " _
                        & "ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status " _
                        & "ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_EnqID

            End Select

            ' This overload returns a DataTable. Only its first row is read below.
            odt_RetEnquiry = clsDataStore.Access.FillStatement(ls_SQL)

            ' An empty result means no enquiry has this id, and control goes to the Else branch at
            ' the end.
            If odt_RetEnquiry.Rows.Count > 0 Then
                '-----MAIN DETAIL----
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqId")) Then
                    ' <<NEW>> is shown only if the returned row holds a null id.
                    txtEnquiryNo.Text = "<<NEW>>"
                Else
                    txtEnquiryNo.Text = odt_RetEnquiry.Rows(0).Item("enqId")


                End If
                txtDate.Text = odt_RetEnquiry.Rows(0).Item("enqDate")
                ' enqTime resolves to the formatted alias enqtime because DataRow column lookup
                ' falls back to a case-insensitive match, so this shows the HH:mm text rather than
                ' the raw time. The same lookup rule serves cusid, status and Source below.
                txtTime.Text = odt_RetEnquiry.Rows(0).Item("enqTime")

                ' Each nullable field follows the same pattern: DBNull becomes an empty string,
                ' since assigning DBNull to a String Text property would fail the implicit
                ' conversion.
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqName")) Then
                    txtName.Text = ""
                Else
                    txtName.Text = odt_RetEnquiry.Rows(0).Item("enqName")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqContactPerson")) Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = odt_RetEnquiry.Rows(0).Item("enqContactPerson")
                End If


                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqAddress")) Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = odt_RetEnquiry.Rows(0).Item("enqAddress")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqTelephone")) Then
                    txtTelNo.Text = ""
                Else
                    txtTelNo.Text = odt_RetEnquiry.Rows(0).Item("enqTelephone")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqMoblie")) Then
                    txtMobileNo.Text = ""
                Else
                    txtMobileNo.Text = odt_RetEnquiry.Rows(0).Item("enqMoblie")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqEmail")) Then
                    txtEmailId.Text = ""
                Else
                    txtEmailId.Text = odt_RetEnquiry.Rows(0).Item("enqEmail")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqWebsite")) Then
                    txtWebsite.Text = ""
                Else
                    txtWebsite.Text = odt_RetEnquiry.Rows(0).Item("enqWebsite")
                End If

                ' Source and Priority hold names from the joined usrChild rows, not the stored
                ' ids.
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("Source")) Then
                    txtSource.Text = ""
                Else
                    txtSource.Text = odt_RetEnquiry.Rows(0).Item("Source")
                End If
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("Priority")) Then
                    txtPriority.Text = ""
                Else
                    txtPriority.Text = odt_RetEnquiry.Rows(0).Item("Priority")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("promNo")) Then
                    cboPromoNo.Text = ""
                Else
                    cboPromoNo.Text = odt_RetEnquiry.Rows(0).Item("promNo")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqRefferredBy")) Then
                    txtReferredBy.Text = ""
                Else
                    txtReferredBy.Text = odt_RetEnquiry.Rows(0).Item("enqRefferredBy")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqRemarks")) Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = odt_RetEnquiry.Rows(0).Item("enqRemarks")
                End If

                ' Only a fallback; the product total computed below replaces this value when the
                ' enquiry has product lines.
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqAmount")) Then
                    ' The integer 0 is implicitly converted to the text 0.
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = (odt_RetEnquiry.Rows(0).Item("enqAmount")).ToString
                End If
                ' wl_cusID is set on both paths, with 0 marking an enquiry that has no customer.
                ' In that case lblCusname is left unchanged.
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("cusID")) Then
                    wl_cusID = 0
                Else

                    wl_cusID = (odt_RetEnquiry.Rows(0).Item("cusid"))
                    ' The customer name is fetched by a separate query rather than joined into the
                    ' header query.
                    ls_FromClause = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID
                    Dim ls_Custname As String = clsDataStore.Access.GetSingleValue(ls_FromClause)
                    lblCusname.Text = ls_Custname
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("customertype")) Then
                    txtCustomerType.Text = ""
                Else
                    txtCustomerType.Text = odt_RetEnquiry.Rows(0).Item("customertype")
                End If

                If IsDBNull(odt_RetEnquiry.Rows(0).Item("region")) Then
                    txtRegion.Text = ""
                Else
                    txtRegion.Text = odt_RetEnquiry.Rows(0).Item("region")
                End If


                If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqAttendedBy")) Then
                    txtAttendedBy.Text = ""
                Else
                    txtAttendedBy.Text = odt_RetEnquiry.Rows(0).Item("enqAttendedBy")
                End If

                ' A null status is shown as Open rather than left empty, unlike the other fields.
                If IsDBNull(odt_RetEnquiry.Rows(0).Item("status")) Then
                    txtStatus.Text = "Open"
                Else
                    txtStatus.Text = odt_RetEnquiry.Rows(0).Item("status")
                End If

                '------------Product Details--------------
                ls_FromClause = " SELECT " _
                    & "EnquiryProduct.EPID as EPID," _
                    & "EnquiryProduct.prodID as ProdID, " _
                    & "Product.prodName as ProdName, " _
                    & "EnquiryProduct.epQuantity as qty," _
                    & "EnquiryProduct.epRate as rate," _
                    & "EnquiryProduct.epAmount as amount " _
                    & "FROM Product " _
                    & "INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID " _
                    & "WHERE EnquiryProduct.enqID=" & wl_EnqID

                ' This overload fills the form-level dt_EnqProdDetail, which is then bound to the
                ' grid. The inner join drops lines whose product row is missing.
                clsDataStore.Access.FillStatement(ls_FromClause, dt_EnqProdDetail)
                If dt_EnqProdDetail.Rows.Count > 0 Then
                    ' The grid is bound only when lines exist, so an enquiry without products
                    ' leaves the DataSource of grdProductDetail as it was.
                    grdProductDetail.DataSource = dt_EnqProdDetail
                    ' Column 0 is EPID, the first selected column, and it is hidden from view.
                    ' Styling runs after binding so the grid's columns exist.
                    grdProductDetail.Columns(0).Visible = False
                    wp_AddStylesToProductDetails()
                End If

                ls_FromClause = " SELECT" _
                               & " sum( EnquiryProduct.epAmount) as amount" _
                               & " FROM Product" _
                               & " INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" _
                               & " WHERE EnquiryProduct.enqID =" & wl_EnqID
                ' When there are product lines, overwrites the enqAmount shown above with the sum
                ' of the product line amounts, so the total on screen follows EnquiryProduct and
                ' not the stored header amount. For example, lines of 2 x 50 = 100 and 1 x 30 = 30
                ' show 130. It uses the same inner join as the grid, so a line without a matching
                ' product is left out of both.
                Dim ls_Total As String = clsDataStore.Access.GetSingleValue(ls_FromClause).ToString
                ' When no line matches, SUM gives NULL, and a DBNull renders as an empty string
                ' through ToString. That keeps the header amount set above.
                If ls_Total <> "" Then
                    txtAmount.Text = ls_Total
                End If


                '-------------------FollowUp--------

                Select Case lg_Edition

                    ' Follow-ups use the same edition split: a 'Short Time' format here, and
                    ' CONVERT style 108 trimmed to hh:mm in the other branch.
                    Case 1, 2, 3, 6
                        ' Enquiry is joined only to read enqRemindOn, which is repeated on every
                        ' follow-up row. The LEFT JOINs keep follow-ups that lack a type or an
                        ' employee.
                        ls_FromClause = "SELECT  Followup.fupDate AS fupdate, " _
                            & "Format(Followup.fupTime,'Short Time') AS fupTime,  " _
                            & " usrChild.usrcName AS fuptype_name, " _
                            & "Followup.fupRemarks AS fupRemarks,  " _
                            & "Followup.fupNextDate AS fupnextdate, " _
                            & "Format(Followup.fupNextTime,'Short Time') AS fupnexttime,  " _
                            & "Followup.fupNextRemarks AS fupnextremarks,  " _
                            & " Enquiry.enqRemindOn, Employee.empName " _
                            & "FROM ((Followup " _
                            & "LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)  " _
                            & "LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID)  " _
                            & "LEFT JOIN Employee ON Followup.empID = Employee.empID " _
                            & " WHERE Followup.enqID =" & wl_EnqID

                    Case 4, 7
                        ls_FromClause = "SELECT  Followup.fupDate AS fupdate, " _
                            & "substring(convert(varchar,Followup.fupTime,108),1,5) AS fupTime,  " _
                            & " usrChild.usrcName AS fuptype_name, " _
                            & "Followup.fupRemarks AS fupRemarks,  " _
                            & "Followup.fupNextDate AS fupnextdate, " _
                            & "substring(convert(varchar,Followup.fupNextTime,108),1,5) AS fupnexttime,  " _
                            & "Followup.fupNextRemarks AS fupnextremarks,  " _
                            & " Enquiry.enqRemindOn, Employee.empName " _
                            & "FROM ((Followup " _
                            & "LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)  " _
                            & "LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID)  " _
                            & "LEFT JOIN Employee ON Followup.empID = Employee.empID " _
                            & " WHERE Followup.enqID =" & wl_EnqID

                End Select


                clsDataStore.Access.FillStatement(ls_FromClause, dt_FollowUpDetail)
                ' As with products, the grid is bound and styled only when rows exist.
                If dt_FollowUpDetail.Rows.Count > 0 Then
                    grdFollowUp.DataSource = dt_FollowUpDetail
                    wp_AddStylesToFollowup()
                End If

                ls_SQL = Nothing

                If odt_RetEnquiry.Rows.Count > 0 Then
                    ' The next follow-up date, time and remarks come from the enquiry header row,
                    ' not from the follow-up rows in the grid.
                    If Not odt_RetEnquiry.Rows(0).IsNull("enqNextFupDate") Then
                        txtNextFollowupDate.Text = odt_RetEnquiry.Rows(0).Item("enqNextFupDate")
                    Else
                        txtNextFollowupDate.Text = ""
                    End If
                    If IsDBNull(odt_RetEnquiry.Rows(0).Item("Enqnextfollowuptime")) Then
                        txtNextFollowupTime.Text = ""
                    Else
                        txtNextFollowupTime.Text = odt_RetEnquiry.Rows(0).Item("Enqnextfollowuptime")
                    End If
                    If IsDBNull(odt_RetEnquiry.Rows(0).Item("enqNextFupRemarks")) Then
                        txtNextFollowupRemarks.Text = ""
                    Else
                        txtNextFollowupRemarks.Text = odt_RetEnquiry.Rows(0).Item("enqNextFupRemarks")
                    End If
                End If
            Else

                ' Reached when the header query returns no row. wl_EnqID is reset to 0 so the form
                ' no longer holds the missing id before wp_Clear empties the fields.
                MsgBox("Enquiry No. Does not Exist!", MsgBoxStyle.Information, "Invalid Enquiry No.")
                wl_EnqID = 0
                wp_Clear()

            End If
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' Any failure in the queries or in copying fields lands here. Fields filled before the
            ' failure keep their values, and the cursor is restored after End Try.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
