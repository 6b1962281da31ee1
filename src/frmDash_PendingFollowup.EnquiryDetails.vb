' Loads one enquiry, chosen by the form-level wl_enqID, into the form's text boxes and two grids.
' wp_Retrieve first runs a joined enquiry query whose SQL dialect depends on lg_Edition and copies
' each column into a control, using an empty string or default text when the column is null. It
' then looks up the customer name and fills dt_EnqProdDetail with product lines and
' dt_FollowUpDetail with follow-up history. It also replaces the amount with the product-line
' total. wl_enqID must be set before the call, and the method writes wl_cusID and odt_RetEnquiry
' for the rest of the class.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Imports System
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "User defined Procedures"

    ''' <summary>
    ''' Entry point for the ITransaction retrieve action. It reads wl_enqID and works on one row
    ''' only. If no row matches, it resets wl_enqID to 0 and clears the form through wp_Clear. Any
    ''' exception from the queries or the control assignments is caught and shown in a message box,
    ''' so the caller never sees it.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim ls_MQL As String

            Dim ls_cusName As String
            Dim ls_productSQL As String

            ls_MQL = String.Empty
            Me.Cursor = Cursors.WaitCursor

            ' Both branches select the same columns and joins and differ only in how the time
            ' columns become "HH:mm" text. Any lg_Edition value not listed leaves ls_MQL empty,
            ' and that empty text is passed to FillStatement.
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' Each usrChild lookup is joined under its own alias (Customer Type, Region,
                    ' Source, Priority), so one table supplies four names. LEFT JOINs keep the
                    ' enquiry row even when a lookup ID has no match, and that column then comes
                    ' back null. The WHERE clause concatenates the numeric wl_enqID directly into
                    ' the text.
                    ls_MQL = "SELECT Enquiry.enqID, Enquiry.enqDate, format(Enquiry.enqTime,'HH:mm') as enqtime, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                                            " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " & _
                                            " Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate, format(Enquiry.enqNextFupTime,'HH:mm') as Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status,Enquiry.cusID " & _
                                            "FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                                            " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                                            " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                                            " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_enqID

                Case 4, 7
                    ' CONVERT style 108 gives hh:mi:ss, and SUBSTRING(…,1,5) keeps the first five
                    ' characters. For example, 14:30:45 becomes "14:30", the same shape the
                    ' Format(…,'HH:mm') branch produces.
                    ls_MQL = "SELECT Enquiry.enqID, Enquiry.enqDate, substring(convert(varchar,Enquiry.enqTime,108),1,5) as enqtime, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                                           " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " & _
                                           " Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate, substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) as Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status,Enquiry.cusID " & _
                                           "FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                                           " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                                           " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                                           " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_enqID

            End Select

            ' odt_RetEnquiry is a class-level table and is replaced on every call. The code below
            ' reads only Rows(0).
            odt_RetEnquiry = clsDataStore.Access.FillStatement(ls_MQL)

            If odt_RetEnquiry.Rows.Count > 0 Then

                With odt_RetEnquiry
                    ' Shows the "<<NEW>>" placeholder when the key is null. Otherwise the numeric
                    ' ID is shown as text.
                    If IsDBNull(.Rows(0).Item("enqId")) Then
                        txtEnquiryNo.Text = "<<NEW>>"
                    Else
                        txtEnquiryNo.Text = .Rows(0).Item("enqId")
                    End If

                    ' enqDate and enqTime are assigned without a null check. With Option Strict
                    ' Off, a DBNull here throws on conversion to String, and the Catch block
                    ' reports it. The lookup "enqTime" finds the alias "enqtime" because DataTable
                    ' column names match case-insensitively.
                    txtDate.Text = .Rows(0).Item("enqDate")
                    txtTime.Text = .Rows(0).Item("enqTime")
                    If (IsDBNull(.Rows(0).Item("enqName"))) Then
                        txtName.Text = String.Empty
                    Else
                        txtName.Text = .Rows(0).Item("enqName")
                    End If
                    If (IsDBNull(.Rows(0).Item("enqContactPerson"))) Then
                        txtContactPerson.Text = String.Empty
                    Else
                        txtContactPerson.Text = .Rows(0).Item("enqContactPerson")
                    End If
                    If (IsDBNull(.Rows(0).Item("enqAddress"))) Then
                        txtAddress.Text = String.Empty
                    Else
                        txtAddress.Text = .Rows(0).Item("enqAddress")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqTelephone"))) Then
                        txtTelNo.Text = String.Empty
                    Else
                        txtTelNo.Text = .Rows(0).Item("enqTelephone")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqMoblie"))) Then
                        txtMobileNo.Text = String.Empty
                    Else
                        txtMobileNo.Text = .Rows(0).Item("enqMoblie")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqEmail"))) Then
                        txtEmailId.Text = String.Empty
                    Else
                        txtEmailId.Text = .Rows(0).Item("enqEmail")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqWebsite"))) Then
                        txtWebsite.Text = String.Empty
                    Else
                        txtWebsite.Text = .Rows(0).Item("enqWebsite")
                    End If

                    ' Source, Priority, customertype and region come from the joined usrChild
                    ' aliases, not from the Enquiry table. They are null whenever the stored ID
                    ' has no match.
                    If (IsDBNull(.Rows(0).Item("Source"))) Then
                        txtSource.Text = String.Empty
                    Else
                        txtSource.Text = .Rows(0).Item("Source")
                    End If

                    If (IsDBNull(.Rows(0).Item("Priority"))) Then
                        txtPriority.Text = String.Empty
                    Else
                        txtPriority.Text = .Rows(0).Item("Priority")
                    End If

                    ' cboPromoNo takes the promotion number as plain text, whether or not that
                    ' value is in the combo box's list.
                    If (IsDBNull(.Rows(0).Item("promNo"))) Then
                        cboPromoNo.Text = String.Empty
                    Else
                        cboPromoNo.Text = .Rows(0).Item("promNo")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqRefferredBy"))) Then
                        txtReferredBy.Text = String.Empty
                    Else
                        txtReferredBy.Text = .Rows(0).Item("enqRefferredBy")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqRemarks"))) Then
                        txtRemarks.Text = String.Empty
                    Else
                        txtRemarks.Text = .Rows(0).Item("enqRemarks")
                    End If

                    ' This stored amount is shown only briefly when the enquiry has product lines.
                    ' It is replaced below by the sum of the product lines.
                    If (IsDBNull(.Rows(0).Item("enqAmount"))) Then
                        ' Under Option Strict Off the integer 0 is converted implicitly, so the
                        ' box shows "0".
                        txtAmount.Text = 0
                    Else
                        txtAmount.Text = .Rows(0).Item("enqAmount").ToString()
                    End If


                    ' wl_cusID becomes 0 for an enquiry without a customer, and lblCusname is then
                    ' left with whatever text it already had. Otherwise the name is fetched with a
                    ' second single-value query on Customer.
                    If (IsDBNull(.Rows(0).Item("cusID"))) Then
                        wl_cusID = 0
                    Else
                        ' "cusid" resolves to the cusID column through the same case-insensitive
                        ' lookup.
                        wl_cusID = CLng(.Rows(0).Item("cusid"))

                        ls_cusName = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID

                        ls_cusName = clsDataStore.Access.GetSingleValue(ls_cusName)
                        lblCusname.Text = ls_cusName
                    End If

                    If (IsDBNull(.Rows(0).Item("customertype"))) Then
                        txtCustomerType.Text = String.Empty
                    Else
                        txtCustomerType.Text = .Rows(0).Item("customertype")
                    End If


                    If (IsDBNull(.Rows(0).Item("region"))) Then
                        txtRegion.Text = String.Empty
                    Else
                        txtRegion.Text = .Rows(0).Item("region")
                    End If

                    If (IsDBNull(.Rows(0).Item("enqAttendedBy"))) Then
                        txtAttendedBy.Text = String.Empty
                    Else
                        txtAttendedBy.Text = .Rows(0).Item("enqAttendedBy")
                    End If

                    If (IsDBNull(.Rows(0).Item("status"))) Then
                        ' A null status, whether the column is empty or has no sysChild match, is
                        ' shown as "Open".
                        txtStatus.Text = "Open"
                    Else
                        txtStatus.Text = .Rows(0).Item("status")
                    End If
                    'product detail
                    ls_productSQL = " SELECT EnquiryProduct.EPID as EPID,EnquiryProduct.prodID as ProdID, Product.prodName as ProdName, EnquiryProduct.epQuantity as qty," & _
                                                        "EnquiryProduct.epRate as rate,EnquiryProduct.epAmount as amount " & _
                                                        "FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID " & _
                                                        "WHERE EnquiryProduct.enqID=" & wl_enqID

                    ' The INNER JOIN to Product drops any enquiry line whose prodID has no Product
                    ' row. Such lines are missing from the grid and from the total below.
                    clsDataStore.Access.FillStatement(ls_productSQL, dt_EnqProdDetail)

                    ' The grid is bound and styled only when lines exist. With none,
                    ' grdProductDetail keeps whatever DataSource it already had.
                    If dt_EnqProdDetail.Rows.Count > 0 Then
                        grdProductDetail.DataSource = dt_EnqProdDetail
                        ' Column 0 is EPID, the first selected column. It is hidden so that only
                        ' product, quantity, rate and amount show.
                        grdProductDetail.Columns(0).Visible = False
                        wp_AddStylesToProductDetails()
                    End If

                    ls_productSQL = " SELECT sum( EnquiryProduct.epAmount) as amount " & _
                                        "FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID " & _
                                        "WHERE EnquiryProduct.enqID =" & wl_enqID

                    ' When there are product lines, this overwrites the enqAmount value set
                    ' earlier, so the form shows the product total and not the stored amount.
                    Dim ls_Total As String = clsDataStore.Access.GetSingleValue(ls_productSQL).ToString
                    ' An empty result leaves the enqAmount value already in txtAmount. Otherwise
                    ' the summed product amounts replace it.
                    If ls_Total <> "" Then
                        txtAmount.Text = ls_Total
                    End If

                    ' Same dialect split as the enquiry query, but the Format branch uses 'Short
                    ' Time' instead of 'HH:mm'. Any other lg_Edition value leaves ls_productSQL
                    ' holding the sum query built above.
                    Select Case lg_Edition
                        Case 1, 2, 3, 6
                            ' Follow-ups are joined to usrChild for the type name, to Enquiry for
                            ' enqRemindOn and to Employee for the name. The LEFT JOINs keep
                            ' follow-ups that lack any of these links.
                            ls_productSQL = "SELECT  Followup.fupDate AS fupdate, Format(Followup.fupTime,'Short Time') AS fupTime,  " & _
                                              " usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
                                              " Followup.fupNextDate AS fupnextdate, Format(Followup.fupNextTime,'Short Time') AS fupnexttime, " & _
                                              " Followup.fupNextRemarks AS fupnextremarks,  " & _
                                              " Enquiry.enqRemindOn, Employee.empName" & _
                                           " FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                              " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                                              " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                                          " WHERE Followup.enqID =" & wl_enqID

                        Case 4, 7
                            ls_productSQL = "SELECT  Followup.fupDate AS fupdate, substring(convert(varchar,Followup.fupTime,108),1,5) AS fupTime,  " & _
                                                          " usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
                                                          " Followup.fupNextDate AS fupnextdate, substring(convert(varchar,Followup.fupNextTime,108),1,5) AS fupnexttime, " & _
                                                          " Followup.fupNextRemarks AS fupnextremarks,  " & _
                                                          " Enquiry.enqRemindOn, Employee.empName" & _
                                                       " FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                                          " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                                                          " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                                                      " WHERE Followup.enqID =" & wl_enqID

                    End Select


                    ' The follow-up history fills the class-level dt_FollowUpDetail, and the grid
                    ' is bound and styled only when it has rows.
                    clsDataStore.Access.FillStatement(ls_productSQL, dt_FollowUpDetail)
                    If dt_FollowUpDetail.Rows.Count > 0 Then
                        grdFollowUp.DataSource = dt_FollowUpDetail
                        wp_AddStylesToFollowup()
                    End If
                    ls_productSQL = Nothing

                    If .Rows.Count > 0 Then
                        ' The next follow-up fields are filled last, after both grids, from the
                        ' same enquiry row. IsNull on the row and IsDBNull on the item both test
                        ' for DBNull.
                        If .Rows(0).IsNull("enqNextFupDate") Then
                            txtNextFollowupDate.Text = ""
                        Else
                            txtNextFollowupDate.Text = .Rows(0).Item("enqNextFupDate")
                        End If
                        If IsDBNull(.Rows(0).Item("Enqnextfollowuptime")) Then
                            txtNextFollowupTime.Text = ""
                        Else
                            txtNextFollowupTime.Text = .Rows(0).Item("Enqnextfollowuptime")
                        End If
                        If IsDBNull(.Rows(0).Item("enqNextFupRemarks")) Then
                            txtNextFollowupRemarks.Text = ""
                        Else
                            txtNextFollowupRemarks.Text = .Rows(0).Item("enqNextFupRemarks")
                        End If
                    End If


                End With
            Else
                ' The lookup found no row, so the form is reset: wl_enqID goes back to 0 before
                ' wp_Clear runs.
                MsgBox("Enquiry No. Does not Exist!", MsgBoxStyle.Information, "Invalid Enquiry No.")
                wl_enqID = 0
                wp_Clear()
            End If
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' The cursor is reset again after the Try block, so the error path, which skips the reset
        ' inside Try, does not leave the wait cursor showing.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
