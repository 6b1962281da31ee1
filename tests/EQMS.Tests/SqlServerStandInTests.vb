' Tests of stubs/SqlServer, the SQL Server stand-in (TDS over SQLite), through System.Data.SqlClient.
' The stand-in must be running on 127.0.0.1,14333 (started by the "Database" collection's fixture).
' Each test class instance works in its own new database, created with CREATE DATABASE.
Imports System.Data
Imports System.Data.SqlClient
Imports Xunit

<Collection("Database")>
Public Class SqlServerStandInTests
    Private ReadOnly ms_Db As String = "sitest" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private Const cs_Server As String = "Data Source=127.0.0.1,14333;User ID=sa;Password=x;Encrypt=False;Initial Catalog="

    Public Sub New()
        Using cn As New SqlConnection(cs_Server & "master")
            cn.Open()
            Exec(cn, "CREATE DATABASE " & ms_Db)
        End Using
        Using cn = Open()
            Exec(cn, "CREATE TABLE [dbo].[Item] ([itmID] [int] IDENTITY(1,1) NOT NULL, [itmName] [nvarchar](50) NULL, " &
                     "itmDate DATETIME NULL, itmActive BIT NOT NULL DEFAULT 1, itmPrice FLOAT NULL, " &
                     "CONSTRAINT [PK_Item] PRIMARY KEY CLUSTERED ([itmID] ASC)) ON [PRIMARY]")
        End Using
    End Sub

    Private Function Open() As SqlConnection
        Dim cn As New SqlConnection(cs_Server & ms_Db)
        cn.Open()
        Return cn
    End Function

    Private Shared Function Exec(cn As SqlConnection, sql As String, Optional tx As SqlTransaction = Nothing) As Integer
        Using cmd As New SqlCommand(sql, cn, tx)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Shared Function Table(cn As SqlConnection, sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, cn)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Fact>
    Public Sub Select_TranslatesTSqlAndTypesColumns()
        Using cn = Open()
            Assert.Equal(1, Exec(cn, "INSERT INTO Item (itmName, itmDate, itmPrice) VALUES (N'Pen', '2024/03/01', 2.5)"))
            Exec(cn, "INSERT INTO Item (itmName, itmDate, itmActive) VALUES ('Ink', '2024-03-15 14:05', 0)")
            Exec(cn, "INSERT INTO Item (itmName) VALUES (NULL)")
            Dim dt = Table(cn, "SELECT TOP 2 itmID, ISNULL(itmName, ' ') AS [Name], CONVERT(varchar, itmDate, 103) AS d103, " &
                               "SUBSTRING(CONVERT(varchar, itmDate, 108), 1, 5) AS t, 'No ' + CONVERT(varchar, itmID) + '/' + itmName AS label, " &
                               "itmDate, itmActive, itmPrice, DATENAME(MM, itmDate) AS m, YEAR(itmDate) AS y " &
                               "FROM Item WHERE itmDate >= '2024-03-01' ORDER BY itmID")
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal(GetType(Integer), dt.Columns("itmID").DataType)
            Assert.Equal(GetType(DateTime), dt.Columns("itmDate").DataType)
            Assert.Equal(GetType(Boolean), dt.Columns("itmActive").DataType)
            Assert.Equal("01/03/2024", dt.Rows(0)("d103"))
            Assert.Equal("No 1/Pen", dt.Rows(0)("label"))
            Assert.Equal(New DateTime(2024, 3, 1), dt.Rows(0)("itmDate"))
            Assert.Equal(True, dt.Rows(0)("itmActive"))
            Assert.Equal(2.5, dt.Rows(0)("itmPrice"))
            Assert.Equal("March", dt.Rows(0)("m"))
            Assert.Equal(2024, dt.Rows(0)("y"))
            Assert.Equal("14:05", dt.Rows(1)("t"))
            Assert.Equal(False, dt.Rows(1)("itmActive"))
            Assert.Equal(DBNull.Value, dt.Rows(1)("itmPrice"))
            ' NULL comes back as DBNull; ISNULL replaces it
            Dim nulls = Table(cn, "SELECT itmName, ISNULL(itmName, 'none') AS n FROM Item WHERE itmID = 3")
            Assert.Equal(DBNull.Value, nulls.Rows(0)("itmName"))
            Assert.Equal("none", nulls.Rows(0)("n"))
            ' several statements in one batch: several result sets; identity of the last insert
            Using cmd As New SqlCommand("INSERT INTO Item (itmName) VALUES ('Cap') SELECT @@IDENTITY", cn)
                Assert.Equal(4, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ParametersAndTransactions()
        Using cn = Open()
            Exec(cn, "INSERT INTO Item (itmName) VALUES ('A')")
            Using cmd As New SqlCommand("UPDATE Item SET itmName = @p1, itmDate = @p2, itmPrice = @p3 WHERE itmID = @p4", cn)
                cmd.Parameters.AddWithValue("@p1", "Renamed")
                cmd.Parameters.AddWithValue("@p2", New DateTime(2023, 12, 31, 8, 30, 0))
                cmd.Parameters.AddWithValue("@p3", 1.25D)
                cmd.Parameters.AddWithValue("@p4", 1)
                Assert.Equal(1, cmd.ExecuteNonQuery())
            End Using
            Dim dt = Table(cn, "SELECT itmName, itmDate, itmPrice FROM Item WHERE itmID = 1")
            Assert.Equal("Renamed", dt.Rows(0)("itmName"))
            Assert.Equal(New DateTime(2023, 12, 31, 8, 30, 0), dt.Rows(0)("itmDate"))
            Assert.Equal(1.25, dt.Rows(0)("itmPrice"))

            Using tx = cn.BeginTransaction()
                Exec(cn, "INSERT INTO Item (itmName) VALUES ('Gone')", tx)
                tx.Rollback()
            End Using
            Using tx = cn.BeginTransaction()
                Exec(cn, "INSERT INTO Item (itmName) VALUES ('Kept')", tx)
                tx.Commit()
            End Using
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM Item WHERE itmName IN ('Gone', 'Kept')", cn)
                Assert.Equal(1, CInt(cmd.ExecuteScalar()))
            End Using
            Using cmd As New SqlCommand("SELECT itmName FROM Item WHERE itmName = @n", cn)
                cmd.Parameters.AddWithValue("@n", "kept") ' case-insensitive like SQL Server's default collation
                Assert.Equal("Kept", cmd.ExecuteScalar())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Error_RaisesSqlException_AndConnectionStaysUsable()
        Using cn = Open()
            Dim ex = Assert.Throws(Of SqlException)(Sub() Exec(cn, "SELECT nosuchcolumn FROM Item"))
            Assert.Contains("nosuchcolumn", ex.Message)
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM Item", cn)
                Assert.Equal(0, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub
End Class
