Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerPOD's import: every file of the POD folder into the Enterprise sample's tblDocuments through
''' prImportPODViaService (a table-valued parameter), on the SQL Server stand-in.
''' </summary>
Public Class PODTests
    Private Const Db As String = "paldbSampleEnterprise"
    Private Shared ReadOnly Master As String = "Database=master;Server=" & Environment.MachineName & ";User ID=sa;Password=Secret1;Pooling=FALSE"

    Private Shared Function Sql(ByVal strDatabase As String, ByVal strSql As String) As Object
        Using cnSql As New SqlConnection(Master.Replace("Database=master", "Database=" & strDatabase))
            cnSql.Open()
            Return New SqlCommand(strSql, cnSql).ExecuteScalar
        End Using
    End Function

    Private Shared Sub CallService(ByVal oService As NorreLio.QuataRo.QuataRo, ByVal strMethod As String, ParamArray args() As Object)
        GetType(NorreLio.QuataRo.QuataRo).GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oService, args)
    End Sub

    <Fact>
    Public Sub Tick_StoresEveryFileWithItsDocumentNumber_AndAnEmptyDatabaseSettingIsReported()
        ' The sample as the controller's "Enterprise" entry makes it; one DatabaseTests made is used
        ' as it is, one made here is removed again, as DatabaseTests makes it anew.
        Dim blnMade As Boolean = CInt(Sql("master", "SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = '" & Db & "'")) = 0
        If blnMade Then
            Using cnMaster As New SqlConnection(Master)
                cnMaster.Open()
                Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Enterprise).RestoreSampleDB()
            End Using
        End If
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "pod" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        Dim dteModified As New Date(2026, 11, 2, 10, 15, 30)
        For Each strName As String In {"INV12345-1.pdf", "AB-1.png", "SO100.pdf"}
            File.WriteAllBytes(Path.Combine(strFolder, strName), Enumerable.Range(0, strName.Length * 100).Select(Function(i) CByte(i Mod 256)).ToArray)
            File.SetLastWriteTime(Path.Combine(strFolder, strName), dteModified)
        Next
        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        oSettings.ErrorReportOn = True
        oSettings.ErrorSMTP = "127.0.0.1"
        oSettings.ErrorFrom = "service@example.test"
        oSettings.ErrorTo = "admin@example.test"
        oSettings.ImportPODOn = True
        oSettings.PODInstance = clSettingsServers.InstanceNamePlaceholder
        oSettings.PODDatabase = Db
        oSettings.PODFolderPath = strFolder
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        CallService(oService, "OnStart", New Object() {New String() {}})
        Try
            CallService(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Assert.Equal(3, CInt(Sql(Db, "SELECT COUNT(*) FROM tblDocuments WHERE strFileName LIKE '" & strFolder & "%'")))
            Dim strWhere As String = " FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "INV12345-1.pdf") & "'"
            Assert.Equal("INV12345", CStr(Sql(Db, "SELECT strDocumentNumber" & strWhere)))
            Assert.Equal(File.ReadAllBytes(Path.Combine(strFolder, "INV12345-1.pdf")), CType(Sql(Db, "SELECT varFile" & strWhere), Byte()))
            Assert.Equal(1400, CLng(Sql(Db, "SELECT intSize" & strWhere)))
            Assert.Equal(dteModified, CDate(Sql(Db, "SELECT dteModified" & strWhere)))
            Assert.Equal(".pdf", CStr(Sql(Db, "SELECT strExtension" & strWhere)))
            Assert.Equal("POD", CStr(Sql(Db, "SELECT strType" & strWhere)))
            Assert.Equal("AB-1", CStr(Sql(Db, "SELECT strDocumentNumber FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "AB-1.png") & "'")))
            Assert.Equal("SO100", CStr(Sql(Db, "SELECT strDocumentNumber FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "SO100.pdf") & "'")))

            ' An empty database setting: the code's settings error, logged and mailed.
            oSettings.PODDatabase = ""
            oSettings.SaveSettings()
            Dim dteFrom As Date = Date.Now.AddSeconds(-1)
            CallService(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message = "POD Settings Access Error: POD Settings have Not been setup properly.")
            End Using
            Assert.Contains(Directory.GetFiles(Path.Combine(Environment.GetEnvironmentVariable("TEST_MAILDIR"), "new")), Function(f) File.ReadAllText(f).Contains("POD Settings Access Error: POD Settings have Not been setup properly."))
        Finally
            CallService(oService, "OnStop")
            If blnMade Then
                Using cnMaster As New SqlConnection(Master)
                    cnMaster.Open()
                    Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Server).DetachDatabase(Db)
                End Using
                File.Delete(Path.Combine(Environment.GetEnvironmentVariable("TEST_SQLDATA"), Db & ".mdf"))
            End If
        End Try
    End Sub
End Class
