Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Ionic.Zip
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' The service's jobs on the SQL Server stand-in (started by tests/run-in-loopback.sh with the login
''' sa / Secret1), with mail received by the loopback SMTP server into TEST_MAILDIR.
''' </summary>
Public Class ServiceSqlTests
    Private Const Password As String = "Secret1"
    Private Shared ReadOnly Master As String = "Database=master;Server=" & Environment.MachineName & ";User ID=sa;Password=" & Password & ";Pooling=FALSE"

    Private Shared Function Sql(ByVal strDatabase As String, ByVal strSql As String) As Object
        Using cnSql As New SqlConnection(Master.Replace("Database=master", "Database=" & strDatabase))
            cnSql.Open()
            Return New SqlCommand(strSql, cnSql).ExecuteScalar
        End Using
    End Function

    ''' <summary>
    ''' Two company databases and one other, each with a tblVersion row (made once per run).
    ''' </summary>
    Private Shared Sub MakeDatabases()
        For Each strDatabase As String In {"paldbalpha", "paldbbeta", "otherdb"}
            If CInt(Sql("master", "SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = '" & strDatabase & "'")) = 0 Then
                Sql("master", "CREATE DATABASE [" & strDatabase & "]")
                Sql(strDatabase, "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0)")
            End If
        Next
    End Sub

    Private Shared Function NewSettings(ByVal intPort As Integer) As clSettings
        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = Password, .PortNumber = intPort})
        oSettings.ErrorReportOn = True
        oSettings.SuccessReportOn = True
        oSettings.ErrorSMTP = "127.0.0.1"
        oSettings.ErrorFrom = "service@example.test"
        oSettings.ErrorTo = "admin@example.test"
        Return oSettings
    End Function

    Private Shared Sub CallHost(ByVal oService As NorreLio.QuataRo.QuataRo, ByVal strMethod As String, ParamArray args() As Object)
        GetType(NorreLio.QuataRo.QuataRo).GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oService, args)
    End Sub

    Private Shared Function MailsAbout(ByVal strText As String) As Integer
        Dim strFolder As String = Path.Combine(Environment.GetEnvironmentVariable("TEST_MAILDIR"), "new")
        If Not Directory.Exists(strFolder) Then Return 0
        Return Directory.GetFiles(strFolder).Count(Function(f) File.ReadAllText(f).Contains(strText))
    End Function

    <Fact>
    Public Sub Service_SetsTheRunningFlagWhileRunning_AndClearsItOnStop()
        MakeDatabases()
        NewSettings(1433).SaveSettings()
        Dim oService As New NorreLio.QuataRo.QuataRo
        CallHost(oService, "OnStart", New Object() {New String() {}})
        Assert.True(CBool(Sql("paldbalpha", "SELECT bitServerRunning FROM tblVersion")))
        Assert.True(CBool(Sql("paldbbeta", "SELECT bitServerRunning FROM tblVersion")))
        Assert.False(CBool(Sql("otherdb", "SELECT bitServerRunning FROM tblVersion")))
        CallHost(oService, "OnStop")
        Assert.False(CBool(Sql("paldbalpha", "SELECT bitServerRunning FROM tblVersion")))
    End Sub

    <Fact>
    Public Sub LocalBackup_ZipsEachCompanyDatabaseWithThePassword_AndTheRestoreGivesItsRowsBack()
        MakeDatabases()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "bak" & Guid.NewGuid.ToString("N")) & "/"
        Dim oSettings As clSettings = NewSettings(1433)
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = strFolder
        oSettings.ZipFiles = True
        oSettings.ZipPassword = True
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        CallHost(oService, "OnStart", New Object() {New String() {}})
        CallHost(oService, "OnCustomCommand", 222)
        CallHost(oService, "OnStop")

        Dim strZips() As String = Directory.GetFiles(strFolder, "*.zip", SearchOption.AllDirectories)
        Assert.Contains(strZips, Function(f) Path.GetFileName(f).StartsWith("paldbbeta_"))
        Assert.DoesNotContain(strZips, Function(f) f.Contains("otherdb"))
        Dim strZip As String = strZips.Single(Function(f) Path.GetFileName(f).StartsWith("paldbalpha_"))
        Using oZip As ZipFile = ZipFile.Read(strZip)
            Assert.Throws(Of BadPasswordException)(Sub() oZip(0).Extract(New MemoryStream))
            oZip(0).ExtractWithPassword(strFolder, Password)
        End Using
        Dim strBackup As String = Directory.GetFiles(strFolder, "*.palbk").Single
        Sql("master", "RESTORE DATABASE [restoredalpha] FROM DISK = '" & strBackup & "' WITH REPLACE")
        Assert.Equal(23, CInt(Sql("restoredalpha", "SELECT intVersion FROM tblVersion")))
        Assert.True(MailsAbout("Local Backup Completed Successfully.") > 0)
    End Sub

    <Fact>
    Public Sub LocalBackup_OnAnUnreachableServer_LogsAndMailsTheGeneralError()
        NewSettings(1433).SaveSettings()
        Dim oService As New NorreLio.QuataRo.QuataRo
        CallHost(oService, "OnStart", New Object() {New String() {}})
        Dim oSettings As clSettings = NewSettings(1433)
        oSettings.Server("").InstanceName = "NOSUCHINSTANCE"
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = Path.GetTempPath()
        oSettings.SaveSettings()
        Dim dteFrom As Date = Date.Now.AddSeconds(-1)

        CallHost(oService, "OnCustomCommand", 222)
        NewSettings(1433).SaveSettings()
        CallHost(oService, "OnStop")

        Using oLog As New EventLog("Application")
            Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message.StartsWith("General Backup System Error"))
        End Using
        Assert.True(MailsAbout("General Backup System Error") > 0)
    End Sub

    <Fact>
    Public Sub RemoteBackup_UploadsAPasswordZipPerCompanyDatabase_AndRemovesOnlyOldArchives()
        MakeDatabases()
        Dim strFtp As String = Environment.GetEnvironmentVariable("TEST_FTPROOT")
        File.WriteAllText(Path.Combine(strFtp, "Old_paldbalpha_20200101000000.zip"), "old")
        Dim strRecent As String = Path.Combine(strFtp, "Recent_paldbalpha_" & Date.Now.AddDays(-2).ToString("yyyyMMddHHmmss") & ".zip")
        File.WriteAllText(strRecent, "recent")
        Dim oSettings As clSettings = NewSettings(1433)
        oSettings.RemoteBakOn = True
        oSettings.RemoteUserName = "myspace"
        oSettings.RemotePassword = "Remote1"
        oSettings.SaveSettings()
        ' The service runs in "/" as scripts/start-service starts it: its C:\BakTemp is /C:/BakTemp.
        Environment.CurrentDirectory = "/"

        Dim oService As New NorreLio.QuataRo.QuataRo
        CallHost(oService, "OnStart", New Object() {New String() {}})
        CallHost(oService, "OnCustomCommand", 223)
        CallHost(oService, "OnStop")

        Assert.False(File.Exists(Path.Combine(strFtp, "Old_paldbalpha_20200101000000.zip")))
        Assert.True(File.Exists(strRecent))
        Dim strUploaded As String = Directory.GetFiles(strFtp, "DefaultInstance_paldbbeta_*.zip").Single
        Using oZip As ZipFile = ZipFile.Read(strUploaded)
            oZip(0).ExtractWithPassword(Path.GetTempPath(), ExtractExistingFileAction.OverwriteSilently, "Remote1")
        End Using
        Assert.Single(Directory.GetFiles(strFtp, "DefaultInstance_paldbalpha_*.zip"))
        Assert.DoesNotContain(Directory.GetFiles(strFtp), Function(f) f.Contains("otherdb"))
        Assert.True(MailsAbout("My Space Remote Backup Completed.") > 0)

        ' A wrong FTP password: the code's upload error mail, and nothing more on the server.
        Dim intFiles As Integer = Directory.GetFiles(strFtp).Length
        oSettings = New clSettings
        oSettings.RemotePassword = "Wrong1"
        oSettings.SaveSettings()
        CallHost(oService, "OnStart", New Object() {New String() {}})
        CallHost(oService, "OnCustomCommand", 223)
        CallHost(oService, "OnStop")
        Assert.True(MailsAbout("Error uploading backup. Will retry for 10 attempts before final failure.") > 0)
        Assert.Equal(intFiles, Directory.GetFiles(strFtp).Length)
    End Sub
End Class
