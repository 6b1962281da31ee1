' Fills the criteria list-box pairs for sending an SMS: each fill method loads a lookup list into
' a left-hand ("From") list box and an empty table of the same shape into a right-hand ("To") list
' box. Four methods read active rows from usrChild for one fixed usrpID (14, 2, 1 or 8), and one
' reads active rows from Product. Each left-hand table gets an extra "*Not Defined*" row with ID
' 0. The form-level DataTables serve as the bound data sources. Any exception is shown in a
' message box titled "EQMS", and the remaining steps of that method are skipped.
Partial Public Class frmSendSMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets and sets wl_ModID directly, with no checks, so any Long value is stored as given.
    ''' </summary>
    Public Property LoadSMS As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the usrChild rows whose parent ID is 14. Unlike the other usrChild fills, this query
    ''' has no ORDER BY, so the rows come in whatever order the database returns them.
    ''' </summary>
    Private Sub wp_FillTypeofEnquiry()
        Try
            Dim ls_Sql As String

            ls_Sql = "SELECT usrcID" _
                       & ",usrcName" _
                       & " FROM usrChild" _
                       & " WHERE usrpID = " & 14 & ""
            ' Only rows marked active are loaded. The value compared against is whatever text
            ' ClsValueParser.BooleanValue(True) returns, concatenated into the SQL string.
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            ls_Sql = ls_Sql & ""

            clsDataStore.Access.FillStatement(ls_Sql, dt_EnquiryTypeMain)
            ' The table is bound before the placeholder row is added. Because the list box is
            ' bound to the table itself, the row added below still shows up, after all the queried
            ' rows.
            lstboxTypeFrom.DataSource = dt_EnquiryTypeMain

            Dim dtrow As DataRow
            dtrow = dt_EnquiryTypeMain.NewRow
            dtrow("usrcName") = "*Not Defined*"
            ' Giving the placeholder ID 0 lets its selection be read through ValueMember like any
            ' real entry.
            dtrow("usrcID") = 0
            dt_EnquiryTypeMain.Rows.Add(dtrow)

            lstboxTypeFrom.DisplayMember = "usrcName"
            lstboxTypeFrom.ValueMember = "usrcID"

            ' The condition 1 <> 1 is never true, so this query returns no rows. It still gives
            ' dt_EnquiryTypeSelect the same usrcID and usrcName columns as the main table.
            ls_Sql = "SELECT usrcID" _
                             & ",usrcName" _
                             & " FROM usrChild" _
                             & " WHERE usrpID=" & 14 & "" _
                             & " AND 1 <> 1"
            ls_Sql = ls_Sql & ""
            clsDataStore.Access.FillStatement(ls_Sql, dt_EnquiryTypeSelect)

            lstboxTypeTo.DataSource = dt_EnquiryTypeSelect
            lstboxTypeTo.DisplayMember = "usrcName"
            lstboxTypeTo.ValueMember = "usrcID"
        Catch ex As Exception
            ' If an exception occurs partway through, the steps after it are skipped. For example,
            ' a failure in the first fill leaves both list boxes without their new binding.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern as the enquiry-type fill, for parent ID 2, with both queries sorted by
    ''' usrcName.
    ''' </summary>
    Private Sub wp_FillSourceofEnquiry()
        Try
            Dim ls_Sql As String

            ls_Sql = "SELECT usrcID, usrcName" _
                & " from usrChild" _
                & " Where usrpID =" & 2 & ""
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            ls_Sql = ls_Sql & " ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(ls_Sql, dt_SourceMain)

            lstboxSourceFrom.DataSource = dt_SourceMain
            Dim dtrow As DataRow
            dtrow = dt_SourceMain.NewRow
            dtrow("usrcName") = "*Not Defined*"
            dtrow("usrcID") = 0
            ' Added after the sorted query, so the placeholder appears last rather than in
            ' alphabetical order.
            dt_SourceMain.Rows.Add(dtrow)
            lstboxSourceFrom.DisplayMember = "usrcName"
            lstboxSourceFrom.ValueMember = "usrcID"

            ls_Sql = "select usrcID" _
                & ", usrcName" _
                & " from usrChild" _
                & " Where usrpID =" & 2 & ""
            ' Never true, so the table gets the columns but no rows, leaving the right-hand list
            ' empty at first.
            ls_Sql = ls_Sql & " AND 1 <> 1 "
            ls_Sql = ls_Sql & " ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(ls_Sql, dt_SourceSelect)

            lstboxSourceTo.DataSource = dt_SourceSelect
            lstboxSourceTo.DisplayMember = "usrcName"
            lstboxSourceTo.ValueMember = "usrcID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern for parent ID 1, with both lists sorted by name.
    ''' </summary>
    Private Sub wp_FillCustomerType()

        Try

            Dim ls_Sql As String

            ls_Sql = "select usrcID, usrcName" _
                          & " from usrChild" _
                          & " Where usrpID =" & 1 & ""
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            ls_Sql = ls_Sql & " ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(ls_Sql, dt_CustomerTypeMain)

            lstboxCustTypeFrom.DataSource = dt_CustomerTypeMain
            Dim dtrow As DataRow
            dtrow = dt_CustomerTypeMain.NewRow
            dtrow("usrcName") = "*Not Defined*"
            dtrow("usrcID") = 0
            dt_CustomerTypeMain.Rows.Add(dtrow)
            lstboxCustTypeFrom.DisplayMember = "usrcName"
            lstboxCustTypeFrom.ValueMember = "usrcID"

            ls_Sql = "select usrcID, usrcName" _
                        & " from usrChild" _
                        & " Where usrpID =" & 1 & ""
            ' Empty result with the same columns, bound to lstboxCustTypeTo.
            ls_Sql = ls_Sql & " AND 1 <> 1 "
            ls_Sql = ls_Sql & " ORDER BY usrcName ASC"

            clsDataStore.Access.FillStatement(ls_Sql, dt_CustomerTypeSelect)

            lstboxCustTypeTo.DataSource = dt_CustomerTypeSelect
            lstboxCustTypeTo.DisplayMember = "usrcName"
            lstboxCustTypeTo.ValueMember = "usrcID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern for parent ID 8, ordered by usrcName.
    ''' </summary>
    Private Sub wp_FillCustomerRegion()
        Try
            Dim ls_Sql As String

            ls_Sql = " SELECT usrcID,usrcName" _
                & " FROM usrChild" _
                & " WHERE usrpID =" & 8 & ""
            ls_Sql = ls_Sql & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            ls_Sql = ls_Sql & " ORDER BY usrcName"

            clsDataStore.Access.FillStatement(ls_Sql, dt_CustomerRegionMain)
            lstboxRegionFrom.DataSource = dt_CustomerRegionMain
            Dim dtrow As DataRow
            dtrow = dt_CustomerRegionMain.NewRow
            dtrow("usrcName") = "*Not Defined*"
            dtrow("usrcID") = 0
            dt_CustomerRegionMain.Rows.Add(dtrow)
            lstboxRegionFrom.DisplayMember = "usrcName"
            lstboxRegionFrom.ValueMember = "usrcID"

            ls_Sql = " SELECT usrcID,usrcName" _
                    & " FROM usrChild" _
                    & " WHERE usrpID =" & 8 & ""
            ' Never-true condition, so dt_CustomerRegionSelect starts with no rows.
            ls_Sql = ls_Sql & " AND 1 <> 1 "
            ls_Sql = ls_Sql & " ORDER BY usrcName"
            clsDataStore.Access.FillStatement(ls_Sql, dt_CustomerRegionSelect)

            lstboxRegionTo.DataSource = dt_CustomerRegionSelect
            lstboxRegionTo.DisplayMember = "usrcName"
            lstboxRegionTo.ValueMember = "usrcID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Reads from Product and filters only on ProdIsActive rather than on a parent ID, so both the
    ''' placeholder row and the bindings use the ProdID and ProdName columns.
    ''' </summary>
    Private Sub wp_FillProduct()
        Try
            Dim ls_Sql As String

            ls_Sql = " SELECT ProdID, ProdName" _
                & " FROM Product" _
                & " WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True)
            ls_Sql = ls_Sql & " ORDER BY ProdName"

            clsDataStore.Access.FillStatement(ls_Sql, dt_ProductListMain)

            lstProductFrom.DataSource = dt_ProductListMain
            Dim dtrow As DataRow
            dtrow = dt_ProductListMain.NewRow
            dtrow("ProdName") = "*Not Defined*"
            dtrow("ProdID") = 0
            dt_ProductListMain.Rows.Add(dtrow)
            lstProductFrom.DisplayMember = "ProdName"
            lstProductFrom.ValueMember = "ProdID"

            ls_Sql = " SELECT ProdID, ProdName" _
                         & " FROM Product" _
                         & " WHERE 1 <> 1 "
            ls_Sql = ls_Sql & " ORDER BY ProdName"

            clsDataStore.Access.FillStatement(ls_Sql, dt_ProductListSelect)

            lstProductTo.DataSource = dt_ProductListSelect
            lstProductTo.DisplayMember = "ProdName"
            lstProductTo.ValueMember = "ProdID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form. Any exception raised while closing is shown in a message box instead of
    ''' being passed on.
    ''' </summary>
    Private Sub wp_Exit()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
