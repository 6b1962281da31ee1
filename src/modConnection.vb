''' <summary>
''' Where the program is installed and what EQMS.ini beside it says. Every reader gives
''' "&lt;&lt;Not Defined&gt;&gt;" when the file, the section or the key is missing or the value
''' is empty.
''' EQMS.ini:
'''   [App]        Path (data folder of the Access editions, holds db\EQMS.mdb and the Excel
'''                upload formats), Edition (lg_Edition of this installation), BackupPath, DMSPath
'''   [SqlServer]  Server, DatabaseName, UserID, Password (encrypted with ClsEncryptDecrypt)
'''   [License]    LKey, AMCKey
'''   [FTP]        UserID, Password
''' </summary>
Module modConnection

    Private Const cs_NotDefined As String = "<<Not Defined>>"

    ''' <summary>The folder of EQMS.exe, without a trailing separator.</summary>
    Public sl_ApplicationPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)

    ''' <summary>The settings file, sl_ApplicationPath &amp; "\EQMS.ini".</summary>
    Public sl_INIPath As String = sl_ApplicationPath & "\EQMS.ini"

    ''' <summary>[App] Path: the folder holding "Excel Upload Formats".</summary>
    Public Function wf_ReadINI() As String
        Return wf_ReadValue("App", "Path")
    End Function

    ''' <summary>[App] Path: the data folder; the Access file is wf_ReadINI_DBPath() &amp; "\db\EQMS.mdb".</summary>
    Public Function wf_ReadINI_DBPath() As String
        Return wf_ReadValue("App", "Path")
    End Function

    ''' <summary>[App] Edition: the edition number (lg_Edition) this installation starts as.</summary>
    Public Function wf_ReadINI_Edition() As String
        Return wf_ReadValue("App", "Edition")
    End Function

    ''' <summary>[SqlServer] DatabaseName; "&lt;&lt;Not Defined&gt;&gt;" means the Access file is used.</summary>
    Public Function wf_ReadINI_SQLDBName() As String
        Return wf_ReadValue("SqlServer", "DatabaseName")
    End Function

    Public Function wf_ReadINI_SQLServer() As String
        Return wf_ReadValue("SqlServer", "Server")
    End Function

    Public Function wf_ReadINI_SQLUserID() As String
        Return wf_ReadValue("SqlServer", "UserID")
    End Function

    ''' <summary>
    ''' [SqlServer] Password, decrypted (frmSQLSettings stores ClsEncryptDecrypt.Encrypt of it).
    ''' A value that does not decrypt was typed into the file by hand and is returned as it is.
    ''' </summary>
    Public Function wf_ReadINI_SQLPassword() As String
        Dim ls_Value As String = wf_ReadValue("SqlServer", "Password")
        If ls_Value = cs_NotDefined Then Return ls_Value
        Try
            Return ClsEncryptDecrypt.Decrypt(ls_Value)
        Catch ex As Exception
            Return ls_Value
        End Try
    End Function

    Public Function wf_ReadINI_FTP_UserID() As String
        Return wf_ReadValue("FTP", "UserID")
    End Function

    Public Function wf_ReadINI_FTP_Password() As String
        Return wf_ReadValue("FTP", "Password")
    End Function

    Public Function wf_ReadIni_BackupPath() As String
        Return wf_ReadValue("App", "BackupPath")
    End Function

    Public Function wf_ReadIni_DMSPath() As String
        Return wf_ReadValue("App", "DMSPath")
    End Function

    ''' <summary>[License] LKey or AMCKey.</summary>
    Public Function wf_ReadIni_LicenseKey(ByVal KeyName As String) As String
        Return wf_ReadValue("License", KeyName)
    End Function

    ''' <summary>Writes [License] LKey or AMCKey.</summary>
    Public Function wf_WriteINI_LicenseKey(ByVal KeyName As String, ByVal KeyValue As String) As Boolean
        INIWrite(sl_INIPath, "License", KeyName, KeyValue)
        Return True
    End Function

    Private Function wf_ReadValue(ByVal Section As String, ByVal KeyName As String) As String
        Dim ls_Value As String = INIRead(sl_INIPath, Section, KeyName)
        If ls_Value Is Nothing OrElse ls_Value = "" Then Return cs_NotDefined
        Return ls_Value
    End Function

End Module
