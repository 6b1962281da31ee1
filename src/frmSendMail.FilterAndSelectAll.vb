' Turns the user's picks in five category filters (enquiry type, source, customer type, region,
' product) into comma-separated ID strings, and handles the "all" check boxes and the move from
' the intro tab to the details tab. Each category has a form-level "Main" table and "Select"
' table, and a ws_ string that wp_SetFilterCondition rebuilds from the Select table. Checking an
' "all" box moves every selected row back into Main and empties Select. After that, the filter
' string for that category comes out empty, both from the checked-box branch and because Select
' has no rows.
Partial Public Class frmSendMail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all five filter strings from nothing on each call, so results from an earlier call
    ''' never carry over; it also clears ws_EnquiryDate without setting it again.
    ''' </summary>
    Private Sub wp_SetFilterCondition()
        Try
            ws_EnquiryDate = String.Empty
            ws_EnquiryTypeSelection = String.Empty : ws_SourceSelection = String.Empty
            ws_CustTypeSelection = String.Empty : ws_RegionSelection = String.Empty
            ws_ProductSelection = String.Empty

            ' The check uses the list box's item count, but the IDs are read from the first column
            ' of the matching Select table, not from the list box.
            If Not chkboxAllType.Checked Then
                If lstboxTypeTo.Items.Count > 0 Then
                    For Each objDR As DataRow In dt_EnquiryTypeSelect.Rows
                        ' For rows whose first column holds 3 and 7, the string grows to "3," and
                        ' then "3,7,".
                        ws_EnquiryTypeSelection = ws_EnquiryTypeSelection & objDR(0).ToString & ","
                    Next
                End If
                ' Removes the trailing comma, so "3,7," becomes "3,7"; the length test prevents
                ' Substring(0, -1) on an empty string.
                If Len(ws_EnquiryTypeSelection) > 0 Then ws_EnquiryTypeSelection = ws_EnquiryTypeSelection.Substring(0, Len(ws_EnquiryTypeSelection) - 1)
            ElseIf chkboxAllType.Checked Then
                ' An empty string therefore stands for both "all types" and "nothing selected";
                ' the same holds for each category below.
                ws_EnquiryTypeSelection = String.Empty
            End If

            If Not chkboxAllSource.Checked Then
                If lstboxSourceTo.Items.Count > 0 Then
                    For Each objDR As DataRow In dt_SourceSelect.Rows
                        ws_SourceSelection = ws_SourceSelection & objDR(0).ToString & ","
                    Next
                End If
                If Len(ws_SourceSelection) > 0 Then ws_SourceSelection = ws_SourceSelection.Substring(0, Len(ws_SourceSelection) - 1)
            ElseIf chkboxAllSource.Checked Then
                ws_SourceSelection = String.Empty
            End If

            If Not chkboxAllCustType.Checked Then
                If lstboxCustTypeTo.Items.Count > 0 Then
                    For Each objDR As DataRow In dt_CustomerTypeSelect.Rows
                        ws_CustTypeSelection = ws_CustTypeSelection & objDR(0).ToString & ","
                    Next
                End If
                If Len(ws_CustTypeSelection) > 0 Then ws_CustTypeSelection = ws_CustTypeSelection.Substring(0, Len(ws_CustTypeSelection) - 1)
            ElseIf chkboxAllCustType.Checked Then
                ws_CustTypeSelection = String.Empty
            End If

            If Not chkboxAllRegion.Checked Then
                If lstboxRegionTo.Items.Count > 0 Then
                    For Each objDR As DataRow In dt_CustomerRegionSelect.Rows
                        ws_RegionSelection = ws_RegionSelection & objDR(0).ToString & ","
                    Next
                End If
                If Len(ws_RegionSelection) > 0 Then ws_RegionSelection = ws_RegionSelection.Substring(0, Len(ws_RegionSelection) - 1)
            ElseIf chkboxAllRegion.Checked Then
                ws_RegionSelection = String.Empty
            End If

            If Not chkboxAllProduct.Checked Then
                If lstProductTo.Items.Count > 0 Then
                    For Each objDR As DataRow In dt_ProductListSelect.Rows
                        ws_ProductSelection = ws_ProductSelection & objDR(0).ToString & ","
                    Next
                End If
                ' Len never returns a negative value, so "<> 0" behaves the same as the "> 0"
                ' tests above.
                If Len(ws_ProductSelection) <> 0 Then ws_ProductSelection = ws_ProductSelection.Substring(0, Len(ws_ProductSelection) - 1)
            ElseIf chkboxAllProduct.Checked Then
                ws_ProductSelection = String.Empty
            End If

        Catch ex As Exception
            ' Any failure shows a message box and leaves the filter strings as far as they were
            ' built.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box locks the product panel and hands every selected product back to the main
    ''' list, so the product filter is empty on the next build.
    ''' </summary>
    Private Sub chkboxAllProduct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllProduct.CheckedChanged
        If chkboxAllProduct.Checked Then
            panelProduct.Enabled = False
            For Each objDR As DataRow In dt_ProductListSelect.Rows
                Dim objDRNew As DataRow
                objDRNew = dt_ProductListMain.NewRow
                ' Product rows use ProdName/ProdID; the other four categories use usrcName/usrcID.
                objDRNew("ProdName") = objDR("ProdName")
                objDRNew("ProdID") = objDR("ProdID")

                dt_ProductListMain.Rows.Add(objDRNew)
                ' Runs after each added row, so every returned row is marked Unchanged in the main
                ' table.
                dt_ProductListMain.AcceptChanges()

            Next
            ' Select is cleared only after the loop, because removing rows inside the For Each
            ' would break the enumeration of its Rows collection.
            dt_ProductListSelect.Clear()
        ElseIf Not chkboxAllProduct.Checked Then
            ' Unchecking only unlocks the panel; the returned rows stay in the main table, and the
            ' user has to pick again.
            panelProduct.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same move-back-and-lock steps as the product handler, for customer types.
    ''' </summary>
    Private Sub chkboxAllCustType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllCustType.CheckedChanged
        If chkboxAllCustType.Checked Then
            panelCustType.Enabled = False
            For Each objDR As DataRow In dt_CustomerTypeSelect.Rows
                Dim objDRNew As DataRow
                objDRNew = dt_CustomerTypeMain.NewRow
                objDRNew("usrcName") = objDR("usrcName")
                objDRNew("usrcID") = objDR("usrcID")

                dt_CustomerTypeMain.Rows.Add(objDRNew)
                dt_CustomerTypeMain.AcceptChanges()

            Next
            dt_CustomerTypeSelect.Clear()
        ElseIf Not chkboxAllCustType.Checked Then
            panelCustType.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same steps for customer regions, using the same usrcName/usrcID columns.
    ''' </summary>
    Private Sub chkboxAllRegion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllRegion.CheckedChanged
        If chkboxAllRegion.Checked Then
            panelCustRegion.Enabled = False
            For Each objDR As DataRow In dt_CustomerRegionSelect.Rows
                Dim objDRNew As DataRow
                objDRNew = dt_CustomerRegionMain.NewRow
                objDRNew("usrcName") = objDR("usrcName")
                objDRNew("usrcID") = objDR("usrcID")

                dt_CustomerRegionMain.Rows.Add(objDRNew)
                dt_CustomerRegionMain.AcceptChanges()

            Next
            dt_CustomerRegionSelect.Clear()
        ElseIf Not chkboxAllRegion.Checked Then
            panelCustRegion.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same steps for enquiry types; the selections table it empties is the one
    ''' wp_SetFilterCondition reads for ws_EnquiryTypeSelection.
    ''' </summary>
    Private Sub chkboxAllType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllType.CheckedChanged
        If chkboxAllType.Checked Then
            panelEnqType.Enabled = False
            For Each objDR As DataRow In dt_EnquiryTypeSelect.Rows
                Dim objDRNew As DataRow
                objDRNew = dt_EnquiryTypeMain.NewRow
                objDRNew("usrcName") = objDR("usrcName")
                objDRNew("usrcID") = objDR("usrcID")

                dt_EnquiryTypeMain.Rows.Add(objDRNew)
                dt_EnquiryTypeMain.AcceptChanges()

            Next
            dt_EnquiryTypeSelect.Clear()
        ElseIf Not chkboxAllType.Checked Then
            panelEnqType.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same steps for enquiry sources.
    ''' </summary>
    Private Sub chkboxAllSource_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllSource.CheckedChanged
        If chkboxAllSource.Checked Then
            panelEnqSource.Enabled = False
            For Each objDR As DataRow In dt_SourceSelect.Rows
                Dim objDRNew As DataRow
                objDRNew = dt_SourceMain.NewRow
                objDRNew("usrcName") = objDR("usrcName")
                objDRNew("usrcID") = objDR("usrcID")

                dt_SourceMain.Rows.Add(objDRNew)
                dt_SourceMain.AcceptChanges()

            Next
            dt_SourceSelect.Clear()
        ElseIf Not chkboxAllSource.Checked Then
            panelEnqSource.Enabled = True
        End If
    End Sub

    Private Sub picContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picContinue.Click
        Try
            ' Adds the details page at index 1 before the intro page is removed; when the intro
            ' page comes before it, the details page then shifts down one place.
            tabcontrolMail.TabPages.Insert(1, tabpageEnqiryDetails)
            tabcontrolMail.TabPages.Remove(tabpageIntro)
            lblTitle.Text = "Enquiry Details"
            ' The form and title backgrounds are both set to white so the title matches the
            ' details page.
            BackColor = Color.White
            lblTitle.BackColor = Color.White


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
