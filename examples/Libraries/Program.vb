' Example caller of the two libraries, as the accounting program uses them: 002 clDBOpts (new
' companies, the ledger template, backup, copy, the cross to Enterprise) and 007 clGlobalSet,
' clServerSet and clUserSet. It prints what each call left behind.
' Usage: Libraries.exe [SA-PASSWORD]   (SQL Server under this machine's name, login sa, default Secret1)
Imports System.Data.SqlClient
Imports System.IO
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.Obberen.Common.Settings

Module Program
    Private strConnect As String

    Sub Main(ByVal args() As String)
        ' The string ends in "Database=" so Open can append a database name to it; with no
        ' argument the sa password is Secret1. With pooling off, disposing a connection ends its
        ' server session, so no idle connection stays on a company database between steps.
        strConnect = "Server=" & Environment.MachineName & ";User ID=sa;Password=" & If(args.Length > 0, args(0), "Secret1") & ";Pooling=False;Database="

        ' 002: new companies on a master connection.
        Using cnMaster As SqlConnection = Open("master")
            ' The three companies are created on one master connection before anything opens
            ' paldbAcme, paldbGlobex or paldbInitech, so these calls must come first. Acme and
            ' Initech are Business companies and Globex is an Enterprise one.
            Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Business).NewDB("Acme")
            Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Enterprise).NewDB("Globex")
            Call New clDBOpts(cnMaster, clDBOpts.ObberenApplication.Business).NewDB("Initech")
        End Using
        ' Show opens its own connections, so it runs after the master connection is disposed.
        Show("NewDB(""Acme""), Business", "paldbAcme")

        Using cnAcme As SqlConnection = Open("paldbAcme")
            Dim oAcme As New clDBOpts(cnAcme, clDBOpts.ObberenApplication.Business)
            oAcme.InsertGLTemplate()
            Show("InsertGLTemplate()", "paldbAcme")
            Try
                ' A second template insert into the same company is expected to raise
                ' ArgumentException, which is printed. Any other exception type is not caught and
                ' ends the program.
                oAcme.InsertGLTemplate()
            Catch ex As ArgumentException
                Console.WriteLine("InsertGLTemplate() again: " & ex.Message)
            End Try
            Dim strBackup As String = Path.Combine(Path.GetTempPath, "paldbAcme.bak")
            ' The backup goes to the user's temp folder, and its size is read back from the file
            ' afterwards.
            oAcme.BackupCurrent(strBackup)
            Console.WriteLine("BackupCurrent(" & strBackup & "): " & New FileInfo(strBackup).Length & " bytes")
            ' The copy is made while cnAcme is still open on the source, and Show then inspects
            ' paldbAcme2.
            oAcme.CopyDB("Acme2")
        End Using
        Show("CopyDB(""Acme2"")", "paldbAcme2")

        Using cnGlobex As SqlConnection = Open("paldbGlobex")
            ' The Enterprise company gets the basic template with "USD" passed as its argument,
            ' where Acme used the overload without one.
            Call New clDBOpts(cnGlobex, clDBOpts.ObberenApplication.Enterprise).InsertGLTemplate("USD")
        End Using
        Show("NewDB(""Globex""), Enterprise, InsertGLTemplate(""USD"")", "paldbGlobex")

        Using cnInitech As SqlConnection = Open("paldbInitech")
            Call New clDBOpts(cnInitech, clDBOpts.ObberenApplication.Business).InsertExtendedGLTemplate()
            ' A second clDBOpts, set to Enterprise, works on the same Initech connection. The
            ' three cross steps run in this order: the upgrade, then the tables, then the
            ' relationships.
            Dim oCross As New clDBOpts(cnInitech, clDBOpts.ObberenApplication.Enterprise)
            oCross.UpgradeDBforEnterpriseCross()
            oCross.UpgradeDBEnterpriseCross1Tables()
            oCross.UpgradeDBEnterpriseCross2Relationships()
        End Using
        Show("NewDB(""Initech""), Business, InsertExtendedGLTemplate(), crossed to Enterprise", "paldbInitech")
        ' Counts the columns of tables named tbl…, so the crossed Initech can be set beside
        ' Globex, which was created as Enterprise.
        Const Columns As String = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME LIKE 'tbl%'"
        Console.WriteLine("  table columns: " & Scalar("paldbInitech", Columns) & " (Enterprise NewDB: " & Scalar("paldbGlobex", Columns) & "); Vecta views: " &
                          Scalar("paldbInitech", "SELECT COUNT(DISTINCT TABLE_NAME) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME LIKE 'Vecta.%'") & "; terms: " & List("paldbInitech", "SELECT strTerm FROM tblTerms"))

        ' 007: the settings files under the application-data folder.
        Dim strFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"
        Dim oGlobal As New clGlobalSet(clGlobalSet.ObberenApplication.Business2023)
        oGlobal.LastUsedDatabase = "paldbAcme"
        oGlobal.LastUsedUserName = "jane"
        ' After the save, a fresh instance is built so that the values printed are the ones read
        ' back from the file, not the ones still held in memory.
        oGlobal.SaveSettings()
        oGlobal = New clGlobalSet(clGlobalSet.ObberenApplication.Business2023)
        Console.WriteLine("clGlobalSet read back: LastUsedDatabase=" & oGlobal.LastUsedDatabase & ", LastUsedUserName=" & oGlobal.LastUsedUserName)

        Dim oServers As New clServerSet(clServerSet.ObberenApplication.Business2023)
        ' Any Main or Branch entry is removed first, so a rerun starts from the same two entries
        ' whatever an earlier run left.
        For Each strName As String In {"Main", "Branch"}
            If oServers.Contains(strName) Then oServers.Remove(strName)
        Next
        oServers.Add(New clServerSetDT With {.ServerName = "Main", .ServerLocation = Environment.MachineName, .UserName = "sa", .Password = "Main-Secret", .ActiveServer = True})
        ' Branch sets Port 1500, which PortString adds after the location in the line printed
        ' below; Main sets no port.
        oServers.Add(New clServerSetDT With {.ServerName = "Branch", .ServerLocation = Environment.MachineName & "\BRANCH", .UserName = "clerk", .Password = "Branch-Secret", .Port = 1500})
        oServers.SaveSettings()
        oServers = New clServerSet(clServerSet.ObberenApplication.Business2023)
        ' The raw file is read to check whether each password appears in it verbatim.
        Dim strFile As String = File.ReadAllText(strFolder & "BusServSet23.xml")
        For Each strName As String In {"Main", "Branch"}
            Console.WriteLine("clServerSet read back: " & strName & " at " & oServers(strName).ServerLocation & oServers(strName).PortString & ", user " & oServers(strName).UserName &
                              ", password " & oServers(strName).Password & If(strFile.Contains(oServers(strName).Password), " (plain in the file)", " (encrypted in the file)"))
        Next
        ' Main is the only entry added with ActiveServer True.
        Console.WriteLine("clServerSet active server: " & oServers.ActiveServer.ServerName)

        ' 007: a user's settings in the company database (tblUsersSets).
        Using cnAcme As SqlConnection = Open("paldbAcme")
            ' True selects the default user's settings; the three-argument form below selects the
            ' settings of the named user "jane".
            Dim oDefault As New clUserSet(cnAcme, True)
            oDefault.DaysCustStat = 45
            oDefault.PickTicketLoc = "MAIN"
            oDefault.SaveSettingsOnAppClose()
            Dim oJane As New clUserSet(cnAcme, False, "jane")
            oJane.DaysCustStat = 60
            oJane.PickTicketLoc = "WAREHOUSE"
            oJane.SaveSettingsOnAppClose()
            oDefault = New clUserSet(cnAcme, True)
            oJane = New clUserSet(cnAcme, False, "jane")
            Console.WriteLine("clUserSet read back: default user DaysCustStat=" & oDefault.DaysCustStat & ", PickTicketLoc=" & oDefault.PickTicketLoc &
                              "; jane DaysCustStat=" & oJane.DaysCustStat & ", PickTicketLoc=" & oJane.PickTicketLoc)
            ' Default-user rows are the ones whose strUserName is NULL.
            Console.WriteLine("  tblUsersSets: " & Scalar("paldbAcme", "SELECT COUNT(*) FROM tblUsersSets WHERE strUserName IS NULL") & " default rows, " &
                              Scalar("paldbAcme", "SELECT COUNT(*) FROM tblUsersSets WHERE strUserName = 'jane'") & " rows of jane")
            Try
                ' Passing False with no user name is expected to raise ArgumentException.
                Dim oNoName As New clUserSet(cnAcme, False)
            Catch ex As ArgumentException
                Console.WriteLine("clUserSet without default user or name: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>The company's tables, version row (version/year/edition), accounts, currencies and deposit-slip denominations.</summary>
    Private Sub Show(ByVal strCall As String, ByVal strDatabase As String)
        Console.WriteLine(strCall & ": " & strDatabase & " has " & Scalar(strDatabase, "SELECT COUNT(*) FROM sys.tables WHERE name LIKE 'tbl%'") & " tables; tblVersion " &
                          List(strDatabase, "SELECT intVersion, intYear, intDBVersion FROM tblVersion"))
        Console.WriteLine("  " & Scalar(strDatabase, "SELECT COUNT(*) FROM tblAccounts") & " accounts (" & Scalar(strDatabase, "SELECT COUNT(*) FROM tblAccounts WHERE bitIsLinkedAccount = 1") &
                          " linked); currencies: " & List(strDatabase, "SELECT strCurrency FROM tblCurrency") & "; home: " & List(strDatabase, "SELECT strCurrency FROM tblCurrency WHERE bitHome = 1") &
                          "; deposit slip: " & Scalar(strDatabase, "SELECT COUNT(*) FROM tblDepositSlipDenom") & " denominations")
    End Sub

    ''' <summary>
    ''' The connection comes back open, and the caller owns it and must dispose it, as every caller
    ''' here does with Using.
    ''' </summary>
    Private Function Open(ByVal strDatabase As String) As SqlConnection
        Dim cn As New SqlConnection(strConnect & strDatabase)
        cn.Open()
        Return cn
    End Function

    ''' <summary>
    ''' Each query opens and closes its own connection. ExecuteScalar gives the first column of the
    ''' first row; when there are no rows it gives Nothing, which prints as empty text.
    ''' </summary>
    Private Function Scalar(ByVal strDatabase As String, ByVal strSql As String) As Object
        Using cn As SqlConnection = Open(strDatabase)
            Return New SqlCommand(strSql, cn).ExecuteScalar
        End Using
    End Function

    Private Function List(ByVal strDatabase As String, ByVal strSql As String) As String
        Dim lstValues As New List(Of String)
        Using cn As SqlConnection = Open(strDatabase)
            Using rdr As SqlDataReader = New SqlCommand(strSql, cn).ExecuteReader
                While rdr.Read
                    ' The fields of a row are joined with "/", so values 3, 7 and 1 become
                    ' "3/7/1". A NULL field is DBNull, whose ToString gives an empty string.
                    lstValues.Add(String.Join("/", Enumerable.Range(0, rdr.FieldCount).Select(Function(i) rdr(i).ToString)))
                End While
            End Using
        End Using
        ' Rows are joined with ", ", and "-" stands for a query that returns no rows.
        Return If(lstValues.Count = 0, "-", String.Join(", ", lstValues))
    End Function
End Module
