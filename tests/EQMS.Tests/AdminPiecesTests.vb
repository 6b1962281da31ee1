Imports System.Linq
Imports System.Data.SqlClient
Imports EQMS

''' <summary>
''' The organisation report (frmReports), Create Database (frmCreateDatabase), Restore
''' (modRestore) and the data-version steps (modSQLDataVersion / modDataVersion) against the SQL
''' Server stand-in, with EQMS.ini from the shared setup pointing at database EQMS.
''' </summary>
<Collection("Database")>
Public Class AdminPiecesTests

    Private Shared Function Stamp() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    Private Shared Function Connect(ByVal Database As String) As SqlConnection
        Dim lo_Conn As New SqlConnection(modRestore.wf_SQLConnectionString(modConnection.wf_ReadINI_SQLServer(), Database, _
                                         modConnection.wf_ReadINI_SQLUserID(), modConnection.wf_ReadINI_SQLPassword()))
        lo_Conn.Open()
        Return lo_Conn
    End Function

    Private Shared Function Count(ByVal Sql As String, ByVal ParamArray Values() As Object) As Long
        Return CLng(modStart.wf_FillStatement(Sql, Values).Rows(0)(0))
    End Function

    <Fact>
    Public Sub OrgReport_ListsEveryEmployeesEnquiries()
        Dim ls_Name As String = "UT Org " & Stamp()
        modStart.wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, empID, enqName, enqStatus_syscID) VALUES (?, 1, ?, 0)", Date.Today, ls_Name)
        Try
            Dim ldt_Today As DataTable = frmReports.wf_GetReport(ReportType.Enquiry_List, Date.Today, Date.Today)
            Assert.Contains(ldt_Today.Rows.Cast(Of DataRow)(), Function(r) CStr(r("Customer Name")) = ls_Name)
            Dim ldt_Before As DataTable = frmReports.wf_GetReport(ReportType.Enquiry_List, Nothing, Date.Today.AddDays(-1))
            Assert.DoesNotContain(ldt_Before.Rows.Cast(Of DataRow)(), Function(r) Not IsDBNull(r("Customer Name")) AndAlso CStr(r("Customer Name")) = ls_Name)
        Finally
            modStart.wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", ls_Name)
        End Try
    End Sub

    <Fact>
    Public Sub CreateDatabase_LoadsSchema_AndRefusesAnExistingName()
        Dim ls_DB As String = "UT_" & Stamp()
        Dim ls_Server As String = modConnection.wf_ReadINI_SQLServer()
        Dim ls_User As String = modConnection.wf_ReadINI_SQLUserID()
        Dim ls_Pwd As String = modConnection.wf_ReadINI_SQLPassword()

        Assert.True(frmCreateDatabase.wf_CreateDatabase(ls_Server, ls_User, ls_Pwd, ls_DB))
        Try
            Using lo_Conn As SqlConnection = Connect(ls_DB)
                Assert.Equal(6, CInt(New SqlCommand("SELECT MAX(davID) FROM DataVersion", lo_Conn).ExecuteScalar()))
                Assert.Equal(0, CInt(New SqlCommand("SELECT COUNT(1) FROM Enquiry", lo_Conn).ExecuteScalar()))
            End Using
            Assert.False(frmCreateDatabase.wf_CreateDatabase(ls_Server, ls_User, ls_Pwd, ls_DB))
            Assert.False(frmCreateDatabase.wf_CreateDatabase(ls_Server, ls_User, ls_Pwd, modConnection.wf_ReadINI_SQLDBName()))
        Finally
            SqlConnection.ClearAllPools()
            Using lo_Conn As SqlConnection = Connect("master")
                Call New SqlCommand("DROP DATABASE [" & ls_DB & "]", lo_Conn).ExecuteNonQuery()
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub Restore_BringsBackTheBackedUpData()
        Dim ls_Name As String = "UT Restore " & Stamp()
        Dim ls_Bak As String = Path.Combine(Path.GetTempPath(), ls_Name.Replace(" ", "_") & ".bak")
        Dim ls_DB As String = modConnection.wf_ReadINI_SQLDBName()

        modStart.wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, empID, enqName, enqStatus_syscID) VALUES (?, 1, ?, 0)", Date.Today, ls_Name)
        Try
            ' The backup as the main windows' wp_SqlBackup takes it.
            Using lo_Conn As SqlConnection = Connect(ls_DB)
                Call New SqlCommand("Backup Database[" & ls_DB & "] TO DISK = N'" & ls_Bak & "' WITH NOFORMAT, NOINIT, NAME = N'" & ls_DB & _
                                    "-Full Database Backup', SKIP, NOREWIND, NOUNLOAD, STATS = 10", lo_Conn).ExecuteNonQuery()
            End Using
            modStart.wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", ls_Name)
            Assert.Equal(0L, Count("SELECT COUNT(1) FROM Enquiry WHERE enqName = ?", ls_Name))

            modRestore.wp_RestoreFile(ls_Bak)

            Assert.Equal(1L, Count("SELECT COUNT(1) FROM Enquiry WHERE enqName = ?", ls_Name))
        Finally
            modStart.wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", ls_Name)
            File.Delete(ls_Bak)
        End Try
    End Sub

    <Fact>
    Public Sub UpgradeStep_RecordsItsVersion()
        modStart.wf_ExecuteStatement("DELETE FROM DataVersion WHERE davID = ?", 6)
        Try
            Assert.Equal(5L, Count("SELECT MAX(davID) FROM DataVersion"))
            modSQLDataVersion.wf_DataVersion(6)
            modDataVersion.wf_DataVersion(6)
            Assert.Equal(6L, Count("SELECT MAX(davID) FROM DataVersion"))
            Assert.Equal(1L, Count("SELECT COUNT(1) FROM DataVersion WHERE davID = ?", 6))
            Assert.Throws(Of InvalidOperationException)(Sub() modSQLDataVersion.wf_DataVersion(7))
        Finally
            If Count("SELECT COUNT(1) FROM DataVersion WHERE davID = ?", 6) = 0 Then
                modStart.wf_ExecuteStatement("INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (?, ?, ?)", 6, Date.Today, "Data version 6")
            End If
        End Try
    End Sub

End Class
