Imports System.Drawing.Printing

''' <summary>
''' Quotation viewer, opened modally with wl_ID = the quotation header id (QuotationHeader.qhID) by
''' frmQuotationHeader, frmFollowUp, frmEnquiryHistory and frmAdhocTeamEnquiry, which dispose it
''' afterwards. It shows the quotation as plain text (header, customer, lines, taxes, terms and the
''' totals) from QuotationHeader, Enquiry, QuotationDetails/Product, QuotationTax/Tax and
''' QuotationTerms, and prints the same text through a PrintDocument. The Crystal report files
''' (RPT\Quotation_SQL.rpt / Quotation_Access.rpt) are not used: that renderer is not available.
''' </summary>
Public Class frmReport

    ''' <summary>
    ''' Set through wl_ID before the form loads; every query uses it as its parameter.
    ''' </summary>
    Private wl_QhID As Long
    ''' <summary>
    ''' btnPrint_Click fills these. wi_PrintLine is the next line to print and carries over between
    ''' PrintPage calls, so each page continues where the last one stopped.
    ''' </summary>
    Private ws_Lines() As String
    Private wi_PrintLine As Integer

    ''' <summary>The quotation header id to show.</summary>
    Public Property wl_ID() As Long
        Get
            Return wl_QhID
        End Get
        Set(ByVal value As Long)
            wl_QhID = value
        End Set
    End Property

    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Icon = My.Resources.GalbetiaLogo
            ' The text is built once at load. Printing reads txtReport.Text back, so whatever the
            ' box holds at print time is what prints.
            txtReport.Text = wf_BuildReport()
            txtReport.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>The quotation as text lines, 80 characters wide.</summary>
    Private Function wf_BuildReport() As String
        Dim lsb As New System.Text.StringBuilder
        Dim ldt_Header As DataTable
        Dim ldt_Rows As DataTable
        Dim ldr As DataRow
        Dim li_No As Integer
        ' Eighty dashes; every column and total below is padded to this width.
        Dim ls_Rule As String = New String("-"c, 80)

        ldt_Header = wf_FillStatement("SELECT QuotationHeader.qhID, QuotationHeader.qhNo, QuotationHeader.qhDate, QuotationHeader.enqID," & _
                                      " QuotationHeader.qhName, QuotationHeader.qhAddress, QuotationHeader.qhGrossAmount, QuotationHeader.qhTaxAmount," & _
                                      " QuotationHeader.qhNetAmount, Enquiry.enqContactPerson, Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail" & _
                                      " FROM QuotationHeader LEFT JOIN Enquiry ON QuotationHeader.enqID = Enquiry.enqID" & _
                                      " WHERE QuotationHeader.qhID = ?", wl_QhID)
        ' A missing header disables Print and shows this message instead of a report; the line,
        ' tax and terms queries are not run.
        If ldt_Header.Rows.Count = 0 Then
            btnPrint.Enabled = False
            Return "Quotation No. " & wl_QhID & " is not found."
        End If
        ldr = ldt_Header.Rows(0)

        ' Thirty-five spaces put the nine-letter title roughly at the centre of the 80-character
        ' rule.
        lsb.AppendLine("QUOTATION".PadLeft(44))
        lsb.AppendLine(ls_Rule)
        ' The 16-character label plus qhNo padded to 24 starts "Date" at column 41 for numbers of
        ' up to 24 characters.
        lsb.AppendLine("Quotation No. : " & (ldr("qhNo") & "").PadRight(24) & "Date : " & wf_Date(ldr("qhDate")))
        lsb.AppendLine("Enquiry No.   : " & ldr("enqID"))
        lsb.AppendLine()
        lsb.AppendLine("To : " & ldr("qhName"))
        ' The address is split on CRLF or LF with empty lines dropped, and each line is indented
        ' five spaces under "To : ".
        For Each ls_Line As String In (ldr("qhAddress") & "").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            lsb.AppendLine("     " & ls_Line)
        Next
        If (ldr("enqContactPerson") & "") <> "" Then lsb.AppendLine("Kind Attn. : " & ldr("enqContactPerson"))
        ' Telephone and mobile share one line; Trim drops the joining space when only one of them
        ' is present.
        If (ldr("enqTelephone") & "") <> "" Or (ldr("enqMoblie") & "") <> "" Then lsb.AppendLine("Phone : " & Trim(ldr("enqTelephone") & " " & ldr("enqMoblie")))
        If (ldr("enqEmail") & "") <> "" Then lsb.AppendLine("E-mail : " & ldr("enqEmail"))
        lsb.AppendLine()

        ' Lines
        lsb.AppendLine(ls_Rule)
        ' The widths 4+30+8+10+13+15 add up to 80, and each line row below uses the same widths.
        lsb.AppendLine("No. " & "Product".PadRight(30) & "Unit".PadRight(8) & "Qty".PadLeft(10) & "Rate".PadLeft(13) & "Amount".PadLeft(15))
        lsb.AppendLine(ls_Rule)
        ldt_Rows = wf_FillStatement("SELECT Product.prodName, QuotationDetails.qdDescription, QuotationDetails.qdUnit, QuotationDetails.qdQty," & _
                                    " QuotationDetails.qdRate, QuotationDetails.qdAmount FROM QuotationDetails LEFT JOIN Product" & _
                                    " ON QuotationDetails.prodID = Product.prodID WHERE QuotationDetails.qhID = ?" & _
                                    " ORDER BY QuotationDetails.qdID", wl_QhID)
        li_No = 0
        For Each ldr_Line As DataRow In ldt_Rows.Rows
            li_No += 1
            ' Product and unit are cut to one less than their column width (29 and 7), so a space
            ' always separates them from the next column. Rows follow qdID order.
            lsb.AppendLine(CStr(li_No).PadRight(4) & Mid(ldr_Line("prodName") & "", 1, 29).PadRight(30) & Mid(ldr_Line("qdUnit") & "", 1, 7).PadRight(8) & _
                           wf_Number(ldr_Line("qdQty")).PadLeft(10) & wf_Number(ldr_Line("qdRate")).PadLeft(13) & wf_Number(ldr_Line("qdAmount")).PadLeft(15))
            If (ldr_Line("qdDescription") & "") <> "" Then lsb.AppendLine("    " & ldr_Line("qdDescription"))
        Next
        lsb.AppendLine(ls_Rule)
        ' Labels are right-aligned to 65 characters so the amounts fill the last 15, under the
        ' Amount column.
        lsb.AppendLine("Gross Amount".PadLeft(65) & wf_Number(ldr("qhGrossAmount")).PadLeft(15))

        ' Taxes: added or deducted (Tax.taxAddDeduct).
        ldt_Rows = wf_FillStatement("SELECT Tax.taxName, Tax.taxAddDeduct, QuotationTax.qtaxPercentage, QuotationTax.qtaxAmount" & _
                                    " FROM QuotationTax LEFT JOIN Tax ON QuotationTax.taxID = Tax.taxID WHERE QuotationTax.qhID = ?" & _
                                    " ORDER BY QuotationTax.qtaxID", wl_QhID)
        For Each ldr_Tax As DataRow In ldt_Rows.Rows
            ' A null taxAddDeduct counts as added. OrElse keeps CBool from seeing the null, and
            ' only a false value prints "(-)".
            Dim ls_Sign As String = IIf(IsDBNull(ldr_Tax("taxAddDeduct")) OrElse CBool(ldr_Tax("taxAddDeduct")), "(+) ", "(-) ")
            ' The whole label, for example "(+) Tax @ 5.00 %", is right-aligned to 65 characters.
            lsb.AppendLine((ls_Sign & ldr_Tax("taxName") & " @ " & wf_Number(ldr_Tax("qtaxPercentage")) & " %").PadLeft(65) & wf_Number(ldr_Tax("qtaxAmount")).PadLeft(15))
        Next
        ' The totals are the stored header values, not sums of the printed rows.
        lsb.AppendLine("Tax Amount".PadLeft(65) & wf_Number(ldr("qhTaxAmount")).PadLeft(15))
        lsb.AppendLine("Net Amount".PadLeft(65) & wf_Number(ldr("qhNetAmount")).PadLeft(15))
        lsb.AppendLine(ls_Rule)

        ' Terms and conditions
        ldt_Rows = wf_FillStatement("SELECT qtTerms FROM QuotationTerms WHERE qhID = ? ORDER BY qtID", wl_QhID)
        ' The terms block is left out entirely when the quotation has no terms.
        If ldt_Rows.Rows.Count > 0 Then
            lsb.AppendLine()
            lsb.AppendLine("Terms & Conditions")
            li_No = 0
            For Each ldr_Term As DataRow In ldt_Rows.Rows
                li_No += 1
                lsb.AppendLine(li_No & ". " & ldr_Term("qtTerms"))
            Next
        End If
        Return lsb.ToString
    End Function

    Private Function wf_Number(ByVal Value As Object) As String
        ' Null prints "0.00". Any other value gets two decimals and no grouping, so 1234.5 gives
        ' "1234.50".
        If IsDBNull(Value) Then Return Format(0, "0.00")
        Return Format(CDbl(Value), "0.00")
    End Function

    Private Function wf_Date(ByVal Value As Object) As String
        If IsDBNull(Value) Then Return ""
        ' Null dates print as an empty string.
        Return Format(CDate(Value), "dd/MM/yyyy")
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim lo_Document As New PrintDocument
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Removing CR and then splitting on LF gives one entry per text line. The final
            ' AppendLine leaves a last empty entry, which prints as a blank line.
            ws_Lines = txtReport.Text.Replace(vbCr, "").Split(CChar(vbLf))
            ' Reset so that a second print starts from the first line.
            wi_PrintLine = 0
            lo_Document.DocumentName = "Quotation " & wl_QhID
            AddHandler lo_Document.PrintPage, AddressOf wp_PrintPage
            ' Print uses the default printer and raises PrintPage until HasMorePages is False; the
            ' document is disposed in Finally.
            lo_Document.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lo_Document.Dispose()
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ' Prints the report text in a fixed-width font, as many lines per page as fit.
    Private Sub wp_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Using lo_Font As New Font("Courier New", 9)
            ' Lines start at the top margin and stop before one would cross the bottom margin.
            ' With a line height of 14 and a margin height of 900, 64 lines fit on a page (64 × 14
            ' = 896).
            Dim ld_Y As Single = e.MarginBounds.Top
            Dim ld_Height As Single = lo_Font.GetHeight(e.Graphics)
            While wi_PrintLine < ws_Lines.Length AndAlso ld_Y + ld_Height <= e.MarginBounds.Bottom
                e.Graphics.DrawString(ws_Lines(wi_PrintLine), lo_Font, Brushes.Black, e.MarginBounds.Left, ld_Y)
                ld_Y += ld_Height
                wi_PrintLine += 1
            End While
            ' Another page is requested while unprinted lines remain.
            e.HasMorePages = wi_PrintLine < ws_Lines.Length
        End Using
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
