Imports System.IO
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerVecta's export of the fourteen [Vecta.*] views of the Enterprise sample company (clDBOpts)
''' to CSV files and the FTP account myspace / Remote1 (TEST_FTPROOT), with mail into TEST_MAILDIR.
''' </summary>
Public Class VectaTests
    ''' <summary>
    ''' MakeSample checks for "paldbSample" followed by the application's name, so this is the
    ''' database it restores for Enterprise.
    ''' </summary>
    Private Const Db As String = "paldbSampleEnterprise"
    ''' <summary>The files and the views they come from.</summary>
    Private Shared ReadOnly Files As New Dictionary(Of String, String) From {
        {"Options", "VectaOptions"}, {"PeriodOptions", "VectaPeriodOptions"}, {"Company", "VectaCompany"}, {"Contact", "VectaContact"},
        {"Product", "VectaProduct"}, {"ProductGroup", "VectaProductGroup"}, {"VendorAnalysis", "VectaVendorAnalysis"}, {"SalesInvoice", "VectaInvoice"},
        {"Target", "VectaTarget"}, {"Order", "VectaOrder"}, {"Quote", "VectaQuote"}, {"Supplier", "VectaSupplier"},
        {"VendorTrans", "VectaVendorTrans"}, {"ProductVendor", "VectaProductVendor"}}
    ''' <summary>
    ''' CSV files are written here under the roaming application data of the account running the
    ''' tests. Each one is compared with its uploaded copy.
    ''' </summary>
    Private Shared ReadOnly Local As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Obberen", "Vecta")
    ''' <summary>
    ''' This is the folder that uploads land in under the FTP root. Company empties it before every
    ''' run.
    ''' </summary>
    Private Shared ReadOnly Import As String = Path.Combine(Environment.GetEnvironmentVariable("TEST_FTPROOT"), "Import")

    ''' <summary>
    ''' The Enterprise sample with Vecta on and the FTP account in tblCoOpts, an invoice, a sales
    ''' order, a quote and a vendor transaction; the service's settings point Vecta at it and switch
    ''' it on; /Import empty.
    ''' </summary>
    Private Shared Function Company(ByVal strFtpPassword As String, ByVal strVectaInstance As String) As NorreLio.QuataRo.QuataRo
        If MakeSample(clDBOpts.ObberenApplication.Enterprise) Then
            Sql(Db, "INSERT INTO tblInvoiceDoc (strInvDocID, strCustName, dteJournalDate, decTotal) VALUES ('IN0001', 'Acme Traders', '2026-04-01 00:00:00.000', 28.75);" &
                "INSERT INTO tblInvoiceDocDT (strInvDocID, intLineNo, strPartNumber, decQty, decPriceEaExc) VALUES ('IN0001', 1, 'BOLT-10', 10, 2.5);" &
                "INSERT INTO tblOrderDoc (strOrdDocID, strCustName) VALUES ('SO0001', 'Acme Traders'), ('SQ0001', 'Acme Traders');" &
                "INSERT INTO tblOrderDocDT (strOrdDocID, intLineNo, strPartNumber, decQty) VALUES ('SO0001', 1, 'NUT-10', 5), ('SQ0001', 1, 'WASHER-10', 7), ('SQ0001', 2, 'BOLT-10', 1);" &
                "INSERT INTO tblVendTrans (lngVendTrID, strVendName, decInvAmount, intTransType, bitReversed) VALUES (1, 'Steel Supplies', 250, 1, 0)")
        End If
        ' Deleting and recreating the folder leaves it empty. A file found there afterwards can
        ' only come from the tick that follows.
        If Directory.Exists(Import) Then Directory.Delete(Import, True)
        Directory.CreateDirectory(Import)
        Dim oEnc As New clEncryption
        ' Host, user and password are stored encrypted with the shared Key. The UPDATE has no
        ' WHERE clause, so it sets every row of tblCoOpts.
        Sql(Db, "UPDATE tblCoOpts SET bitIsVectaRead = 1, strVectaFTPPath = @p0, strVectaFTPUserID = @p1, strVectaFTPPassword = @p2",
            oEnc.uEncryptString("127.0.0.1", Key), oEnc.uEncryptString("myspace", Key), oEnc.uEncryptString(strFtpPassword, Key))

        ' NewSettings(True) sends error mails to the loopback SMTP server, whose messages Mails
        ' reads.
        Dim oSettings As clSettings = NewSettings(True)
        oSettings.VectaSyncOn = True
        oSettings.VectaInstance = strVectaInstance
        ' An entry is "instance,database". Entries are joined by "$$", as in "OTHER,paldbOther$$"
        ' followed by this server's entry.
        oSettings.VectaDatabase = clSettingsServers.InstanceNamePlaceholder & "," & Db
        ' With MinValue stored, a VectaLastSync within the last five minutes can only have been
        ' written by the tick.
        oSettings.VectaLastSync = Date.MinValue
        ' A new clSettings reads back what is saved here, as the test's own checks show, so the
        ' service sees these values too.
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        ' Invoke takes an array of arguments, so OnStart's one string array parameter is wrapped
        ' in an Object array.
        Host(oService, "OnStart", New Object() {New String() {}})
        Return oService
    End Function

    Private Shared Sub Tick(ByVal oService As NorreLio.QuataRo.QuataRo)
        ' The handler runs once directly, with Nothing as sender and event arguments, instead of
        ' waiting for the timer. OnStop then ends each service after that single run.
        Host(oService, "TimerVecta_Elapsed", Nothing, Nothing)
        Host(oService, "OnStop")
    End Sub

    <Fact>
    Public Sub Tick_WritesTheFourteenViewsAsCsv_AndUploadsThemToAnEmptyImport()
        Try
            ' A sample another class left lacks the rows Company adds to one it makes.
            If Exists(Db) Then DropDatabase(Db)
            Tick(Company("Remote1", clSettingsServers.InstanceNamePlaceholder))
            Assert.True(New clSettings().VectaLastSync > Date.Now.AddMinutes(-5))
            For Each kvFile As KeyValuePair(Of String, String) In Files
                Dim strLines() As String = File.ReadAllLines(Path.Combine(Local, kvFile.Key & ".csv"))
                ' Each CSV has a header line plus one line per view row, so a view with 3 rows
                ' gives 4 lines.
                Assert.Equal(1 + CInt(Sql(Db, "SELECT COUNT(*) FROM [dbo].[Vecta." & kvFile.Value & "]")), strLines.Length)
                ' The uploaded file must match the local one exactly.
                Assert.Equal(File.ReadAllText(Path.Combine(Local, kvFile.Key & ".csv")), File.ReadAllText(Path.Combine(Import, kvFile.Key & ".csv")))
            Next
            Assert.Equal("Code,Description,Value", File.ReadAllLines(Path.Combine(Local, "Options.csv"))(0))
            Assert.Contains(File.ReadAllLines(Path.Combine(Local, "Quote.csv")), Function(l) l.StartsWith("SQ0001,2,"))

            ' An entry for another server before this server's, and a value holding a comma.
            Sql(Db, "UPDATE tblCompany SET strName = 'Acme, Ltd'")
            ' The service starts with the saved single-entry value. The two-entry value is saved
            ' only after that, so the tick must read the settings it finds at tick time and skip
            ' the OTHER entry.
            Dim oService As NorreLio.QuataRo.QuataRo = Company("Remote1", clSettingsServers.InstanceNamePlaceholder)
            Dim oSettings As New clSettings With {.VectaDatabase = "OTHER,paldbOther$$" & clSettingsServers.InstanceNamePlaceholder & "," & Db}
            oSettings.SaveSettings()
            ' Removing Options.csv means that its presence afterwards proves the second tick wrote
            ' it.
            File.Delete(Path.Combine(Local, "Options.csv"))
            Tick(oService)
            ' A value holding a comma is quoted, so the line still splits into three fields.
            Assert.Contains("CompanyName,Company Name,""Acme, Ltd""", File.ReadAllLines(Path.Combine(Local, "Options.csv")))
        Finally
            ' Dropping the database here means the next test restores a fresh sample with its rows
            ' added.
            DropDatabase(Db)
        End Try
    End Sub

    <Fact>
    Public Sub Tick_WithAWrongFtpPasswordMailsTheUploadError_WithoutAnInstanceTheSettingsError_AndSwitchedOffDoesNothing()
        ' Starting one second early keeps an entry written in the same second from being missed by
        ' the TimeWritten check.
        Dim dteFrom As Date = Date.Now.AddSeconds(-1)
        Try
            ' File.Delete throws when the folder is missing but not when only the file is missing,
            ' so the folder is created first.
            Directory.CreateDirectory(Local)
            File.Delete(Path.Combine(Local, "ProductVendor.csv"))
            ' With the wrong password, the export still writes locally and only the upload fails,
            ' which sends a mail.
            Tick(Company("Wrong1", clSettingsServers.InstanceNamePlaceholder))
            Assert.True(File.Exists(Path.Combine(Local, "ProductVendor.csv")))
            Assert.False(File.Exists(Path.Combine(Import, "ProductVendor.csv")))
            Assert.NotEmpty(Mails("Error uploading Vecta Sync Product Vendor File to Vecta FTP site."))

            File.Delete(Path.Combine(Local, "ProductVendor.csv"))
            ' With no instance set, nothing is exported, and the settings error is written to the
            ' Application log and mailed.
            Tick(Company("Remote1", ""))
            Assert.False(File.Exists(Path.Combine(Local, "ProductVendor.csv")))
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message = "Vecta Sync Settings Access Error: Vecta Sync Settings have not been setup properly.")
            End Using
            Assert.NotEmpty(Mails("Vecta Sync Settings Access Error: Vecta Sync Settings have not been setup properly."))

            ' The Settings form's Vecta box off: the tick exports nothing.
            Dim oService As NorreLio.QuataRo.QuataRo = Company("Remote1", clSettingsServers.InstanceNamePlaceholder)
            ' This is saved after OnStart, so the tick's check of the saved switch is what stops
            ' the export.
            Dim oSettings As New clSettings With {.VectaSyncOn = False}
            oSettings.SaveSettings()
            Tick(oService)
            Assert.False(File.Exists(Path.Combine(Local, "ProductVendor.csv")))

            ' A sync that throws (this server's entry without its database) leaves the timer on.
            oService = Company("Remote1", clSettingsServers.InstanceNamePlaceholder)
            ' The entry names the instance without a database, which makes the sync throw.
            oSettings = New clSettings With {.VectaDatabase = clSettingsServers.InstanceNamePlaceholder}
            oSettings.SaveSettings()
            Host(oService, "TimerVecta_Elapsed", Nothing, Nothing)
            ' The timer must stay enabled after the failure, so later ticks still run.
            Assert.True(CType(oService.GetType.GetProperty("TimerVecta", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(oService), Timers.Timer).Enabled)
            Host(oService, "OnStop")
        Finally
            ' The database is dropped even when an assertion fails, so other classes restore it
            ' from scratch.
            DropDatabase(Db)
        End Try
    End Sub
End Class
