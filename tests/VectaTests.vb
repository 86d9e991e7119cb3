Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerVecta's export of the fourteen [Vecta.*] views of the Enterprise sample company (clDBOpts)
''' to CSV files and the FTP account myspace / Remote1 (TEST_FTPROOT), with mail into TEST_MAILDIR.
''' </summary>
Public Class VectaTests
    Private Const Key As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"
    Private Const Db As String = "paldbSampleEnterprise"
    Private Shared ReadOnly Master As String = "Database=master;Server=" & Environment.MachineName & ";User ID=sa;Password=Secret1;Pooling=FALSE"
    ''' <summary>The files and the views they come from.</summary>
    Private Shared ReadOnly Files As New Dictionary(Of String, String) From {
        {"Options", "VectaOptions"}, {"PeriodOptions", "VectaPeriodOptions"}, {"Company", "VectaCompany"}, {"Contact", "VectaContact"},
        {"Product", "VectaProduct"}, {"ProductGroup", "VectaProductGroup"}, {"VendorAnalysis", "VectaVendorAnalysis"}, {"SalesInvoice", "VectaInvoice"},
        {"Target", "VectaTarget"}, {"Order", "VectaOrder"}, {"Quote", "VectaQuote"}, {"Supplier", "VectaSupplier"},
        {"VendorTrans", "VectaVendorTrans"}, {"ProductVendor", "VectaProductVendor"}}
    Private Shared ReadOnly Local As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Obberen", "Vecta")
    Private Shared ReadOnly Import As String = Path.Combine(Environment.GetEnvironmentVariable("TEST_FTPROOT"), "Import")

    Private Shared Function Sql(ByVal strDatabase As String, ByVal strSql As String, ParamArray aobjValues() As Object) As Object
        Using cnSql As New SqlConnection(Master.Replace("Database=master", "Database=" & strDatabase))
            cnSql.Open()
            Dim cmdSql As New SqlCommand(strSql, cnSql)
            For i As Integer = 0 To aobjValues.Length - 1
                cmdSql.Parameters.AddWithValue("@p" & i, aobjValues(i))
            Next
            Return cmdSql.ExecuteScalar
        End Using
    End Function

    Private Shared Function MailsAbout(ByVal strText As String) As Integer
        Dim strFolder As String = Path.Combine(Environment.GetEnvironmentVariable("TEST_MAILDIR"), "new")
        Return Directory.GetFiles(strFolder).Count(Function(f) File.ReadAllText(f).Contains(strText))
    End Function

    ''' <summary>
    ''' The Enterprise sample with Vecta on and the FTP account in tblCoOpts, an invoice, a sales
    ''' order, a quote and a vendor transaction; the service's settings point Vecta at it; old
    ''' files under /Import.
    ''' </summary>
    Private Shared Function Company(ByVal strFtpPassword As String, ByVal strVectaInstance As String) As NorreLio.QuataRo.QuataRo
        If CInt(Sql("master", "SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = @p0", Db)) = 0 Then
            Using cnMaster As New SqlConnection(Master)
                cnMaster.Open()
                Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Enterprise).RestoreSampleDB()
            End Using
            Sql(Db, "INSERT INTO tblInvoiceDoc (strInvDocID, strCustName, dteJournalDate, decTotal) VALUES ('IN0001', 'Acme Traders', '2026-04-01 00:00:00.000', 28.75);" &
                "INSERT INTO tblInvoiceDocDT (strInvDocID, intLineNo, strPartNumber, decQty, decPriceEaExc) VALUES ('IN0001', 1, 'BOLT-10', 10, 2.5);" &
                "INSERT INTO tblOrderDoc (strOrdDocID, strCustName) VALUES ('SO0001', 'Acme Traders'), ('SQ0001', 'Acme Traders');" &
                "INSERT INTO tblOrderDocDT (strOrdDocID, intLineNo, strPartNumber, decQty) VALUES ('SO0001', 1, 'NUT-10', 5), ('SQ0001', 1, 'WASHER-10', 7), ('SQ0001', 2, 'BOLT-10', 1);" &
                "INSERT INTO tblVendTrans (lngVendTrID, strVendName, decInvAmount, intTransType, bitReversed) VALUES (1, 'Steel Supplies', 250, 1, 0)")
        End If
        ' Each upload is preceded by a delete of the old file, which fails where there is none.
        Directory.CreateDirectory(Import)
        For Each strFile As String In Files.Keys
            File.WriteAllText(Path.Combine(Import, strFile & ".csv"), "old")
        Next
        Dim oEnc As New clEncryption
        Sql(Db, "UPDATE tblCoOpts SET bitIsVectaRead = 1, strVectaFTPPath = @p0, strVectaFTPUserID = @p1, strVectaFTPPassword = @p2",
            oEnc.uEncryptString("127.0.0.1", Key), oEnc.uEncryptString("myspace", Key), oEnc.uEncryptString(strFtpPassword, Key))

        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        oSettings.VectaInstance = strVectaInstance
        oSettings.VectaDatabase = clSettingsServers.InstanceNamePlaceholder & "," & Db
        oSettings.VectaLastSync = Date.MinValue
        oSettings.ErrorReportOn = True
        oSettings.ErrorSMTP = "127.0.0.1"
        oSettings.ErrorFrom = "service@example.test"
        oSettings.ErrorTo = "admin@example.test"
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        GetType(NorreLio.QuataRo.QuataRo).GetMethod("OnStart", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oService, New Object() {New String() {}})
        Return oService
    End Function

    Private Shared Sub Tick(ByVal oService As NorreLio.QuataRo.QuataRo)
        GetType(NorreLio.QuataRo.QuataRo).GetMethod("TimerVecta_Elapsed", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oService, New Object() {Nothing, Nothing})
        GetType(NorreLio.QuataRo.QuataRo).GetMethod("OnStop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oService, Nothing)
    End Sub

    ''' <summary>The sample is left detached and its file removed, so DatabaseTests can make it again.</summary>
    Private Shared Sub DropCompany()
        Using cnMaster As New SqlConnection(Master)
            cnMaster.Open()
            Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Server).DetachDatabase(Db)
        End Using
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("TEST_SQLDATA"), Db & ".mdf"))
    End Sub

    <Fact>
    Public Sub Tick_WritesTheFourteenViewsAsCsv_AndReplacesThemUnderImport()
        Try
            Tick(Company("Remote1", clSettingsServers.InstanceNamePlaceholder))
            Assert.True(New clSettings().VectaLastSync > Date.Now.AddMinutes(-5))
            For Each kvFile As KeyValuePair(Of String, String) In Files
                Dim strLines() As String = File.ReadAllLines(Path.Combine(Local, kvFile.Key & ".csv"))
                Assert.Equal(1 + CInt(Sql(Db, "SELECT COUNT(*) FROM [dbo].[Vecta." & kvFile.Value & "]")), strLines.Length)
                Assert.Equal(File.ReadAllText(Path.Combine(Local, kvFile.Key & ".csv")), File.ReadAllText(Path.Combine(Import, kvFile.Key & ".csv")))
            Next
            Assert.Equal("Code,Description,Value", File.ReadAllLines(Path.Combine(Local, "Options.csv"))(0))
            Assert.Contains(File.ReadAllLines(Path.Combine(Local, "Quote.csv")), Function(l) l.StartsWith("SQ0001,2,"))
        Finally
            DropCompany()
        End Try
    End Sub

    <Fact>
    Public Sub Tick_WithAWrongFtpPasswordMailsTheUploadError_AndWithoutAnInstanceTheSettingsError()
        Dim dteFrom As Date = Date.Now.AddSeconds(-1)
        Try
            Directory.CreateDirectory(Local)
            File.Delete(Path.Combine(Local, "ProductVendor.csv"))
            Tick(Company("Wrong1", clSettingsServers.InstanceNamePlaceholder))
            Assert.True(File.Exists(Path.Combine(Local, "ProductVendor.csv")))
            Assert.Equal("old", File.ReadAllText(Path.Combine(Import, "ProductVendor.csv")))
            Assert.True(MailsAbout("Error uploading Vecta Sync Product Vendor File to Vecta FTP site.") > 0)

            File.Delete(Path.Combine(Local, "ProductVendor.csv"))
            Tick(Company("Remote1", ""))
            Assert.False(File.Exists(Path.Combine(Local, "ProductVendor.csv")))
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message = "Vecta Sync Settings Access Error: Vecta Sync Settings have not been setup properly.")
            End Using
            Assert.True(MailsAbout("Vecta Sync Settings Access Error: Vecta Sync Settings have not been setup properly.") > 0)
        Finally
            DropCompany()
        End Try
    End Sub
End Class
