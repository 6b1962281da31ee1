''' <summary>
''' Windows form that creates, edits, deletes, searches and prints quotations. Each quotation is a
''' header row plus detail, tax and terms rows. The three child sets live in in-memory DataTables
''' built by TableFormat and passed by reference to the detail, tax and terms dialogs. Every child
''' row carries an IsDeleted flag and a database ID that stays 0 until saved, so wp_Edit can choose
''' delete, insert or update for each row. wl_QhID ties the flow together: 0 makes btnSave_Click
''' call wp_Add, and a positive value (set by wp_Retrieve after a grid click) makes it call wp_Edit.
''' Every save or delete runs in one transaction and ends with wp_Fill and wp_Clear, which reload
''' the lists and reset the form.
''' </summary>
Public Class frmQuotationHeader
    Implements ITransaction

    ''' <summary>
    ''' Database qhID of the quotation on screen; 0 means a new, unsaved quotation, and wp_Clear, a
    ''' committed enquiry choice and form closing all set it back to 0.
    ''' </summary>
    Private wl_QhID As Long
    ''' <summary>
    ''' Product lines of the quotation being edited, bound to grdQuotationDetail and keyed on
    ''' QDetailStaticID; the same instance is handed to frmQuotationDetail, so what the dialog does
    ''' to it is what gets saved.
    ''' </summary>
    Private dt_QuotaionDetail As DataTable
    ''' <summary>
    ''' Tax lines handed to frmQuotationTax; every row in it is flagged deleted whenever the detail
    ''' amounts change.
    ''' </summary>
    Private dt_QuotationTax As DataTable
    ''' <summary>
    ''' Terms and conditions lines handed to frmQuotationTerms; each term is cut to 100 characters
    ''' when written to the database.
    ''' </summary>
    Private dt_QuotationTerms As DataTable
    ''' <summary>
    ''' Rights flags for this module, filled through wf_CheckModuleRights and read by the two rights
    ''' routines to enable toolbar items.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    Private bw_Print As Boolean

    ''' <summary>
    ''' Returns True only when an enquiry is selected and at least one visible product line exists.
    ''' Both checks run even when the first fails, so every error mark shows at once, and a control
    ''' that passes has its mark cleared. If an exception occurs, it is shown and the function
    ''' returns whatever value had been set so far.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            ' For a loaded quotation the combo holds only open enquiries (wp_Fill loads
            ' enqStatus_syscID = 0). If the saved enquiry is no longer open, wp_Retrieve cannot
            ' select it and no positive value is found, so the save is refused with the
            ' booked/lost/cancelled message.
            If wl_QhID > 0 Then
                If cboEnquiryNo.SelectedValue > 0 Then
                    If IsNothing(cboEnquiryNo.SelectedValue) Then
                        wf_Isvalid = False
                        errProvider.SetError(cboEnquiryNo, "Please select an Enquiry No.")
                        cboEnquiryNo.Focus()
                    Else
                        errProvider.SetError(cboEnquiryNo, "")
                    End If
                Else
                    MsgBox("Eqnuiry Already Either" & vbCrLf & " - Book" & vbCrLf & " - Lost" & vbCrLf & " - Cancel" & vbCrLf & " Cannot Save this Record!!!", vbInformation)
                    wf_Isvalid = False
                End If
            Else
                ' A new quotation only needs some enquiry chosen in the combo.
                If IsNothing(cboEnquiryNo.SelectedValue) Then
                    wf_Isvalid = False
                    errProvider.SetError(cboEnquiryNo, "Please select an Enquiry No.")
                    cboEnquiryNo.Focus()
                Else
                    errProvider.SetError(cboEnquiryNo, "")
                End If
            End If


            ' RowCount counts only the rows the grid shows, and the bound view hides IsDeleted
            ' rows, so a quotation whose lines were all removed fails here.
            If grdQuotationDetail.RowCount = 0 Then
                wf_Isvalid = False
                errProvider.SetError(grdQuotationDetail, "Please add the product")
                btnAdd.Focus()
            Else
                errProvider.SetError(grdQuotationDetail, "")
            End If

            ' Any failed check above leaves the result False; otherwise the result is set to True
            ' explicitly.
            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Inserts a new quotation inside one transaction: the header first, then every non-deleted
    ''' detail, terms and tax row. The header ID returned by InsertStatement goes into each child
    ''' row's qhID. Every user string is put between single quotes in the SQL, so each ' is doubled
    ''' first. On failure the transaction is rolled back and the exception is rethrown to
    ''' btnSave_Click, which shows it.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim ll_ChildID As Long
        Dim ld_GrossAmount As Double
        Dim ld_BilledAmount As Double
        Dim ld_TaxAmount As Double
        Dim Ldr_QuotationDetail As DataRow
        Dim Ldr_QuotationTax As DataRow
        Dim Ldr_QuotationTerms As DataRow
        Dim ls_TermCondition As String
        Dim ll_ID As Long

        Dim ls_Unit As String
        Dim ls_SpecialChars As String
        Dim ls_EnqAddress As String
        Dim ls_EnqName As String
        Dim clsTransaction As New clsDataStore.Access.Transaction 'Declared Class

        Dim ll_QNo As Long
        ' After wp_Clear the box reads <<NEW>>, and Val stops at the first non-numeric character,
        ' so that gives 0; the qhNo update after the insert replaces the value anyway.
        If txtQuotationNo.Text = "" Then
            ll_QNo = 0
        Else
            ll_QNo = Val(txtQuotationNo.Text)
        End If

        'grand total
        If txtGrossTotal.Text = "" Then
            ld_GrossAmount = 0
        Else
            ' CDbl throws on non-numeric text. This happens before the Try, so no transaction is
            ' begun and btnSave_Click shows the error. Values are rounded to 2 places, e.g.
            ' 1234.567 becomes 1234.57.
            ld_GrossAmount = Math.Round(CDbl(txtGrossTotal.Text), 2)
        End If

        'tax
        If txtTaxAmount.Text = "" Then
            ld_TaxAmount = 0
        Else
            ld_TaxAmount = Math.Round(CDbl(txtTaxAmount.Text), 2)
        End If
        'net total
        If txtBilledAmount.Text = "" Then
            ld_BilledAmount = 0
        Else
            ld_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
        End If
        'Add A Name
        If txtEnqName.Text = "" Then
            ls_EnqName = ""
        Else
            ls_EnqName = txtEnqName.Text
            ' Doubling each apostrophe keeps the value a valid SQL string literal, e.g. Joe's Shop
            ' becomes Joe''s Shop.
            ls_EnqName = ls_EnqName.Replace("'", "''")
        End If
        'Add A Address
        If txtEnqaAddress.Text = "" Then
            ls_EnqAddress = ""
        Else
            ls_EnqAddress = txtEnqaAddress.Text
            ls_EnqAddress = ls_EnqAddress.Replace("'", "''")
        End If

        Try
            ' Everything from here to the commit is one transaction, so a failure in any child
            ' insert also removes the header inserted before it.
            clsTransaction.BeginTransaction()

            ' The date is written as yyyy-MM-dd text. InsertStatement's return value becomes
            ' wl_QhID, the key that every child insert below uses.
            wl_QhID = clsTransaction.InsertStatement("INSERT INTO QuotationHeader(qhNo,qhDate,enqid,qhGrossAmount,qhTaxAmount,qhNetAmount,qhName,qhAddress)" & _
                            " VALUES( " & ll_QNo & ",'" & Format(dtpQuotationDate.Value, "yyyy-MM-dd") & "'," & cboEnquiryNo.SelectedValue & "," & ld_GrossAmount & "," & ld_TaxAmount & "," & ld_BilledAmount & ",'" & ls_EnqName & "','" & ls_EnqAddress & "')")

            ' The quotation number is set equal to the new qhID, so whatever txtQuotationNo held
            ' is replaced; e.g. a header inserted with qhID 57 ends up with qhNo 57.
            clsTransaction.UpdateStatement("UPDATE QuotationHeader SET qhNo = " & wl_QhID & " WHERE qhID = " & wl_QhID)

            'Detail Table
            For Each Ldr_QuotationDetail In dt_QuotaionDetail.Rows
                ' Rows the user removed before the first save are skipped, since they never
                ' reached the database.
                If Ldr_QuotationDetail("IsDeleted") = False Then
                    'Add A Description
                    If IsDBNull(Ldr_QuotationDetail("ProdDescription")) Then
                        ' A null description is saved as an empty string.
                        ls_SpecialChars = ""
                    Else
                        ls_SpecialChars = Ldr_QuotationDetail("ProdDescription")
                        ls_SpecialChars = ls_SpecialChars.Replace("'", "''")
                    End If
                    'Add A Unit
                    ls_Unit = Ldr_QuotationDetail("qdUnit")
                    ' Lines loaded from an enquiry do not select qdUnit, so they carry the column
                    ' default nos.
                    ls_Unit = ls_Unit.Replace("'", "''")

                    ll_ChildID = clsTransaction.InsertStatement("INSERT INTO QuotationDetails(qhID,ProdID,qdQty,qdRate,qdAmount,qdUnit,qdDescription) " & _
                                " VALUES(" & wl_QhID & "," & Ldr_QuotationDetail("ProdID") & "," & Ldr_QuotationDetail("Qty") & "," & Ldr_QuotationDetail("Rate") & "," & Ldr_QuotationDetail("Amount") & ",'" & ls_Unit & "','" & ls_SpecialChars & "')")
                End If
            Next

            'Terms Condition
            For Each Ldr_QuotationTerms In dt_QuotationTerms.Rows
                ' Quotes are doubled first and the term is then cut to its first 100 characters,
                ' so the limit counts the doubled quotes: a 98-character term with 5 apostrophes
                ' grows to 103 and is cut to 100.
                If Ldr_QuotationTerms("IsDeleted") = False Then
                    ls_TermCondition = Ldr_QuotationTerms("QTTerms")
                    ls_TermCondition = ls_TermCondition.Replace("'", "''")
                    ls_TermCondition = Mid(ls_TermCondition, 1, 100)
                    ll_ID = clsTransaction.InsertStatement("INSERT INTO QuotationTerms (qhID,qtTerms) VALUES (" & wl_QhID & ",'" & ls_TermCondition & "')")
                End If
            Next

            'Tax
            For Each Ldr_QuotationTax In dt_QuotationTax.Rows
                ' Convert.ToString turns a DBNull taxable item into an empty string before the
                ' quotes are doubled.
                If Ldr_QuotationTax("IsDeleted") = False Then
                    ll_ID = clsTransaction.InsertStatement("INSERT INTO QuotationTax (qhID,taxID,qtaxTaxableItem,qtaxTaxableAmount,qtaxPercentage,qtaxAmount) VALUES " & _
                                                             "(" & wl_QhID & "," & Ldr_QuotationTax("taxID") & ",'" & Convert.ToString(Ldr_QuotationTax("qtaxTaxableItem")).Replace("'", "''") & "'," & Ldr_QuotationTax("qtaxtaxableAmount") & "," & _
                                                             Ldr_QuotationTax("qtaxPercentage") & "," & Ldr_QuotationTax("qtaxAmount") & ")")
                End If
            Next

            ' The commit comes before the message. wp_Fill then reloads the combo and header grid
            ' so the new quotation appears, and wp_Clear resets the form to a new entry.
            clsTransaction.CommitTransaction()
            ' wl_QhID equals the stored quotation number after the qhNo update, so the message
            ' shows that number.
            MsgBox("Quotation No." & wl_QhID & " Saved !", vbInformation, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            ' Undo the header and any children already inserted, then pass the error up to the
            ' caller.
            clsTransaction.RollbackTransaction()
            Throw ex
        Finally
            clsTransaction = Nothing
            Ldr_QuotationDetail = Nothing
            Ldr_QuotationTax = Nothing
            Ldr_QuotationTerms = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back to a blank new quotation. wl_QhID becomes 0 so the next save inserts, the
    ''' totals and name fields are emptied and the date is set to today. Error marks are removed and
    ''' the three child tables are emptied, which also empties their bound grids. Toolbar rights are
    ''' applied again at the end because a grid click may have changed item 2.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_QhID = 0
            ' A double ampersand shows a single & on a button instead of marking a mnemonic; the
            ' term count suffix stays off until a quotation is loaded.
            btnTermConds.Text = "Terms && Conditions"
            txtEnqaAddress.Text = ""
            txtEnqName.Text = ""
            lblDisplay.Text = ""
            txtGrossTotal.Text = ""
            txtQuotationNo.Text = ""
            txtTaxAmount.Text = ""
            txtBilledAmount.Text = ""

            dtpQuotationDate.Value = Today


            errProvider.SetError(cboEnquiryNo, "")
            errProvider.SetError(grdQuotationDetail, "")
            ' Clear removes the rows but keeps the columns that TableFormat built.
            dt_QuotaionDetail.Clear()
            dt_QuotationTerms.Clear()
            dt_QuotationTax.Clear()
            ' Selecting index 0 and then -1 leaves the combo with no enquiry chosen; the guard
            ' avoids setting an index on an empty list.
            If cboEnquiryNo.Items.Count > 0 Then
                cboEnquiryNo.SelectedIndex = 0
                cboEnquiryNo.SelectedIndex = -1
            End If
            ' wp_Add turns this placeholder into 0 through Val.
            txtQuotationNo.Text = "<<NEW>>"
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Clear()")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the quotation selected in the header grid, with all its details, taxes and terms, in
    ''' one transaction. The ID comes from the grid's current row, not from the form. It is stored
    ''' in wl_QhID until wp_Clear resets it to 0. A failure rolls back every delete and is shown
    ''' here rather than rethrown.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ls_SQL As String
        Dim clsTransaction As New clsDataStore.Access.Transaction 'Declared Class
        Try
            clsTransaction.BeginTransaction()
            ' This needs a current row in the header grid; without one it throws and the
            ' transaction, still empty, is rolled back.
            wl_QhID = CLng(grdQuotationHeader.CurrentRow.Cells("qhID").Value)
            ls_SQL = " DELETE FROM QuotationHeader WHERE QhID=" & wl_QhID
            clsTransaction.DeleteStatement(ls_SQL)

            ls_SQL = " DELETE FROM QuotationDetails WHERE QhID=" & wl_QhID
            clsTransaction.DeleteStatement(ls_SQL)

            ls_SQL = "DELETE FROM QuotationTax WHERE qhID = " & wl_QhID
            clsTransaction.DeleteStatement(ls_SQL)

            ls_SQL = "DELETE FROM QuotationTerms WHERE qhID = " & wl_QhID

            clsTransaction.DeleteStatement(ls_SQL)
            ' All four deletes commit together or not at all.
            clsTransaction.CommitTransaction()
            MsgBox("Record Deleted Succesfully.", vbInformation)
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            clsTransaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Delete()")
        End Try
    End Sub

    ''' <summary>
    ''' Saves changes to a loaded quotation (wl_QhID &gt; 0). The header is updated in place, then
    ''' each child table is walked row by row, and the row's database ID and IsDeleted flag choose
    ''' the statement. Deleted with ID &gt; 0 deletes, and deleted with ID 0 is skipped because it
    ''' was never saved. Not deleted with ID 0 inserts, and not deleted with ID &gt; 0 updates.
    ''' Everything runs in one transaction, and errors are rolled back and shown here rather than
    ''' rethrown, so btnSave_Click carries on after a failed edit.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_ChildID As Long
        Dim ld_GrossAmount As Double
        Dim ld_BilledAmount As Double
        Dim ld_TaxAmount As Double
        Dim Ldr_QuotationDetail As DataRow = Nothing
        Dim Ldr_QuotationTerms As DataRow
        Dim ls_TermCondition As String
        Dim Ldr_QuotationTax As DataRow
        Dim ll_ID As Long
        Dim ls_EnquiryAddress As String
        Dim ls_EquiryName As String
        Dim ls_Unit As String
        Dim ls_SpecialChars As String
        Dim clsTransaction As New clsDataStore.Access.Transaction 'Declared Class
        Try
            Dim ll_QNo As Long
            ' After wp_Retrieve this box holds the saved qhid, so qhNo is rewritten with that same
            ' number.
            If txtQuotationNo.Text = "" Then
                ll_QNo = 0
            Else
                ll_QNo = Val(txtQuotationNo.Text)
            End If
            'grand total
            If txtGrossTotal.Text = "" Then
                ld_GrossAmount = 0
            Else
                ld_GrossAmount = Math.Round(CDbl(txtGrossTotal.Text), 2)
            End If

            'tax
            If txtTaxAmount.Text = "" Then
                ld_TaxAmount = 0
            Else
                ld_TaxAmount = Math.Round(CDbl(txtTaxAmount.Text), 2)
            End If
            'net total
            If txtBilledAmount.Text = "" Then
                ld_BilledAmount = 0
            Else
                ld_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If
            'Add A Address
            If txtEnqaAddress.Text = "" Then
                ls_EnquiryAddress = ""
            Else
                ls_EnquiryAddress = txtEnqaAddress.Text
                ls_EnquiryAddress = ls_EnquiryAddress.Replace("'", "''")
            End If
            'Add A Name
            If txtEnqName.Text = "" Then
                ls_EquiryName = ""
            Else
                ls_EquiryName = txtEnqName.Text
                ls_EquiryName = ls_EquiryName.Replace("'", "''")
            End If
            ' The text boxes are parsed before the transaction begins, so a bad number is reported
            ' before any statement runs.
            clsTransaction.BeginTransaction()
            'Header Table
            clsTransaction.UpdateStatement(" UPDATE QuotationHeader SET qhNo=" & ll_QNo & ",qhDate='" & Format(dtpQuotationDate.Value, "yyyy-MM-dd") & "',enqid =" & cboEnquiryNo.SelectedValue & "," & _
                                  "qhGrossAmount=" & ld_GrossAmount & "," & "qhTaxAmount=" & ld_TaxAmount & ",qhNetAmount=" & ld_BilledAmount & ",qhName='" & ls_EquiryName & "',qhAddress='" & ls_EnquiryAddress & "'" & " WHERE qhID = " & _
                                  wl_QhID)

            'Detail Table
            For Each Ldr_QuotationDetail In dt_QuotaionDetail.Rows
                ' DataTable column names are matched without regard to case, so qdID here reaches
                ' the QDID column created in TableFormat and filled by wp_Retrieve.
                If Ldr_QuotationDetail("IsDeleted") = True Then
                    If Ldr_QuotationDetail("qdID") > 0 Then
                        clsTransaction.DeleteStatement("DELETE FROM QuotationDetails WHERE qdID = " & Ldr_QuotationDetail("qdID"))
                    End If
                Else
                    If Ldr_QuotationDetail("qdID") = 0 Then
                        ls_Unit = Ldr_QuotationDetail("qdUnit")
                        ls_SpecialChars = Ldr_QuotationDetail("ProdDescription")
                        ll_ChildID = clsTransaction.InsertStatement(" INSERT INTO QuotationDetails(qhID,ProdID,qdQty,qdRate,qdAmount,qdUnit,qdDescription) VALUES(" & wl_QhID & "," & Ldr_QuotationDetail("ProdID") & _
                                                                 "," & Ldr_QuotationDetail("Qty") & "," & Ldr_QuotationDetail("Rate") & "," & Ldr_QuotationDetail("Amount") & _
                                                               ",'" & ls_Unit.Replace("'", "''") & "','" & ls_SpecialChars.Replace("'", "''") & "')")
                    ElseIf Ldr_QuotationDetail("qdID") > 0 Then
                        ls_Unit = Ldr_QuotationDetail("qdUnit")
                        ls_SpecialChars = Ldr_QuotationDetail("ProdDescription")
                        clsTransaction.UpdateStatement(" UPDATE QuotationDetails SET" & " qhID = " & wl_QhID & "," & _
                                                                    " ProdID = " & Ldr_QuotationDetail("ProdID") & "," & " qdQty=" & Ldr_QuotationDetail("Qty") & "," & "qdRate=" & Ldr_QuotationDetail("Rate") & "," & " qdAmount =" & _
                                                                    Ldr_QuotationDetail("Amount") & "," & " qdUnit = '" & ls_Unit.Replace("'", "''") & "'," & " qdDescription ='" & ls_SpecialChars.Replace("'", "''") & "'" & _
                                                                     " WHERE qdID = " & Ldr_QuotationDetail("qdID") & " ")
                    End If
                End If
            Next

            'Terms & Conditions 
            For Each Ldr_QuotationTerms In dt_QuotationTerms.Rows
                ' Quote doubling and the 100-character cut are applied to every terms row, before
                ' the deleted check.
                ls_TermCondition = Ldr_QuotationTerms("QTTerms")
                ls_TermCondition = ls_TermCondition.Replace("'", "''")
                ls_TermCondition = Mid(ls_TermCondition, 1, 100)
                If Ldr_QuotationTerms("IsDeleted") = True Then
                    If Ldr_QuotationTerms("qtid") > 0 Then
                        clsTransaction.DeleteStatement("DELETE FROM QuotationTerms WHERE qtid=" & Ldr_QuotationTerms("qtid"))
                    End If
                Else
                    If Ldr_QuotationTerms("qtid") = 0 Then
                        ll_ID = clsTransaction.InsertStatement("INSERT INTO QuotationTerms (qhID,qtTerms) VALUES (" & wl_QhID & ",'" & ls_TermCondition & "')")
                    ElseIf Ldr_QuotationTerms("qtid") > 0 Then
                        clsTransaction.UpdateStatement("UPDATE QuotationTerms SET qhid = " & wl_QhID & "," & "qtterms='" & ls_TermCondition & _
                                                     "' WHERE qtID=" & Ldr_QuotationTerms("qtid"))
                    End If
                End If

            Next

            'Tax
            For Each Ldr_QuotationTax In dt_QuotationTax.Rows
                ' Tax rows that a detail change flagged as deleted are removed from the database
                ' here if they had been saved.
                If Ldr_QuotationTax("IsDeleted") = True Then
                    If Ldr_QuotationTax("qtaxid") > 0 Then
                        clsTransaction.DeleteStatement("DELETE FROM QuotationTax WHERE qtaxid=" & Ldr_QuotationTax("qtaxid"))
                    End If

                Else
                    If Ldr_QuotationTax("qtaxid") = 0 Then

                        ll_ID = clsTransaction.InsertStatement("INSERT INTO QuotationTax (qhID,taxID,qtaxTaxableItem,qtaxTaxableAmount,qtaxPercentage,qtaxAmount) VALUES " & _
                                                             "(" & wl_QhID & "," & Ldr_QuotationTax("taxID") & ",'" & Convert.ToString(Ldr_QuotationTax("qtaxTaxableItem")).Replace("'", "''") & "'," & Ldr_QuotationTax("qtaxtaxableamount") & "," & _
                                                             Ldr_QuotationTax("qtaxPercentage") & "," & Ldr_QuotationTax("qtaxAmount") & ")")
                    ElseIf Ldr_QuotationTax("qtaxid") > 0 Then
                        clsTransaction.UpdateStatement("UPDATE QuotationTax SET" & " qhid = " & wl_QhID & "," & "taxid=" & Ldr_QuotationTax("taxid") & _
                                                       ",qtaxTaxableItem='" & Convert.ToString(Ldr_QuotationTax("qtaxTaxableItem")).Replace("'", "''") & "',qtaxTaxableAmount=" & Ldr_QuotationTax("qtaxTaxableAmount") & ",qtaxPercentage=" & Ldr_QuotationTax("qtaxPercentage") & ",qtaxamount=" & Ldr_QuotationTax("qtaxAmount") & _
                                                       " WHERE qtaxID=" & Ldr_QuotationTax("qtaxid"))
                    End If
                End If
            Next

            ' Commit, then reload the lists and reset the form as wp_Add does.
            clsTransaction.CommitTransaction()
            MsgBox("Record Saved !", vbInformation, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            clsTransaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the enquiry combo and the header grid for the current employee (gl_EmpID). The combo
    ''' lists only enquiries with enqStatus_syscID = 0, newest first. The grid lists that employee's
    ''' quotations, newest first, and wp_AddTableStyles relies on the column order of this select.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String
        Try
            ' The result of ClsFieldParser.ConvertToString is joined with a space and enqName to
            ' build the display text of each combo item.
            ls_sql = "SELECT enqID," & ClsFieldParser.ConvertToString("Enqid") & " + ' ' + enqName AS [QuotationName] FROM Enquiry WHERE enqStatus_syscID=0 and empid =" & gl_EmpID & " ORDER BY Enqid DESC"
            cboEnquiryNo.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ' With ValueMember set to Enqid, SelectedValue returns the enquiry ID used by the save
            ' and load queries.
            cboEnquiryNo.DisplayMember = "QuotationName"
            cboEnquiryNo.ValueMember = "Enqid"

            If cboEnquiryNo.Items.Count > 0 Then
                cboEnquiryNo.SelectedIndex = 0
                cboEnquiryNo.SelectedIndex = -1
            End If

            ls_sql = "SELECT qhid,qhno,qhdate,QuotationHeader.enqid,qhName,qhnetamount FROM QuotationHeader LEFT JOIN Enquiry  ON QuotationHeader.enqID = Enquiry.enqID WHERE empid =" & gl_EmpID & " ORDER BY qhid DESC"
            grdQuotationHeader.DataSource = clsDataStore.Access.FillStatement(ls_sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Fill()")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the quotation on the header grid's current row into the form. The header fields go
    ''' into the text boxes and combo, then the detail, terms and tax rows go into the three
    ''' in-memory tables. The combo is disabled first so a saved quotation's enquiry cannot be
    ''' changed; btnNew, btnSave and btnMainDelete enable it again. There is no Try here, so errors
    ''' surface in the grid click handler.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_SQL As String
        Dim ldt_Data As New DataTable
        cboEnquiryNo.Enabled = False
        ' Setting wl_QhID before the query makes a later save take the edit path.
        wl_QhID = CLng(grdQuotationHeader.CurrentRow.Cells("qhID").Value)

        ls_SQL = "SELECT qhid,qhno,qhdate,enqid,qhName,qhAddress,qhgrossamount,qhtaxamount,qhnetamount FROM QuotationHeader WHERE qhID= " & wl_QhID
        clsDataStore.Access.FillStatement(ls_SQL, ldt_Data)

        ' If the ID no longer exists nothing is filled, but wl_QhID still holds it.
        If ldt_Data.Rows.Count > 0 Then
            txtGrossTotal.Text = ldt_Data.Rows(0)("qhgrossamount")
            txtBilledAmount.Text = ldt_Data.Rows(0)("qhNetAmount")
            txtTaxAmount.Text = ldt_Data.Rows(0)("qhTaxAmount")

            cboEnquiryNo.SelectedValue = ldt_Data.Rows(0)("enqid")
            ' The box shows qhid, not qhno; the two are equal for quotations saved through wp_Add.
            txtQuotationNo.Text = ldt_Data.Rows(0)("qhid")
            txtEnqaAddress.Text = IIf(IsDBNull(ldt_Data.Rows(0)("qhAddress")), "", ldt_Data.Rows(0)("qhAddress"))
            txtEnqName.Text = IIf(IsDBNull(ldt_Data.Rows(0)("qhName")), "", ldt_Data.Rows(0)("qhName"))
            ' Long names are shortened for the label: a 25-character name shows its first 15
            ' characters plus ..., 18 characters in all, while names of 20 characters or fewer
            ' show in full.
            If txtEnqName.Text.Length > 20 Then
                lblDisplay.Text = Mid(ldt_Data.Rows(0)("qhName"), 1, 15)
                lblDisplay.Text = lblDisplay.Text + "..."
            Else
                lblDisplay.Text = ldt_Data.Rows(0)("qhName")
            End If
            dtpQuotationDate.Value = ldt_Data.Rows(0)("qhDate")

            ' The aliases qdid, ProdDescription, Qty, Rate and Amount match the column names from
            ' TableFormat so the rows line up with the existing columns; the inner join leaves out
            ' lines whose product row is missing.
            ls_SQL = "SELECT QuotationDetails_1.qdID as qdid,QuotationDetails_1.prodID, Product.prodName,QuotationDetails_1.qdDescription AS ProdDescription, QuotationDetails_1.qdUnit, QuotationDetails_1.qdQty as Qty, " & _
                      "QuotationDetails_1.qdRate as Rate, QuotationDetails_1.qdAmount as Amount" & _
                      " FROM Product " & _
                      " INNER JOIN QuotationDetails AS QuotationDetails_1 " & _
                      " ON Product.prodID = QuotationDetails_1.prodID" & _
                      " WHERE QuotationDetails_1.qhID= " & wl_QhID & _
                      " ORDER BY QuotationDetails_1.qdID "

            clsDataStore.Access.FillStatement(ls_SQL, dt_QuotaionDetail)

            'Populate Quotation Terms 
            ls_SQL = "SELECT Qtid,qhid,qtterms FROM QuotationTerms WHERE qhid = " & wl_QhID
            clsDataStore.Access.FillStatement(ls_SQL, dt_QuotationTerms)
            ' The button shows how many terms were loaded, e.g. Terms & Conditions (3).
            btnTermConds.Text = "Terms && Conditions (" & dt_QuotationTerms.Rows.Count.ToString & ")"


            'Quotation Tax
            ls_SQL = "SELECT qtaxid,qhid,quotationtax.taxid,tax.taxname,qtaxtaxableitem,qtaxtaxableamount,qtaxpercentage,qtaxamount,Tax.taxAddDeduct FROM QuotationTax LEFT JOIN Tax on quotationtax.taxid = tax.taxid WHERE qhid = " & wl_QhID
            ' Because of the left join, a tax row whose Tax entry is missing still loads, with no
            ' name or add/deduct value.
            clsDataStore.Access.FillStatement(ls_SQL, dt_QuotationTax)
        End If
    End Sub

    ''' <summary>
    ''' Starts a blank quotation and enables the enquiry combo that wp_Retrieve disabled; clearing
    ''' the grid selection leaves no row looking loaded.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            cboEnquiryNo.Enabled = True
            txtQuotationNo.Text = "<<NEW>>"
            grdQuotationHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnNew_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Validates, then picks insert or update from wl_QhID: 0 calls wp_Add, anything else calls
    ''' wp_Edit. Since wp_Edit handles its own errors, the combo is enabled and the placeholder set
    ''' here whether or not the edit succeeded. An exception rethrown by wp_Add skips those two
    ''' lines and is shown below.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                If wl_QhID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                cboEnquiryNo.Enabled = True
                txtQuotationNo.Text = "<<NEW>>"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnSave_Click")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnClose_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. wp_Clear wipes the previous quotation and applies the load rights again,
    ''' wp_CheckRightsOnGridClick then sets the modify item from bw_Modify, and only after that is
    ''' the clicked quotation loaded.
    ''' </summary>
    Private Sub grdQuotationHeader_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotationHeader.CellClick
        Try
            If grdQuotationHeader.Rows.Count > 0 Then
                wp_Clear()
                wp_CheckRightsOnGridClick()
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "grdQuotationHeader_CellClick")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail dialog for a new line (StaticID 0) and passes it the same DataTable
    ''' instance. When the dialog reports a change, gross and billed totals are recomputed from the
    ''' non-deleted Amount values, e.g. 120.5 and 80.25 with a deleted 40 give 200.75 for both. Tax
    ''' goes to 0 and every tax row is flagged deleted, so taxes must be entered again against the
    ''' new total.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Ldr_QuotationDetail As DataRow
        Dim frmQuotationDetailObj As New frmQuotationDetail
        Dim AddAmount As Double
        Try
            frmQuotationDetailObj.StaticID = 0
            frmQuotationDetailObj.tblQuotDetail = dt_QuotaionDetail
            frmQuotationDetailObj.ShowDialog()
            If frmQuotationDetailObj.ChangeFlag = True Then
                AddAmount = 0
                For Each Ldr_QuotationDetail In dt_QuotaionDetail.Rows
                    If Ldr_QuotationDetail("IsDeleted") = False Then
                        AddAmount = Ldr_QuotationDetail("amount") + AddAmount
                    End If
                Next
                txtGrossTotal.Text = Math.Round(AddAmount, 2)
                txtBilledAmount.Text = Math.Round(AddAmount, 2)
                txtTaxAmount.Text = 0
                ' On save, wp_Edit deletes the saved tax rows flagged here and skips the unsaved
                ' ones, and wp_Add skips all of them.
                For Each Ldr_QuotationDetail In dt_QuotationTax.Rows
                    Ldr_QuotationDetail("IsDeleted") = True
                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnAdd_Click")
        Finally
            AddAmount = 0
            Ldr_QuotationDetail = Nothing
            frmQuotationDetailObj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnAdd_Click but passes the current grid line's QDetailStaticID so the dialog
    ''' works on that row; after a change, totals and taxes are reset the same way.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim Ldr_QuotationDetail As DataRow
        Dim frmQuotationDetailObj As New frmQuotationDetail
        Dim AddAmount As Double
        Try
            If grdQuotationDetail.RowCount = 0 Then
                MsgBox("Please select a record to edit", vbExclamation)
            Else
                ' QDetailStaticID is the in-memory primary key, so it identifies the row whether
                ' or not the row has been saved.
                frmQuotationDetailObj.StaticID = CLng(grdQuotationDetail.CurrentRow.Cells("QDetailStaticID").Value)
                frmQuotationDetailObj.tblQuotDetail = dt_QuotaionDetail
                frmQuotationDetailObj.ShowDialog()

                If frmQuotationDetailObj.ChangeFlag = True Then
                    AddAmount = 0
                    For Each Ldr_QuotationDetail In dt_QuotaionDetail.Rows
                        If Ldr_QuotationDetail("IsDeleted") = False Then
                            AddAmount = Ldr_QuotationDetail("amount") + AddAmount
                        End If
                    Next
                    txtGrossTotal.Text = Math.Round(AddAmount, 2)
                    txtBilledAmount.Text = Math.Round(AddAmount, 2)
                    txtTaxAmount.Text = 0
                    For Each Ldr_QuotationDetail In dt_QuotationTax.Rows
                        Ldr_QuotationDetail("IsDeleted") = True
                    Next
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " btnEdit_Click")

        Finally
            AddAmount = 0
            Ldr_QuotationDetail = Nothing
            frmQuotationDetailObj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the tax dialog only when the quotation has product lines. It hands over the tax and
    ''' detail tables plus the current gross and billed totals, parsed with Val so an empty box
    ''' gives 0.
    ''' </summary>
    Private Sub btnAddTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTax.Click
        Dim frm As New frmQuotationTax
        Try

            If grdQuotationDetail.Rows.Count = 0 Then
                Exit Sub
            End If
            frm.staticid = 0
            frm.dtTax = dt_QuotationTax
            frm.SetTotalAmt = Val(txtGrossTotal.Text)
            frm.SetBilledAmt = Val(txtBilledAmount.Text)

            frm.dtProdDetail = dt_QuotaionDetail
            frm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnAddTax_Click()")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the terms dialog on the shared terms table, then shows the term count on the button.
    ''' </summary>
    Private Sub btnTermConds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTermConds.Click
        Dim Ldr_QuotaionTerms As DataRow
        Dim frmQuotationTermsObj As New frmQuotationTerms

        Try
            frmQuotationTermsObj.StaticID = 0
            frmQuotationTermsObj.dt_QTermsCondition = dt_QuotationTerms
            frmQuotationTermsObj.ShowDialog()
            ' The count is taken from the dialog's grid after the dialog closes, not from the
            ' table.
            btnTermConds.Text = "Terms && Conditions (" & frmQuotationTermsObj.grdTerms.Rows.Count.ToString & ")"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnAdd_Click")

        Finally
            Ldr_QuotaionTerms = Nothing
            frmQuotationTermsObj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form once: rights first, then wp_Fill so the header grid has columns, then
    ''' TableFormat, which builds the child tables and binds the detail grid. wp_AddTableStyles
    ''' indexes columns of both grids, so it must come after both bindings; wp_Fill then runs again.
    ''' The cursor is restored after the Try, so it returns to normal even after an error.
    ''' </summary>
    Private Sub frmQuotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            ' For license types other than 4 and 0, the quotation date cannot be set past
            ' og_License.ExpiryDate.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpQuotationDate.MaxDate = og_License.ExpiryDate
            End If

            wp_CheckRightsOnLoad()
            wp_Fill()
            TableFormat()
            wp_AddTableStyles()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmQuotation_Load")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fires only when the user commits a choice, not when code sets SelectedIndex, so wp_Clear and
    ''' wp_Fill do not trigger it. It starts a new quotation for the chosen enquiry. Fields and
    ''' child tables are emptied, name and address are copied from the enquiry, and its products are
    ''' loaded as detail lines.
    ''' </summary>
    Private Sub cboEnquiryNo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEnquiryNo.SelectionChangeCommitted
        Dim ls_SQL As String
        Dim ldt_Table As New DataTable
        Dim ldr_Row As DataRow
        Dim ld_Amount As Double
        Try
            ' Choosing an enquiry always leads to an insert on save.
            wl_QhID = 0
            txtEnqaAddress.Text = ""
            txtEnqName.Text = ""
            txtGrossTotal.Text = ""
            txtTaxAmount.Text = ""
            txtBilledAmount.Text = ""
            dtpQuotationDate.Value = Today
            dt_QuotaionDetail.Clear()
            dt_QuotationTerms.Clear()
            dt_QuotationTax.Clear()

            'Selecting Enquiry Details From Enquiry Table
            ls_SQL = "SELECT enqID, enqName,enqAddress FROM Enquiry  WHERE Enquiry.enqID= " & cboEnquiryNo.SelectedValue
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Table)
            If ldt_Table.Rows.Count <> 0 Then
                txtEnqaAddress.Text = ldt_Table.Rows(0)("enqAddress")
                txtEnqName.Text = ldt_Table.Rows(0)("enqName")
            End If

            'Selecting Details From EnquiryProduct Table 
            ls_SQL = "SELECT Enquiryproduct.prodID,Product.prodName,Product.prodDescription,epRate AS [Rate], epQuantity AS [Qty],epAmount AS [Amount] " & _
                      " FROM EnquiryProduct " & _
                      " LEFT JOIN Product ON Product.prodID = EnquiryProduct.prodID " & _
                      " WHERE enqID = " & cboEnquiryNo.SelectedValue
            ' The aliases Rate, Qty and Amount, and prodDescription, match detail columns by name
            ' with case ignored. QDID stays 0, so a save inserts every line.
            clsDataStore.Access.FillStatement(ls_SQL, dt_QuotaionDetail)
            ' ld_Amount starts at 0 as a local Double. The sum and rounding match btnAdd_Click,
            ' but tax is left alone because the tax table was just emptied.
            For Each ldr_Row In dt_QuotaionDetail.Rows
                If ldr_Row("IsDeleted") = False Then
                    ld_Amount = ldr_Row("Amount") + ld_Amount
                End If
            Next
            txtGrossTotal.Text = Math.Round(ld_Amount, 2)
            txtBilledAmount.Text = Math.Round(ld_Amount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "cboEnquiryNo_SelectionChangeCommitted")
        Finally
            ls_SQL = Nothing
            ldr_Row = Nothing
            ldt_Table = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets wl_QhID and clears the form reference held in ObjectForm.ObjFrmQuotation.
    ''' </summary>
    Private Sub frmQuotation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            wl_QhID = 0
            ObjectForm.ObjFrmQuotation = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmQuotation_Closing()")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the whole quotation only when all three hold: one is loaded (wl_QhID &gt; 0), the
    ''' user confirms, and clsDataStore.Access.CanDeleteStatements returns True for the collection.
    ''' Otherwise a message says why not. wp_Delete itself takes the ID from the header grid's
    ''' current row.
    ''' </summary>
    Private Sub btnMainDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainDelete.Click
        Dim Lcol_Collection As New Collection
        Try
            If wl_QhID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", _
                               "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If clsDataStore.Access.CanDeleteStatements(Lcol_Collection) Then
                        wp_Delete()
                        cboEnquiryNo.Enabled = True
                    Else
                        MsgBox("Data Already Use In Either" & vbCrLf & " - Quotation Detail " & vbCrLf & " - Quotation Tax " & vbCrLf & " - Quotation Terms & Conditions " & vbCrLf & " Cannot Delete this Record!!!", vbInformation)
                    End If
                End If
            Else
                MsgBox("Select the Record to Delete!!!", vbExclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnDelete_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Removes one product line by flagging it instead of deleting the DataRow, so wp_Edit can
    ''' still find the saved qdID and delete it from the database; the view filter hides the row at
    ''' once. Totals are then recomputed and taxes reset exactly as in btnAdd_Click.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim AddAmount As Double
        Dim ldr_Row As DataRow
        Dim ll_Rindex As Long
        Try

            If grdQuotationDetail.RowCount = 0 Then
                MsgBox(" Please select a record to delete.", vbExclamation)
                Exit Sub
            End If
            ll_Rindex = CLng(grdQuotationDetail.CurrentRow.Cells("QDetailStaticID").Value)

            ' Rows.Find searches the QDetailStaticID primary key; when no row matches it returns
            ' Nothing, the indexer throws, and the Catch shows the error.
            dt_QuotaionDetail.Rows.Find(ll_Rindex)("IsDeleted") = True

            'Add amount After Delete
            AddAmount = 0
            For Each ldr_Row In dt_QuotaionDetail.Rows
                If ldr_Row("IsDeleted") = False Then
                    AddAmount = ldr_Row("amount") + AddAmount
                End If
            Next
            txtGrossTotal.Text = Math.Round(AddAmount, 2)
            txtBilledAmount.Text = Math.Round(AddAmount, 2)
            txtTaxAmount.Text = 0
            For Each ldr_Row In dt_QuotationTax.Rows
                ldr_Row("IsDeleted") = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a filtered header-grid query with ClsConditionBuilder: the employee condition is
    ''' always added, then one condition for each non-empty search box. A box holding a character
    ''' that HasSpecialChr rejects stops the search and gets an error mark. Exit Sub still runs the
    ''' Finally, which restores the cursor.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Dim ObjConditionBuilder As New ClsConditionBuilder
        Try
            Dim ls_SQLQuery As String
            Me.Cursor = Cursors.WaitCursor
            ls_SQLQuery = "select qhid,qhno,qhdate,QuotationHeader.enqid,qhName,qhnetamount FROM QuotationHeader left join enquiry on QuotationHeader.enqid = enquiry.enqid"
            ObjConditionBuilder.BaseQuery = ls_SQLQuery
            'Search Company Id
            ObjConditionBuilder.Add("enquiry.empid", ClsConditionBuilder.ComparisionOperator.[Equals], ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)

            If txtSearchEnquiryNo.Text <> "" Then
                If HasSpecialChr(txtSearchEnquiryNo.Text) Then
                    errProvider.SetError(txtSearchEnquiryNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchEnquiryNo, "")
                    ObjConditionBuilder.Add("QuotationHeader.EnqID", ClsConditionBuilder.ComparisionOperator.[Equals], ClsConditionBuilder.DataType.NumericType, txtSearchEnquiryNo.Text, , True)
                End If
            Else
                errProvider.SetError(txtSearchEnquiryNo, "")
            End If

            If txtSQuoNo.Text <> "" Then
                If HasSpecialChr(txtSQuoNo.Text) Then
                    errProvider.SetError(txtSQuoNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSQuoNo, "")
                    ObjConditionBuilder.Add("QuotationHeader.qhNo", ClsConditionBuilder.ComparisionOperator.[Equals], ClsConditionBuilder.DataType.NumericType, txtSQuoNo.Text, , True)
                End If
            Else
                errProvider.SetError(txtSQuoNo, "")
            End If

            If txtSearchCustomerName.Text <> "" Then
                If HasSpecialChr(txtSearchCustomerName.Text) Then
                    errProvider.SetError(txtSearchCustomerName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchCustomerName, "")
                    ' Name and address use Contains with StringType; the two number boxes use
                    ' Equals with NumericType.
                    ObjConditionBuilder.Add("qhName", ClsConditionBuilder.ComparisionOperator.[Contains], ClsConditionBuilder.DataType.StringType, txtSearchCustomerName.Text, , True)
                End If
            Else
                errProvider.SetError(txtSearchCustomerName, "")
            End If

            If txtSearchCustomerAddress.Text <> "" Then
                If HasSpecialChr(txtSearchCustomerAddress.Text) Then
                    errProvider.SetError(txtSearchCustomerAddress, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchCustomerAddress, "")
                    ObjConditionBuilder.Add("qhAddress", ClsConditionBuilder.ComparisionOperator.[Contains], ClsConditionBuilder.DataType.StringType, txtSearchCustomerAddress.Text, , True)
                End If
            Else
                errProvider.SetError(txtSearchCustomerAddress, "")
            End If

            ls_SQLQuery = ObjConditionBuilder.GetQuery
            ' The order clause is appended after GetQuery so it follows any WHERE conditions.
            ls_SQLQuery = ls_SQLQuery & "  ORDER BY qhID DESC"

            wp_FillSearchData(ls_SQLQuery)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Shows all of the current employee's quotations again with the same query wp_Fill uses,
    ''' dropping any search filter.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_SQL As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ls_SQL = "SELECT qhid,qhno,qhdate,QuotationHeader.enqid,qhName,qhnetamount FROM QuotationHeader LEFT JOIN Enquiry  ON QuotationHeader.enqID = Enquiry.enqID WHERE empid =" & gl_EmpID & "  ORDER BY qhID DESC"
            grdQuotationHeader.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdQuotationHeader.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            wp_GetReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the three in-memory child tables on one pattern. Each has an auto-incrementing Int64
    ''' static ID as primary key, seeded at 1, so rows get 1, 2, 3 in the order added. A database ID
    ''' defaulting to 0 marks unsaved rows, the data columns get defaults, and IsDeleted defaults to
    ''' False. Each table's fill routine then sets its view filter, and the column order here fixes
    ''' the detail grid indexes that wp_AddTableStyles uses.
    ''' </summary>
    Private Sub TableFormat()
        Dim arrColPrimaryKey(0) As DataColumn

        Try
            dt_QuotaionDetail = New DataTable
            dt_QuotaionDetail.Columns.Add().ColumnName = "QDetailStaticID"
            dt_QuotaionDetail.Columns("QDetailStaticID").DataType = GetType(Int64)
            ' The one-element array is refilled before each of the three PrimaryKey assignments.
            arrColPrimaryKey(0) = dt_QuotaionDetail.Columns("QDetailStaticID")
            dt_QuotaionDetail.PrimaryKey = arrColPrimaryKey
            dt_QuotaionDetail.Columns("QDetailStaticID").AutoIncrement = True
            dt_QuotaionDetail.Columns("QDetailStaticID").AutoIncrementSeed = 1

            dt_QuotaionDetail.Columns.Add().ColumnName = "QDID"
            dt_QuotaionDetail.Columns("QDID").DataType = GetType(Int64)
            dt_QuotaionDetail.Columns("QDID").DefaultValue = 0

            dt_QuotaionDetail.Columns.Add().ColumnName = "ProdID"
            dt_QuotaionDetail.Columns("ProdID").DataType = GetType(Int64)
            dt_QuotaionDetail.Columns("ProdID").DefaultValue = 0

            dt_QuotaionDetail.Columns.Add().ColumnName = "ProdName"
            dt_QuotaionDetail.Columns("ProdName").DataType = GetType(String)
            dt_QuotaionDetail.Columns("ProdName").DefaultValue = ""


            dt_QuotaionDetail.Columns.Add().ColumnName = "ProdDescription"
            dt_QuotaionDetail.Columns("ProdDescription").DataType = GetType(String)
            dt_QuotaionDetail.Columns("ProdDescription").DefaultValue = ""

            dt_QuotaionDetail.Columns.Add().ColumnName = "qdUnit"
            dt_QuotaionDetail.Columns("qdUnit").DataType = GetType(String)
            ' Lines that never get a unit take nos., which is what enquiry products end up with.
            dt_QuotaionDetail.Columns("qdUnit").DefaultValue = "nos."

            dt_QuotaionDetail.Columns.Add().ColumnName = "Qty"
            dt_QuotaionDetail.Columns("Qty").DataType = GetType(Double)
            dt_QuotaionDetail.Columns("Qty").DefaultValue = 0

            dt_QuotaionDetail.Columns.Add().ColumnName = "Rate"
            dt_QuotaionDetail.Columns("Rate").DataType = GetType(Double)
            dt_QuotaionDetail.Columns("Rate").DefaultValue = 0

            dt_QuotaionDetail.Columns.Add().ColumnName = "Amount"
            dt_QuotaionDetail.Columns("Amount").DataType = GetType(Double)
            dt_QuotaionDetail.Columns("Amount").DefaultValue = 0

            dt_QuotaionDetail.Columns.Add().ColumnName = "IsDeleted"
            dt_QuotaionDetail.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_QuotaionDetail.Columns("IsDeleted").DefaultValue = False

            wp_FillQuotDetail()

            'Terms n Condition
            dt_QuotationTerms = New DataTable
            dt_QuotationTerms.Columns.Add().ColumnName = "QTStaticID"
            dt_QuotationTerms.Columns("QTStaticID").DataType = GetType(Int64)
            arrColPrimaryKey(0) = dt_QuotationTerms.Columns("QTStaticID")
            dt_QuotationTerms.PrimaryKey = arrColPrimaryKey
            dt_QuotationTerms.Columns("QTStaticID").AutoIncrement = True
            dt_QuotationTerms.Columns("QTStaticID").AutoIncrementSeed = 1

            dt_QuotationTerms.Columns.Add().ColumnName = "QTID"
            dt_QuotationTerms.Columns("QTID").DataType = GetType(Int64)
            dt_QuotationTerms.Columns("QTID").DefaultValue = 0

            dt_QuotationTerms.Columns.Add().ColumnName = "QHID"
            dt_QuotationTerms.Columns("QHID").DataType = GetType(Int64)
            dt_QuotationTerms.Columns("QHID").DefaultValue = 0

            dt_QuotationTerms.Columns.Add().ColumnName = "QTTerms"
            dt_QuotationTerms.Columns("QTTerms").DataType = GetType(String)
            dt_QuotationTerms.Columns("QTTerms").DefaultValue = ""

            dt_QuotationTerms.Columns.Add().ColumnName = "IsDeleted"
            dt_QuotationTerms.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_QuotationTerms.Columns("IsDeleted").DefaultValue = False
            wp_FillQuotTerms()

            ' Terms & Conditions End

            dt_QuotationTax = New DataTable
            dt_QuotationTax.Columns.Add().ColumnName = "QTaxStaticID"
            dt_QuotationTax.Columns("QTaxStaticID").DataType = GetType(Int64)
            arrColPrimaryKey(0) = dt_QuotationTax.Columns("QTaxStaticID")
            dt_QuotationTax.PrimaryKey = arrColPrimaryKey
            dt_QuotationTax.Columns("QTaxStaticID").AutoIncrement = True
            dt_QuotationTax.Columns("QTaxStaticID").AutoIncrementSeed = 1

            dt_QuotationTax.Columns.Add().ColumnName = "QTaxID"
            dt_QuotationTax.Columns("QTaxID").DataType = GetType(Int64)
            dt_QuotationTax.Columns("QTaxID").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "QHID"
            dt_QuotationTax.Columns("QHID").DataType = GetType(Int64)
            dt_QuotationTax.Columns("QHID").DefaultValue = 0


            dt_QuotationTax.Columns.Add().ColumnName = "TaxID"
            dt_QuotationTax.Columns("TaxID").DataType = GetType(Int64)
            dt_QuotationTax.Columns("TaxID").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "taxName"
            dt_QuotationTax.Columns("taxName").DataType = GetType(String)
            dt_QuotationTax.Columns("taxName").DefaultValue = ""

            dt_QuotationTax.Columns.Add().ColumnName = "QTaxTaxableItem"
            dt_QuotationTax.Columns("QTaxTaxableItem").DataType = GetType(String)
            dt_QuotationTax.Columns("QTaxTaxableItem").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "QTaxTaxableAmount"
            dt_QuotationTax.Columns("QTaxTaxableAmount").DataType = GetType(Double)
            dt_QuotationTax.Columns("QTaxTaxableAmount").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "QTaxPercentage"
            dt_QuotationTax.Columns("QTaxPercentage").DataType = GetType(Double)
            dt_QuotationTax.Columns("QTaxPercentage").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "QTaxAmount"
            dt_QuotationTax.Columns("QTaxAmount").DataType = GetType(Double)
            dt_QuotationTax.Columns("QTaxAmount").DefaultValue = 0

            dt_QuotationTax.Columns.Add().ColumnName = "TaxAddDeduct"
            dt_QuotationTax.Columns("TaxAddDeduct").DataType = GetType(Boolean)
            dt_QuotationTax.Columns("TaxAddDeduct").DefaultValue = False

            dt_QuotationTax.Columns.Add().ColumnName = "IsDeleted"
            dt_QuotationTax.Columns("IsDeleted").DataType = GetType(Boolean)
            dt_QuotationTax.Columns("IsDeleted").DefaultValue = False

            wp_FillQuotTax()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TableFormat()")
        End Try
    End Sub

    ''' <summary>
    ''' Formats columns by position, so it depends on the select order in wp_Fill for the header
    ''' grid (qhid, qhno, qhdate, enqid, qhName, qhnetamount) and on the column order in TableFormat
    ''' for the detail grid.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdQuotationHeader
                ' Column 0 is qhid, labelled as the quotation number; the qhno column 1 is hidden,
                ' since wp_Add makes the two equal.
                .Columns(0).HeaderText = "Quotation No."
                .Columns(0).Width = 100
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Quotation No."
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Quotation Date"
                .Columns(2).Width = 110
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Enquiry No."
                .Columns(3).Width = 90
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Name"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Net Amount"
                .Columns(5).Width = 130
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
            With grdQuotationDetail
                ' Hides QDetailStaticID, QDID and ProdID; column 9, hidden below, is IsDeleted.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Product"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Description"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Unit"
                .Columns(5).Width = 70
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Qty"
                .Columns(6).Width = 70
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Rate"
                .Columns(7).Width = 80
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Amount"
                .Columns(8).Width = 90
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_AddTableStyles()")
        End Try
    End Sub

    ''' <summary>
    ''' Hides flagged rows by filtering the table's DefaultView, which is what a grid bound to the
    ''' DataTable displays, then binds the detail grid.
    ''' </summary>
    Private Sub wp_FillQuotDetail()
        Try
            'Visible For Form
            dt_QuotaionDetail.DefaultView.RowFilter = "IsDeleted=false"
            grdQuotationDetail.DataSource = dt_QuotaionDetail
        Catch ex As Exception
            MsgBox(ex.Message + "wp_FillInvoiceDet")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the same IsDeleted filter on the terms table's DefaultView and binds the grid of a
    ''' frmQuotationTerms instance created in this method.
    ''' </summary>
    Private Sub wp_FillQuotTerms()
        Dim frmQuotatTermsObj As New frmQuotationTerms
        Try
            dt_QuotationTerms.DefaultView.RowFilter = "IsDeleted=false"
            frmQuotatTermsObj.grdTerms.DataSource = dt_QuotationTerms
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_FillQuotTerms()")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the IsDeleted filter on the tax table's DefaultView and binds the grid of a
    ''' frmQuotationTax instance created in this method.
    ''' </summary>
    Private Sub wp_FillQuotTax()
        Dim FrmQuotationTaxObj As New frmQuotationTax
        Try
            dt_QuotationTax.DefaultView.RowFilter = "IsDeleted=false"
            FrmQuotationTaxObj.grdtax.DataSource = dt_QuotationTax
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the search box appearances (each with white as
    ''' the second color) and the toolbar.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            ultraSearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            ultraSearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            ultraSearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            ultraSearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            ultraSearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            ultraSearchBox.ContentAreaAppearance.BackColor2 = Color.White

            TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a grid click: toolbar item 2 then follows bw_Modify alone, replacing what
    ''' wp_CheckRightsOnLoad set from bw_Add. A profile of -1 skips the check.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID <> -1 Then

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
    ''' Reads the four rights for module 15 through wf_CheckModuleRights and enables toolbar items
    ''' 0, 2, 4 and 6 from them; a profile of -1 leaves the toolbar as it is. Item 2 is first set
    ''' from bw_Add, and the second test changes it only when add and modify agree. So add True with
    ''' modify False leaves it enabled, and add False with modify True leaves it disabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                wf_CheckModuleRights(15, bw_Add, bw_Modify, bw_Print, bw_Delete)
                Me.Text = "My Quotation"

                If bw_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If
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
                If bw_Print = True Then
                    TlStrip.Items(6).Enabled = True
                Else
                    TlStrip.Items(6).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds whatever the query returns to the header grid and clears the selection so no quotation
    ''' looks loaded; ls_SQL has no declared type and goes straight to FillStatement.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim ldt_Employee As DataTable
            ldt_Employee = clsDataStore.Access.FillStatement(ls_SQL)
            grdQuotationHeader.DataSource = ldt_Employee
            grdQuotationHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report dialog for wl_QhID, which is 0 when no quotation is loaded, and disposes
    ''' the dialog in Finally whether or not showing it failed.
    ''' </summary>
    Private Sub wp_GetReport()
        Dim frmReportObj As New frmReport
        Try
            frmReportObj.wl_ID = wl_QhID
            frmReportObj.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            frmReportObj.Dispose()
        End Try
    End Sub
End Class
