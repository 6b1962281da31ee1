Imports System.Linq
Imports System.Data.SqlClient
Imports EQMS

''' <summary>
''' The organisation report (frmReports) and Create Database (frmCreateDatabase) against the SQL
''' Server stand-in, with EQMS.ini from the shared setup pointing at database EQMS. Restore and the
''' data-version steps are AdminJobTests' (J33, J38), from their menu items.
''' </summary>
<Collection("Database")>
Public Class AdminPiecesTests

    Private Shared Function Connect(ByVal Database As String) As SqlConnection
        Dim lo_Conn As New SqlConnection(modRestore.wf_SQLConnectionString(modConnection.wf_ReadINI_SQLServer(), Database, _
                                         modConnection.wf_ReadINI_SQLUserID(), modConnection.wf_ReadINI_SQLPassword()))
        lo_Conn.Open()
        Return lo_Conn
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

End Class
