Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' The data layer. Callers hand in finished SQL text for the active engine and get tables,
''' scalars, row counts or new keys back; every failure is raised as an exception for the caller
''' to show. The engine is SQL Server when the INI names a SQL database or the licence/edition is
''' a SQL Server one (lg_LicenseType 3, lg_Edition 4 or 7), with the INI's server, database, user
''' and password; otherwise the Access file wf_ReadINI_DBPath() &amp; "\db\EQMS.mdb" through OleDb.
''' </summary>
Public Class clsDataStore

    ''' <summary>
    ''' True when the program talks to SQL Server, the same test BasCommon.wp_EditionINISettings
    ''' and ClsValueParser use for the dialect.
    ''' </summary>
    Friend Shared Function wf_IsSQLServer() As Boolean
        Return wf_ReadINI_SQLDBName() <> "<<Not Defined>>" Or lg_LicenseType = 3 Or lg_Edition = 4 Or lg_Edition = 7
    End Function

    ''' <summary>
    ''' SQL Server: the INI's server, database, user and password (modRestore.wf_SQLConnectionString).
    ''' Access: the Jet provider on the .mdb file.
    ''' </summary>
    Private Shared Function wf_ConnectionString() As String
        If wf_IsSQLServer() Then
            Return wf_SQLConnectionString(wf_Setting(wf_ReadINI_SQLServer()), wf_Setting(wf_ReadINI_SQLDBName()), _
                                          wf_Setting(wf_ReadINI_SQLUserID()), wf_Setting(wf_ReadINI_SQLPassword()))
        Else
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & wf_ReadINI_DBPath() & "\db\EQMS.mdb"
        End If
    End Function

    Private Shared Function wf_Setting(ByVal Value As String) As String
        If Value = "<<Not Defined>>" Then Return ""
        Return Value
    End Function

    ''' <summary>A new, open connection to the active engine.</summary>
    Private Shared Function wf_OpenConnection() As DbConnection
        Dim lo_Con As DbConnection
        If wf_IsSQLServer() Then
            lo_Con = New SqlConnection(wf_ConnectionString())
        Else
            lo_Con = New OleDbConnection(wf_ConnectionString())
        End If
        Try
            lo_Con.Open()
        Catch
            lo_Con.Dispose()
            Throw
        End Try
        Return lo_Con
    End Function

    Private Shared Function wf_Command(ByVal Con As DbConnection, ByVal Trans As DbTransaction, ByVal SQL As String, ByVal ParamArray Values() As Object) As DbCommand
        Dim lo_Cmd As DbCommand = Con.CreateCommand()
        Dim lo_Parameter As DbParameter
        ' Values bind to the ? placeholders in order: SQL Server's parameters are named, so each ?
        ' becomes @p0, @p1, ...; OleDb takes ? as it stands.
        If TypeOf Con Is SqlConnection Then
            For li_Index As Integer = 0 To Values.Length - 1
                SQL = Replace(SQL, "?", "@p" & li_Index, 1, 1)
            Next
        End If
        lo_Cmd.CommandText = SQL
        lo_Cmd.CommandType = CommandType.Text
        If Trans IsNot Nothing Then lo_Cmd.Transaction = Trans
        For li_Index As Integer = 0 To Values.Length - 1
            lo_Parameter = lo_Cmd.CreateParameter()
            lo_Parameter.ParameterName = "@p" & li_Index
            lo_Parameter.Value = Values(li_Index)
            lo_Cmd.Parameters.Add(lo_Parameter)
        Next
        Return lo_Cmd
    End Function

    ' DataAdapter.Fill into the given table: columns matched by name, missing ones added, the
    ' table's own AutoIncrement columns left to number the rows, nothing cleared.
    Private Shared Sub wp_Fill(ByVal SQL As String, ByVal dt As DataTable, ByVal ParamArray Values() As Object)
        Dim lo_Adapter As DbDataAdapter
        Using lo_Con As DbConnection = wf_OpenConnection()
            Using lo_Cmd As DbCommand = wf_Command(lo_Con, Nothing, SQL, Values)
                If TypeOf lo_Con Is SqlConnection Then
                    lo_Adapter = New SqlDataAdapter(CType(lo_Cmd, SqlCommand))
                Else
                    lo_Adapter = New OleDbDataAdapter(CType(lo_Cmd, OleDbCommand))
                End If
                Using lo_Adapter
                    lo_Adapter.Fill(dt)
                End Using
            End Using
        End Using
    End Sub

    Private Shared Function wf_Scalar(ByVal Con As DbConnection, ByVal Trans As DbTransaction, ByVal SQL As String, ByVal ParamArray Values() As Object) As Object
        Using lo_Cmd As DbCommand = wf_Command(Con, Trans, SQL, Values)
            Return lo_Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function wf_Execute(ByVal Con As DbConnection, ByVal Trans As DbTransaction, ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
        Using lo_Cmd As DbCommand = wf_Command(Con, Trans, SQL, Values)
            Return lo_Cmd.ExecuteNonQuery()
        End Using
    End Function

    ' Runs the INSERT and reads the key it generated on the same connection (and transaction):
    ' @@IDENTITY works on both SQL Server and Jet 4. 0 when the table has no identity column.
    Private Shared Function wf_Insert(ByVal Con As DbConnection, ByVal Trans As DbTransaction, ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
        Dim lo_Key As Object
        wf_Execute(Con, Trans, SQL, Values)
        lo_Key = wf_Scalar(Con, Trans, "SELECT @@IDENTITY")
        If lo_Key Is Nothing OrElse IsDBNull(lo_Key) Then Return 0
        Return CLng(lo_Key)
    End Function

    ''' <summary>
    ''' Shared data calls, each on its own connection (opened and closed per call).
    ''' </summary>
    Public Class Access

        ''' <summary>The rows of the query in a new table; column names are the SQL aliases.</summary>
        Public Shared Function FillStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As DataTable
            Dim lo_Table As New DataTable
            wp_Fill(SQL, lo_Table, Values)
            Return lo_Table
        End Function

        ''' <summary>
        ''' Appends the rows of the query to the caller's table (DataAdapter.Fill): columns are
        ''' matched by name, the table's AutoIncrement columns keep numbering, nothing is cleared.
        ''' </summary>
        Public Shared Sub FillStatement(ByVal SQL As String, ByVal dt As DataTable)
            wp_Fill(SQL, dt)
        End Sub

        ''' <summary>Same as FillStatement(sql, dt); used by the data-version checks.</summary>
        Public Shared Sub FillStatement_Temp(ByVal SQL As String, ByVal dt As DataTable)
            wp_Fill(SQL, dt)
        End Sub

        ''' <summary>
        ''' First column of the first row, as the engine returns it: DBNull.Value for a NULL,
        ''' Nothing when there is no row. The caller converts.
        ''' </summary>
        Public Shared Function GetSingleValue(ByVal SQL As String, ByVal ParamArray Values() As Object) As Object
            Using lo_Con As DbConnection = wf_OpenConnection()
                Return wf_Scalar(lo_Con, Nothing, SQL, Values)
            End Using
        End Function

        ''' <summary>Rows affected.</summary>
        Public Shared Function UpdateStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
            Using lo_Con As DbConnection = wf_OpenConnection()
                Return wf_Execute(lo_Con, Nothing, SQL, Values)
            End Using
        End Function

        ''' <summary>Rows affected.</summary>
        Public Shared Function DeleteStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
            Using lo_Con As DbConnection = wf_OpenConnection()
                Return wf_Execute(lo_Con, Nothing, SQL, Values)
            End Using
        End Function

        ''' <summary>The new identity (AutoNumber) of the inserted row.</summary>
        Public Shared Function InsertStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
            Using lo_Con As DbConnection = wf_OpenConnection()
                Return wf_Insert(lo_Con, Nothing, SQL, Values)
            End Using
        End Function

        ''' <summary>
        ''' Each item is a SELECT COUNT(...) query on a table that refers to the row. True when
        ''' every count is 0, or when there are no queries.
        ''' </summary>
        Public Shared Function CanDeleteStatements(ByVal Statements As Microsoft.VisualBasic.Collection) As Boolean
            Dim lo_Count As Object
            If Statements Is Nothing OrElse Statements.Count = 0 Then Return True
            Using lo_Con As DbConnection = wf_OpenConnection()
                For Each lo_SQL As Object In Statements
                    lo_Count = wf_Scalar(lo_Con, Nothing, CStr(lo_SQL))
                    If lo_Count IsNot Nothing AndAlso Not IsDBNull(lo_Count) AndAlso CLng(lo_Count) <> 0 Then Return False
                Next
            End Using
            Return True
        End Function

        ''' <summary>True when SELECT Field FROM Table WHERE Condition returns a row.</summary>
        Public Shared Function IsExists(ByVal FieldName As String, ByVal TableName As String, ByVal WhereCondition As String) As Boolean
            Dim ls_SQL As String = "SELECT " & FieldName & " FROM " & TableName
            If WhereCondition IsNot Nothing AndAlso WhereCondition.Trim <> "" Then ls_SQL &= " WHERE " & WhereCondition
            Using lo_Con As DbConnection = wf_OpenConnection()
                Using lo_Cmd As DbCommand = wf_Command(lo_Con, Nothing, ls_SQL)
                    Using lo_Reader As DbDataReader = lo_Cmd.ExecuteReader()
                        Return lo_Reader.Read()
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' One connection and one transaction for a group of writes that commit or roll back
        ''' together: New, BeginTransaction, the statements, then CommitTransaction, with
        ''' RollbackTransaction in the Catch.
        ''' </summary>
        Public Class Transaction

            Private wo_Connection As DbConnection
            Private wo_Transaction As DbTransaction

            ''' <summary>Opens a connection and starts the transaction on it.</summary>
            Public Sub BeginTransaction()
                wo_Connection = wf_OpenConnection()
                Try
                    wo_Transaction = wo_Connection.BeginTransaction()
                Catch
                    wp_Close()
                    Throw
                End Try
            End Sub

            ''' <summary>The new identity of the inserted row, read inside the transaction.</summary>
            Public Function InsertStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
                Return wf_Insert(wo_Connection, wo_Transaction, SQL, Values)
            End Function

            ''' <summary>Rows affected.</summary>
            Public Function UpdateStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
                Return wf_Execute(wo_Connection, wo_Transaction, SQL, Values)
            End Function

            ''' <summary>Rows affected.</summary>
            Public Function DeleteStatement(ByVal SQL As String, ByVal ParamArray Values() As Object) As Long
                Return wf_Execute(wo_Connection, wo_Transaction, SQL, Values)
            End Function

            ''' <summary>As Access.GetSingleValue, but on the transaction's connection.</summary>
            Public Function GetSingleValue(ByVal SQL As String) As Object
                Return wf_Scalar(wo_Connection, wo_Transaction, SQL)
            End Function

            Public Sub CommitTransaction()
                Try
                    wo_Transaction.Commit()
                Finally
                    wp_Close()
                End Try
            End Sub

            ''' <summary>
            ''' Undoes the open transaction. Called from Catch blocks, so it does nothing when no
            ''' transaction is open (never begun, begin failed, already committed or rolled back)
            ''' and never raises.
            ''' </summary>
            Public Sub RollbackTransaction()
                If wo_Transaction Is Nothing Then
                    wp_Close()
                    Exit Sub
                End If
                Try
                    wo_Transaction.Rollback()
                Catch ex As Exception
                    ' The server has already dropped it (e.g. the connection broke).
                Finally
                    wp_Close()
                End Try
            End Sub

            Private Sub wp_Close()
                If wo_Transaction IsNot Nothing Then
                    Try
                        wo_Transaction.Dispose()
                    Catch ex As Exception
                    End Try
                    wo_Transaction = Nothing
                End If
                If wo_Connection IsNot Nothing Then
                    Try
                        wo_Connection.Dispose()
                    Catch ex As Exception
                    End Try
                    wo_Connection = Nothing
                End If
            End Sub

        End Class

    End Class

End Class
