Imports System.Data.SqlClient
Imports KellermanSoftware.SharpZipWrapper

''' <summary>
''' Admin > Data > Restore (frmMain, frmMainEnterprise, MyEditionMain): puts back a backup that
''' the main windows' wp_BackUp made. With a SQL database named in EQMS.ini (the rule
''' BasCommon.gp_SetLicenseObject uses) that is the .bak file of BACKUP DATABASE ... TO DISK;
''' otherwise the .bup zip of the Access DB folder.
''' </summary>
Module modRestore

    ''' <summary>
    ''' Asks for the backup file in the backup folder, confirms, and restores it. Errors reach the
    ''' menu handler, which shows them.
    ''' </summary>
    Public Sub wp_Restore()
        Dim lb_SQL As Boolean = wf_ReadINI_SQLDBName() <> "<<Not Defined>>"
        Dim objOpenDialog As New OpenFileDialog

        objOpenDialog.RestoreDirectory = True
        objOpenDialog.InitialDirectory = BasCommon.BackupPath
        objOpenDialog.Filter = IIf(lb_SQL, "SQL Server Backup Files(*.bak)|*.bak", "Galbetia Bup Files(*.bup)|*.bup")
        If objOpenDialog.ShowDialog() <> DialogResult.OK OrElse objOpenDialog.FileName = "" Then Exit Sub
        If MessageBox.Show("Restore replaces all the data with the data of" & vbNewLine & objOpenDialog.FileName & vbNewLine & vbNewLine & _
                           "Do you wish to continue ?", "Restore", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        wp_RestoreFile(objOpenDialog.FileName)
        MsgBox("Restore done Successfully ! " & vbNewLine & "File Name: " & objOpenDialog.FileName, MsgBoxStyle.Information, "Restore Successful")
    End Sub

    ''' <summary>
    ''' Restores BackupFile over the database EQMS.ini names. SQL Server: RESTORE DATABASE ... WITH
    ''' REPLACE through master, after the idle pooled connections to the database are closed (the
    ''' server refuses a restore while they hold it). Access: the .bup is unpacked over the DB
    ''' folder it was zipped from, replacing the files.
    ''' </summary>
    Public Sub wp_RestoreFile(ByVal BackupFile As String)
        Dim DB As String = wf_ReadINI_SQLDBName()

        If DB <> "<<Not Defined>>" Then
            SqlConnection.ClearAllPools()
            Using lo_Conn As New SqlConnection(wf_SQLConnectionString(wf_ReadINI_SQLServer(), "master", wf_ReadINI_SQLUserID(), wf_ReadINI_SQLPassword()))
                lo_Conn.Open()
                ' As in wp_SqlBackup: "]" doubled in the name, "'" doubled in the file literal.
                Using lo_Cmd As New SqlCommand("RESTORE DATABASE [" & Replace(DB, "]", "]]") & "] FROM DISK = N'" & Replace(BackupFile, "'", "''") & "' WITH REPLACE", lo_Conn)
                    lo_Cmd.ExecuteNonQuery()
                End Using
            End Using
            SqlConnection.ClearAllPools()
        Else
            System.Data.OleDb.OleDbConnection.ReleaseObjectPool()
            Dim ObjzipHlp As New ZipHelper
            ObjzipHlp.ExtractFilesFromZip(BackupFile, wf_ReadINI_DBPath() & "\DB", "")
        End If
    End Sub

    ''' <summary>
    ''' The SqlClient connection text for Database on Server, as frmSQLSettings builds it.
    ''' </summary>
    Public Function wf_SQLConnectionString(ByVal Server As String, ByVal Database As String, ByVal UserID As String, ByVal Password As String) As String
        Dim lo_Builder As New SqlConnectionStringBuilder

        lo_Builder.DataSource = Server
        lo_Builder.InitialCatalog = Database
        lo_Builder.UserID = UserID
        lo_Builder.Password = Password
        lo_Builder.PersistSecurityInfo = False
        Return lo_Builder.ConnectionString
    End Function

End Module
