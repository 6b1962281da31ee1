#Region "Imports"
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
#End Region

''' <summary>
''' Admin > Create Database: makes a new EQMS database on a SQL Server (the server, user and
''' password as frmSQLSettings keeps them in EQMS.ini), loads the shipped schema script
''' (DB\EQMS.sql beside the program) into it, and offers to point EQMS.ini at it.
''' </summary>
Public Class frmCreateDatabase

#Region "Methods"

    ''' <summary>
    ''' Marks every empty field at once, as frmSQLSettings does.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean
        wf_Isvalid = True
        For Each lo_Box As TextBox In New TextBox() {txtServer, txtuserid, txtdbname}
            If Trim(lo_Box.Text) = "" Then
                errProvider.SetError(lo_Box, "Please enter " & lo_Box.Tag)
                wf_Isvalid = False
            Else
                errProvider.SetError(lo_Box, "")
            End If
        Next
    End Function

    ''' <summary>
    ''' Creates DBName on the server (through master) and runs the schema script in it, batch by
    ''' batch (a line holding only GO ends a batch). Returns False, creating nothing, when the
    ''' server already has a database of that name. Any other failure is thrown.
    ''' </summary>
    Public Shared Function wf_CreateDatabase(ByVal Server As String, ByVal UserID As String, ByVal Password As String, ByVal DBName As String) As Boolean
        ' Read first, so a missing script leaves the server untouched.
        Dim ls_Script As String = File.ReadAllText(wf_LocalPath(sl_ApplicationPath & "\DB\EQMS.sql"))

        Using lo_Conn As New SqlConnection(wf_SQLConnectionString(Server, "master", UserID, Password))
            lo_Conn.Open()
            Using lo_Cmd As New SqlCommand("SELECT COUNT(1) FROM sys.databases WHERE name = @name", lo_Conn)
                lo_Cmd.Parameters.AddWithValue("@name", DBName)
                If CInt(lo_Cmd.ExecuteScalar()) > 0 Then Return False
            End Using
            ' A "]" in the name is doubled so the bracketed identifier stays one name.
            Using lo_Cmd As New SqlCommand("CREATE DATABASE [" & DBName.Replace("]", "]]") & "]", lo_Conn)
                lo_Cmd.ExecuteNonQuery()
            End Using
        End Using

        Using lo_Conn As New SqlConnection(wf_SQLConnectionString(Server, DBName, UserID, Password))
            lo_Conn.Open()
            For Each ls_Batch As String In Regex.Split(ls_Script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If ls_Batch.Trim() <> "" Then
                    Using lo_Cmd As New SqlCommand(ls_Batch, lo_Conn)
                        lo_Cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
        Return True
    End Function

#End Region

#Region "Events"

    Private Sub frmCreateDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            txtServer.Text = wf_ReadINI_SQLServer()
            txtuserid.Text = wf_ReadINI_SQLUserID()
            txtpwd.Text = wf_ReadINI_SQLPassword()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmCreateDatabase_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ObjectForm.ObjFrmCreateDatabase = Nothing
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Dim ls_DBName As String = Trim(txtdbname.Text)

        Try
            If Not wf_Isvalid() Then
                MsgBox("Please enter the Server, User ID and Database Name.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            If Not wf_CreateDatabase(Trim(txtServer.Text), Trim(txtuserid.Text), txtpwd.Text, ls_DBName) Then
                Me.Cursor = Cursors.Arrow
                errProvider.SetError(txtdbname, "Database already exists")
                MsgBox("Database '" & ls_DBName & "' already exists." & vbNewLine & "Please enter another Database Name.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            Me.Cursor = Cursors.Arrow

            If MsgBox("Database '" & ls_DBName & "' created." & vbNewLine & vbNewLine & _
                      "Do you wish EQMS to use this database ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "EQMS") = MsgBoxResult.Yes Then
                INIWrite(sl_INIPath, "SqlServer", "Server", Trim(txtServer.Text))
                INIWrite(sl_INIPath, "SqlServer", "DatabaseName", ls_DBName)
                INIWrite(sl_INIPath, "SqlServer", "UserID", Trim(txtuserid.Text))
                INIWrite(sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt(txtpwd.Text))
                MsgBox("Settings saved !" & vbNewLine & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
