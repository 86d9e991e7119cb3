Imports System.IO
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerPOD's import: every file of the POD folder into the Enterprise sample's tblDocuments through
''' prImportPODViaService (a table-valued parameter), on the SQL Server stand-in.
''' </summary>
Public Class PODTests
    Private Const Db As String = "paldbSampleEnterprise"

    <Fact>
    Public Sub Tick_StoresEveryFileWithItsDocumentNumberOnce_AndAnEmptyDatabaseSettingIsReported()
        ' The sample as the controller's "Enterprise" entry makes it; one DatabaseTests made is used
        ' as it is, one made here is removed again, as DatabaseTests makes it anew.
        Dim blnMade As Boolean = MakeSample(clDBOpts.ObberenApplication.Enterprise)
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "pod" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        Dim dteModified As New Date(2026, 11, 2, 10, 15, 30)
        For Each strName As String In {"INV12345-1.pdf", "AB-1.png", "SO100.pdf"}
            File.WriteAllBytes(Path.Combine(strFolder, strName), Enumerable.Range(0, strName.Length * 100).Select(Function(i) CByte(i Mod 256)).ToArray)
            File.SetLastWriteTime(Path.Combine(strFolder, strName), dteModified)
        Next
        Dim oSettings As clSettings = NewSettings(True)
        oSettings.ImportPODOn = True
        oSettings.PODInstance = clSettingsServers.InstanceNamePlaceholder
        oSettings.PODDatabase = Db
        oSettings.PODFolderPath = strFolder
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Host(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Dim strCount As String = "SELECT COUNT(*) FROM tblDocuments WHERE strFileName LIKE '" & strFolder & "%'"
            Assert.Equal(3, CInt(Sql(Db, strCount)))
            Dim strWhere As String = " FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "INV12345-1.pdf") & "'"
            Assert.Equal("INV12345", CStr(Sql(Db, "SELECT strDocumentNumber" & strWhere)))
            Assert.Equal(File.ReadAllBytes(Path.Combine(strFolder, "INV12345-1.pdf")), CType(Sql(Db, "SELECT varFile" & strWhere), Byte()))
            Assert.Equal(1400, CLng(Sql(Db, "SELECT intSize" & strWhere)))
            Assert.Equal(dteModified, CDate(Sql(Db, "SELECT dteModified" & strWhere)))
            Assert.Equal(".pdf", CStr(Sql(Db, "SELECT strExtension" & strWhere)))
            Assert.Equal("POD", CStr(Sql(Db, "SELECT strType" & strWhere)))
            Assert.Equal("AB-1", CStr(Sql(Db, "SELECT strDocumentNumber FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "AB-1.png") & "'")))
            Assert.Equal("SO100", CStr(Sql(Db, "SELECT strDocumentNumber FROM tblDocuments WHERE strFileName = '" & Path.Combine(strFolder, "SO100.pdf") & "'")))

            ' The files stay in the folder: the next tick stores none of them again, a file added later once.
            Host(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Assert.Equal(3, CInt(Sql(Db, strCount)))
            File.WriteAllBytes(Path.Combine(strFolder, "SO101.pdf"), New Byte() {1, 2, 3})
            Host(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Assert.Equal(4, CInt(Sql(Db, strCount)))

            ' An empty database setting: the code's settings error, logged and mailed.
            oSettings.PODDatabase = ""
            oSettings.SaveSettings()
            Dim dteFrom As Date = Date.Now.AddSeconds(-1)
            Host(oService, "TimerPOD_Elapsed", Nothing, Nothing)
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message = "POD Settings Access Error: POD Settings have Not been setup properly.")
            End Using
            Assert.NotEmpty(Mails("POD Settings Access Error: POD Settings have Not been setup properly."))
        Finally
            Host(oService, "OnStop")
            If blnMade Then DropDatabase(Db)
        End Try
    End Sub
End Class
