' Tests of the data layer (clsDataStore.Access and its Transaction), ClsConditionBuilder, the INI
' readers/writers (modConnection, INIReadWrite), ClsEncryptDecrypt and the folder helpers
' (modUtility), against the SQL Server stand-in on 127.0.0.1,14333.
' Each test class instance works in its own new database: the EQMS.ini beside EQMS.exe is saved,
' pointed at that database for the test, and put back afterwards.
Imports System.IO
Imports System.Linq
Imports EQMS
Imports Xunit

<Collection("Database")>
Public Class DataLayerTests
    Implements IDisposable

    Private ReadOnly ms_Db As String = "dltest" & Stamp()
    Private ReadOnly ms_IniFile As String = Path.Combine(modConnection.sl_ApplicationPath, "EQMS.ini")
    Private ReadOnly ms_SavedIni As String = Nothing
    Private ReadOnly mi_SavedEdition As Integer
    Private ReadOnly mi_SavedLicenseType As Integer

    Public Sub New()
        If File.Exists(ms_IniFile) Then ms_SavedIni = File.ReadAllText(ms_IniFile)
        mi_SavedEdition = modLogin.lg_Edition
        mi_SavedLicenseType = modLogin.lg_LicenseType
        modLogin.lg_Edition = 4
        modLogin.lg_LicenseType = 0
        File.Delete(ms_IniFile)
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "Server", "127.0.0.1,14333")
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "DatabaseName", "master")
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "UserID", "sa")
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt("x"))
        clsDataStore.Access.UpdateStatement("CREATE DATABASE " & ms_Db)
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "DatabaseName", ms_Db)
        clsDataStore.Access.UpdateStatement("CREATE TABLE Item (itmID int IDENTITY(1,1) PRIMARY KEY, itmName nvarchar(50) NULL, " &
                                            "itmDate datetime NULL, itmTime datetime NULL, itmActive bit NOT NULL DEFAULT 1, itmQty int NULL)")
        Insert("Pen", "'2024-03-01'", "'09:00'", 1, 5)
        Insert("O'Neil's ink", "'2024-03-15'", "'14:30'", 0, 12)
        Insert("Paper", "'2024-04-02'", "'18:05'", 1, 0)
        Insert(Nothing, "NULL", "NULL", 1, Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        modLogin.lg_Edition = mi_SavedEdition
        modLogin.lg_LicenseType = mi_SavedLicenseType
        If ms_SavedIni Is Nothing Then
            File.Delete(ms_IniFile)
        Else
            File.WriteAllText(ms_IniFile, ms_SavedIni)
        End If
    End Sub

    Private Shared Function Insert(ByVal name As String, ByVal d As String, ByVal t As String, ByVal active As Integer, ByVal qty As Object) As Long
        Return clsDataStore.Access.InsertStatement("INSERT INTO Item (itmName, itmDate, itmTime, itmActive, itmQty) VALUES (" &
            If(name Is Nothing, "NULL", "'" & name.Replace("'", "''") & "'") & ", " & d & ", " & t & ", " & active & ", " &
            If(qty Is Nothing, "NULL", CStr(qty)) & ")")
    End Function

    <Fact>
    Public Sub SharedCalls_FillScalarsCountsAndKeys()
        ' InsertStatement returns the new identity; the constructor's rows are 1 to 4.
        Assert.Equal(5L, Insert("Ruler", "'2024-05-01'", "NULL", 1, 3))
        Assert.Equal(3L, CLng(clsDataStore.Access.GetSingleValue("SELECT itmQty FROM Item WHERE itmID = 5")))
        ' NULL comes back as DBNull, no row as Nothing.
        Assert.True(IsDBNull(clsDataStore.Access.GetSingleValue("SELECT itmName FROM Item WHERE itmID = 4")))
        Assert.Null(clsDataStore.Access.GetSingleValue("SELECT itmName FROM Item WHERE itmID = 99"))

        ' Fill into a new table: the aliases are the column names.
        Dim dt As DataTable = clsDataStore.Access.FillStatement("SELECT itmID AS [No], itmName AS [Name] FROM Item WHERE itmID <= 2 ORDER BY itmID")
        Assert.Equal(New String() {"No", "Name"}, (From c As DataColumn In dt.Columns Select c.ColumnName).ToArray())
        Assert.Equal("O'Neil's ink", dt.Rows(1)("Name"))

        ' Fill into the caller's table appends: columns matched by name, its AutoIncrement
        ' column keeps numbering, nothing is cleared.
        Dim own As New DataTable
        Dim seq As DataColumn = own.Columns.Add("Seq", GetType(Integer))
        seq.AutoIncrement = True
        seq.AutoIncrementSeed = 1
        own.Columns.Add("name", GetType(String))
        clsDataStore.Access.FillStatement("SELECT itmName AS NAME FROM Item WHERE itmID IN (1, 3) ORDER BY itmID", own)
        clsDataStore.Access.FillStatement_Temp("SELECT itmName AS name FROM Item WHERE itmID = 2", own)
        Assert.Equal(2, own.Columns.Count)
        Assert.Equal(New Object() {1, 2, 3}, (From r As DataRow In own.Rows Select r("Seq")).ToArray())
        Assert.Equal(New Object() {"Pen", "Paper", "O'Neil's ink"}, (From r As DataRow In own.Rows Select r("name")).ToArray())

        ' Update and delete give the rows affected.
        Assert.Equal(2L, clsDataStore.Access.UpdateStatement("UPDATE Item SET itmQty = 7 WHERE itmActive = 1 AND itmQty IS NOT NULL AND itmID < 5"))
        Assert.Equal(0L, clsDataStore.Access.DeleteStatement("DELETE FROM Item WHERE itmID = 99"))
        Assert.Equal(1L, clsDataStore.Access.DeleteStatement("DELETE FROM Item WHERE itmID = 5"))

        ' CanDeleteStatements: True for no queries or all counts 0; IsExists: any row.
        Dim checks As New Collection
        Assert.True(clsDataStore.Access.CanDeleteStatements(checks))
        checks.Add("SELECT COUNT(1) FROM Item WHERE itmQty = 99")
        Assert.True(clsDataStore.Access.CanDeleteStatements(checks))
        checks.Add("SELECT COUNT(1) FROM Item WHERE itmQty = 7")
        Assert.False(clsDataStore.Access.CanDeleteStatements(checks))
        Assert.True(clsDataStore.Access.IsExists("itmID", "Item", "itmName = 'Pen'"))
        Assert.False(clsDataStore.Access.IsExists("itmID", "Item", "itmName = 'Nib'"))

        ' Errors surface as exceptions with the engine's message.
        Assert.ThrowsAny(Of Exception)(Sub() clsDataStore.Access.FillStatement("SELECT nosuchcolumn FROM Item"))
    End Sub

    <Fact>
    Public Sub Transaction_CommitKeepsRollbackDiscardsAndToleratesNone()
        ' Rollback with nothing begun does not raise (Catch blocks call it in any state).
        Dim tx As New clsDataStore.Access.Transaction
        tx.RollbackTransaction()

        ' Rolled back: the key was issued and seen inside the transaction, but no row is left.
        tx.BeginTransaction()
        Dim id As Long = tx.InsertStatement("INSERT INTO Item (itmName) VALUES ('Draft')")
        Assert.True(id > 4)
        Assert.Equal("Draft", tx.GetSingleValue("SELECT itmName FROM Item WHERE itmID = " & id))
        Assert.Equal(1L, tx.UpdateStatement("UPDATE Item SET itmQty = 1 WHERE itmID = " & id))
        tx.RollbackTransaction()
        tx.RollbackTransaction()
        Assert.Equal(0, CInt(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Item WHERE itmName = 'Draft'")))

        ' Committed: the new key is used as a foreign value in the same transaction and kept.
        tx = New clsDataStore.Access.Transaction
        tx.BeginTransaction()
        id = tx.InsertStatement("INSERT INTO Item (itmName) VALUES ('Final')")
        tx.UpdateStatement("UPDATE Item SET itmQty = " & id & " WHERE itmID = " & id)
        Assert.Equal(1L, tx.DeleteStatement("DELETE FROM Item WHERE itmID = 3"))
        tx.CommitTransaction()
        tx.RollbackTransaction()
        Assert.Equal(id, CLng(clsDataStore.Access.GetSingleValue("SELECT itmQty FROM Item WHERE itmName = 'Final'")))
        Assert.Null(clsDataStore.Access.GetSingleValue("SELECT itmID FROM Item WHERE itmID = 3"))

        ' A statement outside Begin/Commit raises; a failed statement leaves rollback working.
        Assert.ThrowsAny(Of Exception)(Function() tx.UpdateStatement("UPDATE Item SET itmQty = 0"))
        tx.BeginTransaction()
        tx.DeleteStatement("DELETE FROM Item WHERE itmID = 1")
        Assert.ThrowsAny(Of Exception)(Function() tx.InsertStatement("INSERT INTO NoSuchTable (x) VALUES (1)"))
        tx.RollbackTransaction()
        Assert.Equal("Pen", clsDataStore.Access.GetSingleValue("SELECT itmName FROM Item WHERE itmID = 1"))
    End Sub

    ''' <summary>Runs the builder's text as the WHERE of a query on Item and returns the ids found.</summary>
    Private Shared Function Ids(ByVal cb As ClsConditionBuilder) As Long()
        cb.BaseQuery = "SELECT itmID FROM Item"
        Dim dt As DataTable = clsDataStore.Access.FillStatement(cb.GetQuery() & " ORDER BY itmID")
        Return (From r As DataRow In dt.Rows Select CLng(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub ConditionBuilder_EachOperatorAndTypeRunsAsWhere()
        Dim cb As ClsConditionBuilder

        ' Dates: Date values (time of day dropped for DateType), dd/MM/yyyy text and yyyy/M/d text.
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, New Date(2024, 3, 1, 17, 45, 0), New Date(2024, 3, 15, 8, 0, 0), True)
        Assert.Equal(New Long() {1, 2}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(New Date(2024, 3, 2), "dd/MM/yyyy"), Format(New Date(2024, 4, 2), "dd/MM/yyyy"), True)
        Assert.Equal(New Long() {2, 3}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, 2024 & "/" & 4 & "/01", 2024 & "/" & 4 & "/" & 30, True)
        Assert.Equal(New Long() {3}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, New Date(2024, 3, 15, 23, 0, 0), , True)
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, New Date(2024, 4, 2), Nothing, True)
        Assert.Equal(New Long() {2, 3}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, New Date(2024, 3, 1), Nothing, True)
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, New Date(2024, 4, 2), Nothing, True)
        Assert.Equal(New Long() {2}, Ids(cb))
        ' The other spellings of <= and of the date types.
        For Each op As ClsConditionBuilder.ComparisionOperator In {ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.ComparisionOperator.LessThanOrEqualTo}
            For Each dtype As ClsConditionBuilder.DataType In {ClsConditionBuilder.DataType.String, ClsConditionBuilder.DataType.DateTime, ClsConditionBuilder.DataType.DateTimeType, ClsConditionBuilder.DataType.DateInCustomFormat}
                cb = New ClsConditionBuilder
                cb.Add("itmDate", op, dtype, New Date(2024, 3, 15), Nothing, True)
                Assert.Equal(New Long() {1, 2}, Ids(cb))
            Next
        Next
        cb = New ClsConditionBuilder
        cb.Add("itmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateTimeType, New Date(2024, 3, 15), Nothing, True)
        Assert.Equal(New Long() {2}, Ids(cb))

        ' Text expressions (flag False, 4-argument form): yyyy-MM-dd dates and HH:mm:ss times.
        cb = New ClsConditionBuilder
        cb.Add("Replace(Convert(varchar,itmDate,111),'/','-')", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, New Date(2024, 3, 15))
        Assert.Equal(New Long() {2}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("Convert(varchar,itmTime,108)", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, "14:30:00", Nothing, False)
        Assert.Equal(New Long() {1, 2}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("Convert(varchar,itmTime,108)", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, "2:30 PM", Nothing, False)
        Assert.Equal(New Long() {3}, Ids(cb))

        ' Numbers (including text and enum values), booleans and text.
        cb = New ClsConditionBuilder
        cb.Add("itmQty", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, "12", Nothing, True)
        Assert.Equal(New Long() {2}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmQty", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, DayOfWeek.Sunday, Nothing, True)
        cb.Add("itmActive", ClsConditionBuilder.ComparisionOperator.[Equals], ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
        Assert.Equal(New Long() {1}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, "Neil''s", Nothing, True)
        Assert.Equal(New Long() {2}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmName", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.StringType, "Paper", Nothing, True)
        Assert.Equal(New Long() {3}, Ids(cb))
        cb = New ClsConditionBuilder
        cb.Add("itmName", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
        Assert.Equal(New Long() {1, 2, 3}, Ids(cb))
    End Sub

    <Fact>
    Public Sub ConditionBuilder_GetQueryJoinsBaseAndConditions()
        Dim cb As New ClsConditionBuilder
        cb.BaseQuery = ""
        cb.Add("a", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 1, Nothing, True)
        cb.Add("b", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, New Date(2024, 1, 1), New Date(2024, 1, 31), True)
        Assert.Equal("a = 1 AND b BETWEEN '2024-01-01' AND '2024-01-31'", cb.GetQuery())
        cb.BaseQuery = "SELECT x FROM t"
        Assert.Equal("SELECT x FROM t WHERE a = 1 AND b BETWEEN '2024-01-01' AND '2024-01-31'", cb.GetQuery)
        cb = New ClsConditionBuilder
        cb.Add("c", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, "z", , True)
        ' Already inside a WHERE (also of a derived table left open for a later GROUP BY / UNION).
        cb.BaseQuery = "SELECT x FROM(t) WHERE t.e = 5"
        Assert.Equal("SELECT x FROM(t) WHERE t.e = 5 AND c LIKE '%z%'", cb.GetQuery)
        cb.BaseQuery = "SELECT SUM(n) AS [N],Date FROM (SELECT Count(id) AS n FROM t WHERE s = 2 And e IN(SELECT e FROM u WHERE k = 1)"
        Assert.EndsWith("WHERE k = 1) AND c LIKE '%z%'", cb.GetQuery)
        ' A WHERE in a closed sub-query, a string or a [name] does not count.
        cb.BaseQuery = "SELECT 'where' AS [where] FROM (SELECT a FROM t WHERE b = 1) X"
        Assert.EndsWith(" X WHERE c LIKE '%z%'", cb.GetQuery)
        ' Access booleans when no SQL database is set and the edition is an Access one.
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "DatabaseName", "")
        modLogin.lg_Edition = 2
        cb = New ClsConditionBuilder
        cb.Add("f", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
        Assert.Equal("f = True", cb.GetQuery)
    End Sub

    <Fact>
    Public Sub Ini_RoundTripMissingKeysAndEncryptedPassword()
        ' Written by INIWrite (replacing a key in place), read back by the wf_ReadINI_* functions.
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "App", "Path", "C:\EQMS Data")
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "App", "Edition", "3")
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "App", "Path", "D:\EQMS")
        Assert.Equal("D:\EQMS", modConnection.wf_ReadINI_DBPath())
        Assert.Equal("D:\EQMS", modConnection.wf_ReadINI())
        Assert.Equal("3", modConnection.wf_ReadINI_Edition())
        Assert.Equal("127.0.0.1,14333", modConnection.wf_ReadINI_SQLServer())
        Assert.Equal("sa", modConnection.wf_ReadINI_SQLUserID())
        Assert.Equal(ms_Db, modConnection.wf_ReadINI_SQLDBName())
        Assert.Equal(1, File.ReadAllLines(ms_IniFile).Count(Function(l) l.StartsWith("Path=")))

        ' Missing keys, sections and file all read as <<Not Defined>>.
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadIni_BackupPath())
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadIni_DMSPath())
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadINI_FTP_UserID())
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadIni_LicenseKey("AMCKey"))

        ' Licence keys go to [License].
        modConnection.wf_WriteINI_LicenseKey("LKey", "ABCD-1234")
        Assert.Equal("ABCD-1234", modConnection.wf_ReadIni_LicenseKey("LKey"))
        Assert.Contains("[License]", File.ReadAllText(ms_IniFile))

        ' The SQL password is stored encrypted and read back decrypted.
        Dim secret As String = "p'w;d=é"
        Dim stored As String = ClsEncryptDecrypt.Encrypt(secret)
        Assert.NotEqual(secret, stored)
        Assert.Equal(secret, ClsEncryptDecrypt.Decrypt(stored))
        Assert.Equal("", ClsEncryptDecrypt.Decrypt(ClsEncryptDecrypt.Encrypt("")))
        INIReadWrite.INIWrite(modConnection.sl_INIPath, "SqlServer", "Password", stored)
        Assert.Contains("Password=" & stored, File.ReadAllText(ms_IniFile))
        Assert.Equal(secret, modConnection.wf_ReadINI_SQLPassword())

        File.Delete(ms_IniFile)
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadINI_SQLDBName())
        Assert.Equal("<<Not Defined>>", modConnection.wf_ReadINI_SQLPassword())
    End Sub

    <Fact>
    Public Sub Folders_CreateAndDeleteOnlyWhatWasMade()
        Dim root As String = Path.Combine(Path.GetTempPath(), "eqms-dl-" & Guid.NewGuid().ToString("N"))
        Try
            ' A missing folder is created with its parents.
            modUtility.wp_CreateDirectory(root & "\Backup\May")
            Assert.True(Directory.Exists(Path.Combine(root, "Backup", "May")))
            ' An existing root gets the control panels' test folders, which delete removes again
            ' without touching the root or what was in it.
            Directory.CreateDirectory(Path.Combine(root, "EQMS_DMS", "Enquiry"))
            modUtility.wp_CreateDirectory(root)
            Assert.True(Directory.Exists(Path.Combine(root, "BkTemp")))
            Assert.True(Directory.Exists(Path.Combine(root, "EQMS_DMS", "DMSTemp")))
            File.WriteAllText(Path.Combine(root, "BkTemp", "EQMS.txt"), "EQMS Backup")
            modUtility.wp_DeleteDirectory(root)
            Assert.False(Directory.Exists(Path.Combine(root, "BkTemp")))
            Assert.False(Directory.Exists(Path.Combine(root, "EQMS_DMS", "DMSTemp")))
            Assert.True(Directory.Exists(Path.Combine(root, "EQMS_DMS", "Enquiry")))
            Assert.True(Directory.Exists(root))
            ' A temp folder it made (the FTP panel's) goes once it is empty again.
            modUtility.wp_CreateDirectory(root & "\ftp\EQMS_DMS")
            modUtility.wp_DeleteDirectory(root & "\ftp\EQMS_DMS")
            Assert.False(Directory.Exists(Path.Combine(root, "ftp", "EQMS_DMS")))
        Finally
            If Directory.Exists(root) Then Directory.Delete(root, True)
        End Try
    End Sub

End Class
