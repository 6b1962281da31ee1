Imports System.Data.SqlClient
Imports EQMS

''' <summary>
''' Create Database (frmCreateDatabase) against the SQL Server stand-in, with EQMS.ini from the
''' shared setup pointing at database EQMS. The organisation report is ReportJobTests' (J23);
''' restore and the data-version steps are AdminJobTests' (J33, J38), from their menu items.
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
