Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports Ionic.Zip
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' The service's jobs on the SQL Server stand-in (started by tests/run-in-loopback.sh with the login
''' sa / Secret1), with mail received by the loopback SMTP server into TEST_MAILDIR.
''' </summary>
Public Class ServiceSqlTests
    ''' <summary>
    ''' The zip password the service is expected to use for local archives; the test extracts with
    ''' it.
    ''' </summary>
    Private Const Password As String = "Secret1"

    ''' <summary>
    ''' Two company databases and one other, each with a tblVersion row (made once per run).
    ''' </summary>
    Private Shared Sub MakeDatabases()
        ' otherdb lacks the paldb prefix that the two company databases share. The tests expect
        ' the service to leave it alone: its flag is not set and it gets no backup. The Exists
        ' check keeps the databases and their rows across tests and runs.
        For Each strDatabase As String In {"paldbalpha", "paldbbeta", "otherdb"}
            If Not Exists(strDatabase) Then
                Sql("master", "CREATE DATABASE [" & strDatabase & "]")
                Sql(strDatabase, "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0)")
            End If
        Next
    End Sub

    ''' <summary>The default instance alone, with error and success mails.</summary>
    Private Shared Function MailSettings() As clSettings
        ' With success reports on, completed jobs also send mail, so Mails can find the success
        ' subjects as well as the error ones.
        Dim oSettings As clSettings = NewSettings(True)
        oSettings.SuccessReportOn = True
        Return oSettings
    End Function

    <Fact>
    Public Sub Service_SetsTheRunningFlagWhileRunning_AndClearsItOnStop()
        MakeDatabases()
        MailSettings().SaveSettings()
        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        ' OnStart sets the flag in both company databases but not in otherdb.
        Assert.True(CBool(Sql("paldbalpha", "SELECT bitServerRunning FROM tblVersion")))
        Assert.True(CBool(Sql("paldbbeta", "SELECT bitServerRunning FROM tblVersion")))
        Assert.False(CBool(Sql("otherdb", "SELECT bitServerRunning FROM tblVersion")))
        Host(oService, "OnStop")
        Assert.False(CBool(Sql("paldbalpha", "SELECT bitServerRunning FROM tblVersion")))

        ' A start that failed part way (a negative delay) still clears a flag left set.
        Sql("paldbalpha", "UPDATE tblVersion SET bitServerRunning = 1")
        Dim oSettings As clSettings = MailSettings()
        ' A negative delay makes OnStart stop part way. The following OnStop must still clear the
        ' flag that was set by hand above.
        oSettings.ECommerceTimeDelay = -1
        oSettings.SaveSettings()
        oService = New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Host(oService, "OnStop")
        ' The delay is put back before the assertion, so later tests start from a valid setting
        ' even if this one fails.
        oSettings.ECommerceTimeDelay = 0
        oSettings.SaveSettings()
        Assert.False(CBool(Sql("paldbalpha", "SELECT bitServerRunning FROM tblVersion")))
    End Sub

    <Fact>
    Public Sub LocalBackup_ZipsEachCompanyDatabaseWithThePassword_AndTheRestoreGivesItsRowsBack()
        MakeDatabases()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "bak" & Guid.NewGuid.ToString("N")) & "/"
        Dim oSettings As clSettings = MailSettings()
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = strFolder
        oSettings.ZipFiles = True
        oSettings.ZipPassword = True
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        ' Custom command 222 asks for a local backup now; ServiceTests sees it logged as the local
        ' Backup Now command.
        Host(oService, "OnCustomCommand", 222)
        Host(oService, "OnStop")

        Dim strZips() As String = Directory.GetFiles(strFolder, "*.zip", SearchOption.AllDirectories)
        Assert.Contains(strZips, Function(f) Path.GetFileName(f).StartsWith("paldbbeta_"))
        Assert.DoesNotContain(strZips, Function(f) f.Contains("otherdb"))
        ' Single throws unless exactly one alpha archive exists, and the two assertions above also
        ' require a beta archive and none for otherdb.
        Dim strZip As String = strZips.Single(Function(f) Path.GetFileName(f).StartsWith("paldbalpha_"))
        Using oZip As ZipFile = ZipFile.Read(strZip)
            ' Reading the entry without a password must throw, which shows the entry is encrypted.
            ' The password extract then writes the .palbk into the folder's top level, where the
            ' non-recursive GetFiles below finds it.
            Assert.Throws(Of BadPasswordException)(Sub() oZip(0).Extract(New MemoryStream))
            oZip(0).ExtractWithPassword(strFolder, Password)
        End Using
        Dim strBackup As String = Directory.GetFiles(strFolder, "*.palbk").Single
        ' Restoring under a new name and reading intVersion 23 back shows the backup holds the
        ' rows.
        Sql("master", "RESTORE DATABASE [restoredalpha] FROM DISK = '" & strBackup & "' WITH REPLACE")
        Assert.Equal(23, CInt(Sql("restoredalpha", "SELECT intVersion FROM tblVersion")))
        Assert.NotEmpty(Mails("Local Backup Completed Successfully."))
    End Sub

    <Fact>
    Public Sub LocalBackup_OnAnUnreachableServer_LogsAndMailsTheGeneralError()
        ' The service starts with reachable settings. The unreachable instance is saved only after
        ' that, so the failure happens in the backup command and not in OnStart.
        MailSettings().SaveSettings()
        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Dim oSettings As clSettings = MailSettings()
        oSettings.Server("").InstanceName = "NOSUCHINSTANCE"
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = Path.GetTempPath()
        oSettings.SaveSettings()
        ' One second is taken off the start time, so an entry written in the same second still
        ' counts.
        Dim dteFrom As Date = Date.Now.AddSeconds(-1)

        Host(oService, "OnCustomCommand", 222)
        ' Good settings are saved again before OnStop, so stopping reaches the company databases.
        MailSettings().SaveSettings()
        Host(oService, "OnStop")

        Using oLog As New EventLog("Application")
            Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message.StartsWith("General Backup System Error"))
        End Using
        Assert.NotEmpty(Mails("General Backup System Error"))
    End Sub

    <Fact>
    Public Sub RemoteBackup_UploadsAPasswordZipPerCompanyDatabase_AndRemovesOnlyOldArchives()
        MakeDatabases()
        Dim strFtp As String = Environment.GetEnvironmentVariable("TEST_FTPROOT")
        ' Both files follow the service's archive name pattern and differ only in the timestamp in
        ' the name. Only the one far in the past should be pruned; the one two days old must stay.
        File.WriteAllText(Path.Combine(strFtp, "Old_paldbalpha_20200101000000.zip"), "old")
        Dim strRecent As String = Path.Combine(strFtp, "Recent_paldbalpha_" & Date.Now.AddDays(-2).ToString("yyyyMMddHHmmss") & ".zip")
        File.WriteAllText(strRecent, "recent")
        Dim oSettings As clSettings = MailSettings()
        oSettings.RemoteBakOn = True
        oSettings.RemoteUserName = "myspace"
        oSettings.RemotePassword = "Remote1"
        oSettings.SaveSettings()
        ' The service runs in "/" as scripts/start-service starts it: its C:\BakTemp is /C:/BakTemp.
        Environment.CurrentDirectory = "/"

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Host(oService, "OnCustomCommand", 223)
        Host(oService, "OnStop")

        Assert.False(File.Exists(Path.Combine(strFtp, "Old_paldbalpha_20200101000000.zip")))
        Assert.True(File.Exists(strRecent))
        ' Uploaded archives are named DefaultInstance_ plus the database name. ExtractWithPassword
        ' throws on a wrong password, so this line also checks the remote password.
        ' OverwriteSilently lets a leftover file in the temp folder be replaced.
        Dim strUploaded As String = Directory.GetFiles(strFtp, "DefaultInstance_paldbbeta_*.zip").Single
        Using oZip As ZipFile = ZipFile.Read(strUploaded)
            oZip(0).ExtractWithPassword(Path.GetTempPath(), ExtractExistingFileAction.OverwriteSilently, "Remote1")
        End Using
        ' The Recent_ file does not match this pattern, so Single counts only the new upload.
        Assert.Single(Directory.GetFiles(strFtp, "DefaultInstance_paldbalpha_*.zip"))
        Assert.DoesNotContain(Directory.GetFiles(strFtp), Function(f) f.Contains("otherdb"))
        Assert.NotEmpty(Mails("My Space Remote Backup Completed."))

        ' A wrong FTP password: the code's upload error mail, and nothing more on the server.
        Dim intFiles As Integer = Directory.GetFiles(strFtp).Length
        ' A new clSettings reads the file saved above, so only the FTP password changes and every
        ' other setting stays the same for the restarted service.
        oSettings = New clSettings
        oSettings.RemotePassword = "Wrong1"
        oSettings.SaveSettings()
        Host(oService, "OnStart", New Object() {New String() {}})
        Host(oService, "OnCustomCommand", 223)
        Host(oService, "OnStop")
        Assert.NotEmpty(Mails("Error uploading backup. Will retry for 10 attempts before final failure."))
        ' The same file count shows the failed upload added nothing and pruned nothing.
        Assert.Equal(intFiles, Directory.GetFiles(strFtp).Length)
    End Sub

    ''' <summary>
    ''' Two sessions raising one company's version, each in a transaction that reads it and then
    ''' writes it, as two timers on one company do: the second waits for the first, both finish.
    ''' </summary>
    <Fact>
    Public Sub TwoTransactionsWritingOneCompany_BothFinish_OneAfterTheOther()
        MakeDatabases()
        Dim intVersion As Integer = CInt(Sql("paldbbeta", "SELECT intVersion FROM tblVersion"))
        Dim tskSecond As Task = Nothing
        ' The callback runs inside the first transaction, after its read and before its write. It
        ' starts the second session and holds the first open for one second. The assertion of
        ' intVersion + 2 holds only if the second session's read returns the value the first
        ' committed.
        RaiseVersion(Sub()
                         tskSecond = Task.Run(Sub() RaiseVersion(Nothing))
                         Thread.Sleep(1000)
                     End Sub)
        ' tskSecond is already set here because the callback ran synchronously inside the first
        ' RaiseVersion. Wait rethrows any failure of the second session.
        tskSecond.Wait()
        Assert.Equal(intVersion + 2, CInt(Sql("paldbbeta", "SELECT intVersion FROM tblVersion")))
    End Sub

    Private Shared Sub RaiseVersion(ByVal aBeforeWrite As Action)
        ' The company connection is made by text replacement on the master connection string, so
        ' the string must contain "Database=master" exactly as written.
        Using cnSql As New SqlConnection(Master.Replace("Database=master", "Database=paldbbeta"))
            cnSql.Open()
            Dim trnSql As SqlTransaction = cnSql.BeginTransaction
            Dim intVersion As Integer = CInt(New SqlCommand("SELECT intVersion FROM tblVersion", cnSql, trnSql).ExecuteScalar)
            ' The read, the callback and the write all run in one transaction, which is what makes
            ' two calls compete for the same row.
            If aBeforeWrite IsNot Nothing Then aBeforeWrite()
            Dim cmdSql As New SqlCommand("UPDATE tblVersion SET intVersion = @v", cnSql, trnSql)
            cmdSql.Parameters.AddWithValue("@v", intVersion + 1)
            cmdSql.ExecuteNonQuery()
            trnSql.Commit()
        End Using
    End Sub
End Class
