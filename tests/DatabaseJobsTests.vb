Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.Obberen.Common.Settings
Imports Xunit

''' <summary>
''' The controller's database jobs (restore, restore as new, attach, detach, server password, decrypt
''' backup file) through clDBOpts and the controller's own statements, on the SQL Server stand-in
''' (started by tests/run-in-loopback.sh with the login sa / Secret1).
''' </summary>
Public Class DatabaseJobsTests
    ''' <summary>A company database with one row, backed up as the service does; returns the file.</summary>
    Private Shared Function MakeBackup(ByVal strDatabase As String) As String
        Sql("master", "CREATE DATABASE [" & strDatabase & "]")
        Sql(strDatabase, "CREATE TABLE tblCompany (strName nvarchar(50)); INSERT INTO tblCompany VALUES ('Acme')")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "dbjobs" & Guid.NewGuid.ToString("N"), strDatabase & ".palbk")
        Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        Using cnSql As New SqlConnection(Master)
            cnSql.Open()
            Dim cmdSql As New SqlCommand("BACKUP DATABASE @SQDatabase TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", cnSql)
            cmdSql.Parameters.AddWithValue("@SQDatabase", strDatabase)
            cmdSql.Parameters.AddWithValue("@SQFileName", strFile)
            cmdSql.ExecuteNonQuery()
        End Using
        Return strFile
    End Function

    Private Shared Function NewDBOpts(ByVal cnMaster As SqlConnection) As clDBOpts
        cnMaster.Open()
        Return New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Server)
    End Function

    <Fact>
    Public Sub RestoreCompany_ShowsTheHeader_AndBringsTheRowBack()
        Dim strFile As String = MakeBackup("paldbJobsRestore")
        Sql("paldbJobsRestore", "DELETE FROM tblCompany")
        Using cnMaster As New SqlConnection(Master)
            Dim oDB As clDBOpts = NewDBOpts(cnMaster)
            Dim strHeader() As String = oDB.RestoreHeaderListOnly(strFile)
            Assert.Equal("paldbJobsRestore", strHeader(4))
            Assert.Equal("JobsRestore", strHeader(3))
            Assert.True(CDate(strHeader(5)) <= CDate(strHeader(6)))
            oDB.RestoreDB(strHeader(4), strFile)
        End Using
        Assert.Equal("Acme", CStr(Sql("paldbJobsRestore", "SELECT strName FROM tblCompany")))
    End Sub

    <Fact>
    Public Sub RestoreCompanyAsNew_CreatesTheNewCompanyWithTheRow()
        Dim strFile As String = MakeBackup("paldbJobsAsNewSource")
        Using cnMaster As New SqlConnection(Master)
            NewDBOpts(cnMaster).RestoreDBAsNew(strFile, "paldbJobsAsNew")
        End Using
        Assert.Equal("Acme", CStr(Sql("paldbJobsAsNew", "SELECT strName FROM tblCompany")))
    End Sub

    <Fact>
    Public Sub DetachThenAttach_RemovesTheDatabase_AndBringsItBackWithItsRows()
        MakeBackup("paldbJobsDetach")
        Using cnMaster As New SqlConnection(Master)
            Dim oDB As clDBOpts = NewDBOpts(cnMaster)
            Dim strDataFile As String = Path.Combine(oDB.GetSQLDataDirectory, "paldbJobsDetach.mdf")
            oDB.DetachDatabase("paldbJobsDetach")
            Assert.False(Exists("paldbJobsDetach"))
            oDB.AttachDatabase("paldbJobsAttached", strDataFile)
        End Using
        Assert.Equal("Acme", CStr(Sql("paldbJobsAttached", "SELECT strName FROM tblCompany")))
    End Sub

    ''' <summary>The controller's ALTER LOGIN statement (ChangeServerPassword) as it builds it.</summary>
    Private Shared Sub ChangePassword(ByVal strLogin As String, ByVal strOld As String, ByVal strNew As String)
        Using cnSql As New SqlConnection(Master.Replace("Password=Secret1", "Password=" & strLogin))
            cnSql.Open()
            Call New SqlCommand("ALTER LOGIN sa WITH PASSWORD = '" & Replace(strNew, "'", "''") & "' OLD_PASSWORD = '" & Replace(strOld, "'", "''") & "'", cnSql).ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub ChangeServerPassword_TheNewPasswordLogsIn_AndAWrongOldOneFails()
        Try
            ChangePassword("Secret1", "Secret1", "New'Pass2")
            Using cnSql As New SqlConnection(Master.Replace("Password=Secret1", "Password=New'Pass2"))
                cnSql.Open()
            End Using
            Assert.Throws(Of SqlException)(Sub() Sql("master", "SELECT 1"))
            Assert.Throws(Of SqlException)(Sub() ChangePassword("New'Pass2", "wrong", "Other3"))
        Finally
            ChangePassword("New'Pass2", "New'Pass2", "Secret1")
        End Try
        Assert.Equal(1, CInt(Sql("master", "SELECT 1")))
    End Sub

    <Fact>
    Public Sub DecryptBackupFile_GivesTheZipBack_AndAWrongPasswordGivesNoZip()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "dbjobs" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        Using oZip As New ZipFile
            oZip.AddEntry("co.palbk", "backup")
            oZip.Save(Path.Combine(strFolder, "co.zip"))
        End Using
        Dim oEncF As New clEncryptionF
        oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "co.zip"), Path.Combine(strFolder, "co.palbk.enc"), "pw1", clEncryptionF.CryptoAction.ActionEncrypt)
        ' As the controller names it: ".enc" removed, ".zip" added.
        oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "co.palbk.enc"), Path.Combine(strFolder, "co.palbk.zip"), "pw1", clEncryptionF.CryptoAction.ActionDecrypt)
        Assert.True(ZipFile.IsZipFile(Path.Combine(strFolder, "co.palbk.zip"), True))
        ' A wrong password fails on the padding (rarely the padding happens to fit): never a zip.
        Try
            oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "co.palbk.enc"), Path.Combine(strFolder, "wrong.zip"), "pw2", clEncryptionF.CryptoAction.ActionDecrypt)
        Catch ex As CryptographicException
        End Try
        Assert.False(ZipFile.IsZipFile(Path.Combine(strFolder, "wrong.zip"), True))
        Directory.Delete(strFolder, True)
    End Sub
End Class
