' Reads a fixed series of tables from SQL Server databases and passes each one, as an in-memory
' DataTable, to ExportDataTableToCSV under a per-user folder. VectaSync first checks two settings.
' It then splits the VectaDatabase setting into instance,database entries and, for every server
' enumerated from the settings object, opens a connection only for entries whose instance matches
' that server. On each connection it reads one row from tblCoOpts, and only when its
' bitIsVectaRead flag is true does it run one SELECT * after another, closing each reader before
' the next command. Failures in the guarded steps are logged, e-mailed under one subject and end
' the method.
Imports System.IO
Imports System.Management
Imports System.ServiceProcess
Imports System.Security.Cryptography

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no parameters and returns nothing. Its inputs come from a fresh clSettings instance
    ''' and from members of the form such as WriteLogEntry, SendEmail, ExportDataTableToCSV, oEnc
    ''' and Ownership2017. Every error path logs, sends one e-mail and leaves with Exit Sub. One
    ''' failure therefore stops all remaining entries and servers, not just the pass that failed. A
    ''' caller cannot tell from the return whether anything was exported; only the log and e-mails
    ''' show it.
    ''' </summary>
    Private Sub VectaSync()

        ' One subject shared by all three error e-mails below. Every failure notice from this
        ' method arrives under the same subject, and only the body text tells a settings failure
        ' apart from a connection, query or export failure.
        Dim strEmailSubject As String = "Obberen Vecta Synchronization Notification"
        ' This one settings object serves three roles. Its VectaInstance and VectaDatabase are
        ' checked first, it is enumerated by the For Each below to supply clSettingsServers
        ' entries, and its VectaTimeOut is read again before every query. A change to any of those
        ' members affects several places at once.
        Dim cSettings As New NorreLio.QuataRo.Common.clSettings

        ' The Try covers both the property reads and the Throw, so an exception raised while
        ' reading VectaInstance or VectaDatabase reaches the same Catch as the explicit Throw.
        ' Visual Basic's Or evaluates both operands, so both properties are read even when the
        ' first is already empty.
        Try
            ' ## CHECK IF SETTINGS HAVE BEEN CONFIGURED
            If cSettings.VectaInstance = "" Or cSettings.VectaDatabase = "" Then
                ' The Throw only carries control to the Catch just below; this exception never
                ' leaves the method. In Visual Basic a Nothing string compares equal to "", so an
                ' unset property fails this test just as an empty one does. A value made only of
                ' spaces passes here and is handled later by Trim and the instance comparison.
                Throw New Exception("Vecta Sync Settings have not been setup properly.")
            End If
        Catch ex As Exception
            ' The fixed prefix shows in the event log which stage failed. ex.Message holds either
            ' the text thrown above or the message of whatever exception the property reads
            ' raised.
            WriteLogEntry("Vecta Sync Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            ' The e-mail body repeats the log text word for word, so the event log entry and the
            ' notification for one failure can be matched to each other.
            SendEmail("Vecta Sync Settings Access Error: " & ex.Message, strEmailSubject)
            ' Leaving here means no server is enumerated and no connection is attempted. The
            ' settings must be corrected before a later call can do any work.
            Exit Sub
        End Try

        ' This is declared outside both loops but cleared at the start of each entry. It is set
        ' only when an entry's instance name matches the current server.
        Dim strVectaConnectString As String = ""

        'Step 1: Connect to vecta database
        For Each oServer As NorreLio.QuataRo.Common.clSettingsServers In cSettings

            ' VectaDatabase holds entries separated by "$$", each in the form instance,database.
            ' For example, "InstA,DbA $$ InstB,DbB" gives the two entries "InstA,DbA " and "
            ' InstB,DbB", which are trimmed below. StringSplitOptions.None keeps empty pieces, so
            ' a trailing "$$" yields one more, empty entry. That entry is skipped unless it
            ' matches the current server.
            Dim strVectaDatabase() As String = cSettings.VectaDatabase.Split(New String() {"$$"}, StringSplitOptions.None)

            ' The body runs once per entry for every server, so 2 servers and 3 entries give 6
            ' passes, and each matching pass opens its own connection. The settings check above guarantees
            ' at least one entry.
            For i As Integer = 0 To strVectaDatabase.Count - 1

                ' Splitting on ',' turns a trimmed entry such as "InstA,DbA" into "InstA" at index
                ' 0 and "DbA" at index 1. Further commas produce extra pieces that are never read,
                ' so "InstA,DbA,X" still yields "DbA". Both pieces are trimmed again where they
                ' are used, so "InstA , DbA" also gives "InstA" and "DbA".
                Dim strVectaBits() As String = strVectaDatabase(i).Trim.Split(CChar(","))

                ' Reset on every entry so a connection string built for an earlier matching entry
                ' is not carried into a later pass. Together with the Continue For below, the
                ' string can be non-empty only on a pass whose entry matched this server.
                strVectaConnectString = ""

                ' StrComp with CompareMethod.Text ignores case, so the entry "insta,DbA" still
                ' matches a server whose InstanceNameFormatted is "InstA". Any other difference,
                ' including spaces inside the name, gives a non-zero result and a non-match. Only
                ' the instance half decides the match; the database half plays no part until the
                ' next line.
                If StrComp(strVectaBits(0).Trim, oServer.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                    ' Only the database half of the entry is passed; the server object builds the
                    ' rest of the connection string. The piece at index 1 is read only on this
                    ' matching branch, so a non-matching entry never needs a comma to get through
                    ' the loop.
                    strVectaConnectString = oServer.ReturnVectaConnectString(strVectaBits(1).Trim)
                Else
                    ' This entry belongs to another server, so it is skipped for this one.
                    Continue For
                End If

                ' Declared without a value and assigned only after the emptiness check. The
                ' Finally further down belongs to a Try that starts after the assignment, so it
                ' always sees a constructed connection.
                Dim oVectaConnection As SqlClient.SqlConnection

                ' An empty string here means the matching entry produced no connection string,
                ' because non-matching entries are skipped above. The Throw routes that case into the same
                ' log-and-e-mail path as the settings check above.
                Try
                    ' ## CHECK IF SETTINGS HAVE BEEN CONFIGURED
                    If strVectaConnectString = "" Then
                        Throw New Exception("Vecta Sync Settings have not been setup properly.")
                    End If
                Catch ex As Exception
                    ' Uses the same prefix and subject as the first settings check, so an empty
                    ' result from ReturnVectaConnectString is reported exactly like missing
                    ' settings.
                    WriteLogEntry("Vecta Sync Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Vecta Sync Settings Access Error: " & ex.Message, strEmailSubject)
                    ' This Exit Sub abandons the remaining entries for this server and every
                    ' server not yet visited, not only the current entry.
                    Exit Sub
                End Try

                ' A new SqlConnection is created on every matching pass. Two entries that match
                ' the same server, such as "InstA,DbA" and "InstA,DbB", give two separate
                ' connections, opened and closed one after the other.
                oVectaConnection = New SqlClient.SqlConnection(strVectaConnectString)

                ' Everything from opening the connection to the last export sits inside this one
                ' Try. A failure in any query, conversion or export ends the run through the Catch
                ' below, and the Finally still closes the connection.
                Try

                    ' ## OPEN CONNECTION TO VECTA DATABASE
                    If oVectaConnection.State = ConnectionState.Closed Then
                        oVectaConnection.Open()
                    End If

                    ' These defaults are replaced from the first row of tblCoOpts before they are
                    ' used. If reading that row fails, control jumps to the Catch and the defaults
                    ' are never looked at.
                    Dim bIsVectaRead As Boolean = False
                    Dim strVectaFTPPath As String = ""
                    Dim strVectaFTPUserID As String = ""
                    Dim strVectaFTPPassword As String = ""

                    ' ## GET FTP DETAILS FROM TBLCOOPTS TABLE
                    Dim oVectaFTPCmd As New SqlClient.SqlCommand("SELECT bitIsVectaRead, strVectaFTPPath, strVectaFTPUserID, strVectaFTPPassword FROM tblCoOpts", oVectaConnection)
                    ' The Using disposes the reader even when a column read throws. This matters
                    ' because a SqlConnection without multiple active result sets cannot start
                    ' another command while a reader on it is still open.
                    Using oVectaFTpDR As SqlClient.SqlDataReader = oVectaFTPCmd.ExecuteReader
                        ' When tblCoOpts is empty, Read returns False and the first column access
                        ' below throws InvalidOperationException. That exception reaches the outer
                        ' Catch and is reported as a synchronization failure.
                        oVectaFTpDR.Read()

                        ' CBool accepts the bit column's Boolean directly. A NULL arrives as
                        ' DBNull, which CBool cannot convert, so it raises InvalidCastException
                        ' and ends the run through the outer Catch.
                        bIsVectaRead = CBool(oVectaFTpDR("bitIsVectaRead"))
                        ' Each FTP value is stored encrypted and passed to oEnc.uDecryptString
                        ' with Ownership2017 as the second argument. CStr of a DBNull throws
                        ' InvalidCastException, so a NULL in any of the three columns ends the run
                        ' before anything is exported.
                        strVectaFTPPath = oEnc.uDecryptString(CStr(oVectaFTpDR("strVectaFTPPath")), Ownership2017)
                        strVectaFTPUserID = oEnc.uDecryptString(CStr(oVectaFTpDR("strVectaFTPUserID")), Ownership2017)
                        strVectaFTPPassword = oEnc.uDecryptString(CStr(oVectaFTpDR("strVectaFTPPassword")), Ownership2017)

                        ' Both this Close and the Dispose at End Using release the result set.
                        ' From here on the connection is free for the next command.
                        oVectaFTpDR.Close()

                    End Using

                    ' When the flag is False nothing more happens for this entry: no folder is
                    ' made, no query runs and no file is written. The Finally closes the
                    ' connection and the loop moves to the next entry without logging anything.
                    If bIsVectaRead = True Then

                        ' The client is built from the three decrypted values in the order path,
                        ' user ID, password. It is constructed before the folder is prepared, so
                        ' an exception from its constructor stops the run before any table query.
                        Dim oVectaFTP As Utilities.FTP.FTPclient = New Utilities.FTP.FTPclient(strVectaFTPPath, strVectaFTPUserID, strVectaFTPPassword)

                        ' ApplicationData resolves for the account running the process, so the
                        ' folder follows that account's profile. The trailing backslash lets each
                        ' file name below be appended by plain concatenation, giving the folder
                        ' path followed directly by Options.csv.
                        Dim strVectaTempDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\Vecta\"
                        ' CreateDirectory also returns without error when the folder already
                        ' exists. A creation failure, such as denied access, throws and goes to
                        ' the outer Catch before any table is read.
                        If System.IO.Directory.Exists(strVectaTempDirectory) = False Then
                            ' CreateDirectory also creates the Obberen parent folder when it is
                            ' missing.
                            System.IO.Directory.CreateDirectory(strVectaTempDirectory)
                        End If

                        ' The same file names are built on every pass. When several entries match
                        ' servers, each pass targets the same paths in the same folder.
                        Dim strVectaFileName As String = strVectaTempDirectory & "Options.csv"
                        ' Every column of this table, like most columns in the tables that follow,
                        ' is typed String. Assigning a database value to one of these cells stores
                        ' it as text, while DBNull stays a null cell. The DataTable name is set
                        ' here but never used as a path.
                        Dim oVectaTable As DataTable = New DataTable("VectaOptions")
                        oVectaTable.Columns.Add("Code", GetType(String))
                        oVectaTable.Columns.Add("Description", GetType(String))
                        oVectaTable.Columns.Add("Value", GetType(String))
                        ' SELECT * returns whatever columns the object has, but rows are copied by
                        ' name below. Extra source columns are ignored and a missing one fails.
                        ' The brackets make "Vecta.VectaOptions" a single object name in the dbo
                        ' schema; the dot is part of that name, not a schema separator.
                        Dim oVectaQueryCmd As New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaOptions]", oVectaConnection)
                        ' CommandTimeout is in seconds. CInt rounds a fractional value to the
                        ' nearest even whole number, so a setting of 30.5 becomes 30. A value of 0
                        ' means wait without limit. A negative value makes the setter throw, and a
                        ' non-numeric setting makes CInt throw; both go to the outer Catch.
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        ' A second reader can be opened on this connection only because the
                        ' tblCoOpts reader was closed above. The same holds for every query that
                        ' follows: each reader must be closed before the next ExecuteReader.
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            ' Read advances one row at a time and returns False after the last. An
                            ' empty source gives a table with its columns and no rows, and that
                            ' table is still handed to the export.
                            Do While oVectaDR.Read = True
                                ' Rows.Add() with no arguments puts a row of DBNull cells straight
                                ' into the table, and the cells are filled afterwards. If one
                                ' assignment throws, the partly filled row stays in the table. The
                                ' run then leaves through the Catch before this table is exported.
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                ' The reader's indexer looks the column up by name and throws
                                ' IndexOutOfRangeException if there is no such column. Renaming a
                                ' source column therefore stops the whole run through the outer
                                ' Catch.
                                oVectaRow("Code") = oVectaDR("Code")
                                oVectaRow("Description") = oVectaDR("Description")
                                oVectaRow("Value") = oVectaDR("Value")

                            Loop
                            ' The reader is closed before the export. ExportDataTableToCSV works
                            ' only on the in-memory table, and the connection is already free for
                            ' the next query.
                            oVectaDR.Close()
                        End Using

                        ' The finished table is handed to ExportDataTableToCSV with the path built
                        ' above. Both variables are then pointed at the next file and a new table,
                        ' so any further work on this table has to happen before the next
                        ' assignment.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)

                        ' Each later block follows the same four steps: build the path, create a
                        ' DataTable with fixed columns, copy rows by name from one SELECT *, and
                        ' export. Adding a table means repeating all four steps. Adding a column
                        ' means adding it both to Columns.Add and to the copy loop, or Columns.Add
                        ' leaves an empty column and the loop throws on the unknown name.
                        strVectaFileName = strVectaTempDirectory & "PeriodOptions.csv"
                        ' A new DataTable replaces the previous one instead of clearing it, so the
                        ' options columns cannot carry over into this table.
                        oVectaTable = New DataTable("VectaPeriodOptions")
                        oVectaTable.Columns.Add("FiscalYr", GetType(String))
                        oVectaTable.Columns.Add("YearStart", GetType(String))
                        oVectaTable.Columns.Add("YearEnd", GetType(String))
                        oVectaTable.Columns.Add("Description", GetType(String))
                        oVectaTable.Columns.Add("EarliestTran", GetType(String))
                        oVectaTable.Columns.Add("PeriodClose", GetType(String))
                        ' oVectaQueryCmd is reassigned to a new command for each query. The
                        ' timeout set on the previous command does not carry over, which is why
                        ' the next line sets it again every time.
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaPeriodOptions]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                ' Source columns carry type prefixes such as int and dte while the
                                ' headings drop them, so intFiscalYr is written under FiscalYr.
                                ' The mapping is spelled out line by line and must match both the
                                ' source name and the heading.
                                oVectaRow("FiscalYr") = oVectaDR("intFiscalYr")
                                ' Dates land in String columns, and no format is chosen here. The
                                ' text that reaches the export is whatever the value's own string
                                ' conversion produces.
                                oVectaRow("YearStart") = oVectaDR("dteYearStart")
                                oVectaRow("YearEnd") = oVectaDR("dteYearEnd")
                                oVectaRow("Description") = oVectaDR("Description")
                                oVectaRow("EarliestTran") = oVectaDR("dteEarliestTran")
                                oVectaRow("PeriodClose") = oVectaDR("dtePeriodClose")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' PeriodOptions.csv is exported before the company query runs. A later
                        ' failure stops the run but does not undo this export or the options
                        ' export before it.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)

                        ' The company table is wide. Its Columns.Add order sets the column order
                        ' of the table handed to the export, while the copy loop below can assign
                        ' cells in any order because it works by name.
                        strVectaFileName = strVectaTempDirectory & "Company.csv"
                        oVectaTable = New DataTable("VectaCompany")
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("CustDesc", GetType(String))
                        oVectaTable.Columns.Add("Contact", GetType(String))
                        oVectaTable.Columns.Add("Contact2", GetType(String))
                        oVectaTable.Columns.Add("Street1", GetType(String))
                        oVectaTable.Columns.Add("Street2", GetType(String))
                        oVectaTable.Columns.Add("Suburb", GetType(String))
                        oVectaTable.Columns.Add("City", GetType(String))
                        oVectaTable.Columns.Add("Province", GetType(String))
                        oVectaTable.Columns.Add("Postal", GetType(String))
                        oVectaTable.Columns.Add("Country", GetType(String))
                        oVectaTable.Columns.Add("CountryCode", GetType(String))
                        oVectaTable.Columns.Add("VAT", GetType(String))
                        oVectaTable.Columns.Add("CK", GetType(String))
                        oVectaTable.Columns.Add("Website", GetType(String))
                        oVectaTable.Columns.Add("Phone", GetType(String))
                        oVectaTable.Columns.Add("CellPhone", GetType(String))
                        oVectaTable.Columns.Add("Fax", GetType(String))
                        oVectaTable.Columns.Add("Facebook", GetType(String))
                        oVectaTable.Columns.Add("LinkedIn", GetType(String))
                        oVectaTable.Columns.Add("Email", GetType(String))
                        oVectaTable.Columns.Add("EmailInv", GetType(String))
                        oVectaTable.Columns.Add("EmailStat", GetType(String))
                        oVectaTable.Columns.Add("EmailOso", GetType(String))
                        oVectaTable.Columns.Add("DistMethod", GetType(String))
                        oVectaTable.Columns.Add("Since", GetType(String))
                        oVectaTable.Columns.Add("Updated", GetType(String))
                        oVectaTable.Columns.Add("Inactive", GetType(String))
                        oVectaTable.Columns.Add("ParentCust", GetType(String))
                        oVectaTable.Columns.Add("CreditCtrl", GetType(String))
                        oVectaTable.Columns.Add("CreditLimit", GetType(String))
                        oVectaTable.Columns.Add("CreditLimitOverride", GetType(String))
                        oVectaTable.Columns.Add("CreditLimitExpiryDate", GetType(String))
                        oVectaTable.Columns.Add("CreditHold", GetType(String))
                        oVectaTable.Columns.Add("IntRate", GetType(String))
                        oVectaTable.Columns.Add("Term", GetType(String))
                        oVectaTable.Columns.Add("TenderType", GetType(String))
                        oVectaTable.Columns.Add("SalesName", GetType(String))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        oVectaTable.Columns.Add("CustCategory", GetType(String))
                        oVectaTable.Columns.Add("Pricelist", GetType(String))
                        oVectaTable.Columns.Add("Center", GetType(String))
                        oVectaTable.Columns.Add("Dept", GetType(String))
                        oVectaTable.Columns.Add("DepartmentsDesc", GetType(String))
                        oVectaTable.Columns.Add("InvWorkflowNew", GetType(String))
                        oVectaTable.Columns.Add("InvWorkflowDA", GetType(String))
                        oVectaTable.Columns.Add("InvWorkflowSO", GetType(String))
                        oVectaTable.Columns.Add("ValueBased", GetType(String))
                        oVectaTable.Columns.Add("ValueBasedDesc", GetType(String))
                        oVectaTable.Columns.Add("DelMethodCode", GetType(String))
                        oVectaTable.Columns.Add("DelMethodDesc", GetType(String))
                        oVectaTable.Columns.Add("INVFormDocName", GetType(String))
                        oVectaTable.Columns.Add("ORDFormDocName", GetType(String))
                        oVectaTable.Columns.Add("bitMatrixType", GetType(String))
                        oVectaTable.Columns.Add("TradeDiscPerc", GetType(String))
                        oVectaTable.Columns.Add("strMatrixType", GetType(String))
                        oVectaTable.Columns.Add("MatrixTypeDesc", GetType(String))
                        oVectaTable.Columns.Add("intPartialBackorders", GetType(String))
                        oVectaTable.Columns.Add("strPartialBackorders", GetType(String))
                        oVectaTable.Columns.Add("GLNumberAR", GetType(String))
                        oVectaTable.Columns.Add("DescAR", GetType(String))
                        oVectaTable.Columns.Add("GLNumberDeposit", GetType(String))
                        oVectaTable.Columns.Add("DescDEP", GetType(String))
                        ' The numbered Field columns map one to one from strField1 through
                        ' strField18 with no change. The source must provide all eighteen; a
                        ' missing strFieldN raises IndexOutOfRangeException from the reader.
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaTable.Columns.Add("Field7", GetType(String))
                        oVectaTable.Columns.Add("Field8", GetType(String))
                        oVectaTable.Columns.Add("Field9", GetType(String))
                        oVectaTable.Columns.Add("Field10", GetType(String))
                        oVectaTable.Columns.Add("Field11", GetType(String))
                        oVectaTable.Columns.Add("Field12", GetType(String))
                        oVectaTable.Columns.Add("Field13", GetType(String))
                        oVectaTable.Columns.Add("Field14", GetType(String))
                        oVectaTable.Columns.Add("Field15", GetType(String))
                        oVectaTable.Columns.Add("Field16", GetType(String))
                        oVectaTable.Columns.Add("Field17", GetType(String))
                        oVectaTable.Columns.Add("Field18", GetType(String))
                        oVectaTable.Columns.Add("Notes", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaCompany]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("CustDesc") = oVectaDR("strCustDesc")
                                oVectaRow("Contact") = oVectaDR("strContact")
                                oVectaRow("Contact2") = oVectaDR("strContact2")
                                oVectaRow("Street1") = oVectaDR("strStreet1")
                                oVectaRow("Street2") = oVectaDR("strStreet2")
                                oVectaRow("Suburb") = oVectaDR("strSuburb")
                                oVectaRow("City") = oVectaDR("strCity")
                                oVectaRow("Province") = oVectaDR("strProvince")
                                oVectaRow("Postal") = oVectaDR("strPostal")
                                oVectaRow("Country") = oVectaDR("strCountry")
                                oVectaRow("CountryCode") = oVectaDR("strCountryCode")
                                oVectaRow("VAT") = oVectaDR("strVAT")
                                oVectaRow("CK") = oVectaDR("strCK")
                                oVectaRow("Website") = oVectaDR("strWebsite")
                                oVectaRow("Phone") = oVectaDR("strPhone")
                                oVectaRow("CellPhone") = oVectaDR("strCellPhone")
                                oVectaRow("Fax") = oVectaDR("strFax")
                                oVectaRow("Facebook") = oVectaDR("strFacebook")
                                oVectaRow("LinkedIn") = oVectaDR("strLinkedIn")
                                oVectaRow("Email") = oVectaDR("strEmail")
                                oVectaRow("EmailInv") = oVectaDR("strEmailInv")
                                oVectaRow("EmailStat") = oVectaDR("strEmailStat")
                                oVectaRow("EmailOso") = oVectaDR("strEmailOso")
                                oVectaRow("DistMethod") = oVectaDR("strDistMethod")
                                ' dteSince, dteUpdated and the other dte columns become text in
                                ' their String cells. A NULL date stays a null cell rather than
                                ' becoming an empty string.
                                oVectaRow("Since") = oVectaDR("dteSince")
                                oVectaRow("Updated") = oVectaDR("dteUpdated")
                                ' Bit columns arrive as Boolean and are stored in their text form,
                                ' so the cell holds "True" or "False" rather than 1 or 0.
                                oVectaRow("Inactive") = oVectaDR("bitInactive")
                                oVectaRow("ParentCust") = oVectaDR("strParentCust")
                                oVectaRow("CreditCtrl") = oVectaDR("bitCreditCtrl")
                                ' Decimal amounts are also stored as text. A decimal keeps the
                                ' scale it had in the database, so a value of 1500 in a two-place
                                ' column keeps its two decimal places, and no rounding happens
                                ' here.
                                oVectaRow("CreditLimit") = oVectaDR("decCreditLimit")
                                oVectaRow("CreditLimitOverride") = oVectaDR("decCreditLimitOverride")
                                oVectaRow("CreditLimitExpiryDate") = oVectaDR("dteCreditLimitExpiryDate")
                                oVectaRow("CreditHold") = oVectaDR("bitCreditHold")
                                oVectaRow("IntRate") = oVectaDR("decIntRate")
                                oVectaRow("Term") = oVectaDR("strTerm")
                                oVectaRow("TenderType") = oVectaDR("strTenderType")
                                oVectaRow("SalesName") = oVectaDR("strSalesName")
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("CustCategory") = oVectaDR("strCustCategory")
                                oVectaRow("Pricelist") = oVectaDR("strPricelist")
                                oVectaRow("Center") = oVectaDR("strCenter")
                                oVectaRow("Dept") = oVectaDR("intDept")
                                oVectaRow("DepartmentsDesc") = oVectaDR("strDepartmentsDesc")
                                oVectaRow("InvWorkflowNew") = oVectaDR("bitInvWorkflowNew")
                                oVectaRow("InvWorkflowDA") = oVectaDR("bitInvWorkflowDA")
                                oVectaRow("InvWorkflowSO") = oVectaDR("bitInvWorkflowSO")
                                oVectaRow("ValueBased") = oVectaDR("strValueBased")
                                oVectaRow("ValueBasedDesc") = oVectaDR("strValueBasedDesc")
                                oVectaRow("DelMethodCode") = oVectaDR("strDelMethodCode")
                                oVectaRow("DelMethodDesc") = oVectaDR("strDelMethodDesc")
                                oVectaRow("INVFormDocName") = oVectaDR("strINVFormDocName")
                                oVectaRow("ORDFormDocName") = oVectaDR("strORDFormDocName")
                                ' Two source columns share the MatrixType stem, so these headings
                                ' keep their bit and str prefixes to stay distinct.
                                ' intPartialBackorders and strPartialBackorders do the same.
                                ' Columns.Add throws DuplicateNameException on a repeated name, so
                                ' stripping both prefixes would stop the run.
                                oVectaRow("bitMatrixType") = oVectaDR("bitMatrixType")
                                oVectaRow("TradeDiscPerc") = oVectaDR("decTradeDiscPerc")
                                oVectaRow("strMatrixType") = oVectaDR("strMatrixType")
                                oVectaRow("MatrixTypeDesc") = oVectaDR("strMatrixTypeDesc")
                                oVectaRow("intPartialBackorders") = oVectaDR("intPartialBackorders")
                                oVectaRow("strPartialBackorders") = oVectaDR("strPartialBackorders")
                                oVectaRow("GLNumberAR") = oVectaDR("intGLNumberAR")
                                oVectaRow("DescAR") = oVectaDR("strDescAR")
                                oVectaRow("GLNumberDeposit") = oVectaDR("intGLNumberDeposit")
                                oVectaRow("DescDEP") = oVectaDR("strDescDEP")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")
                                oVectaRow("Field7") = oVectaDR("strField7")
                                oVectaRow("Field8") = oVectaDR("strField8")
                                oVectaRow("Field9") = oVectaDR("strField9")
                                oVectaRow("Field10") = oVectaDR("strField10")
                                oVectaRow("Field11") = oVectaDR("strField11")
                                oVectaRow("Field12") = oVectaDR("strField12")
                                oVectaRow("Field13") = oVectaDR("strField13")
                                oVectaRow("Field14") = oVectaDR("strField14")
                                oVectaRow("Field15") = oVectaDR("strField15")
                                oVectaRow("Field16") = oVectaDR("strField16")
                                oVectaRow("Field17") = oVectaDR("strField17")
                                oVectaRow("Field18") = oVectaDR("strField18")
                                oVectaRow("Notes") = oVectaDR("strNotes")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Company.csv is exported before any contact row is read. A failure while
                        ' reading contacts stops the run after this export but before Contact.csv.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)

                        ' Contact rows carry a CustName heading like the one in Company.csv.
                        ' Nothing here checks that each contact's CustName appears among the
                        ' exported companies.
                        strVectaFileName = strVectaTempDirectory & "Contact.csv"
                        oVectaTable = New DataTable("VectaContact")
                        oVectaTable.Columns.Add("ID", GetType(String))
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("Name", GetType(String))
                        ' intJobTitle and strJobTitle keep their prefixes for the same reason as
                        ' the matrix columns: two columns named JobTitle would make Columns.Add
                        ' throw.
                        oVectaTable.Columns.Add("intJobTitle", GetType(String))
                        oVectaTable.Columns.Add("strJobTitle", GetType(String))
                        oVectaTable.Columns.Add("Tel", GetType(String))
                        oVectaTable.Columns.Add("Cell", GetType(String))
                        oVectaTable.Columns.Add("Fax", GetType(String))
                        oVectaTable.Columns.Add("Email", GetType(String))
                        oVectaTable.Columns.Add("Street1", GetType(String))
                        oVectaTable.Columns.Add("Street2", GetType(String))
                        oVectaTable.Columns.Add("City", GetType(String))
                        oVectaTable.Columns.Add("Province", GetType(String))
                        oVectaTable.Columns.Add("Postal", GetType(String))
                        oVectaTable.Columns.Add("Facebook", GetType(String))
                        oVectaTable.Columns.Add("LinkedIn", GetType(String))
                        oVectaTable.Columns.Add("Skype", GetType(String))
                        oVectaTable.Columns.Add("Notes", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaContact]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                ' lngID is copied into a String column here. The supplier table
                                ' below instead types its ID column as Guid.
                                oVectaRow("ID") = oVectaDR("lngID")
                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("Name") = oVectaDR("strName")
                                oVectaRow("intJobTitle") = oVectaDR("intJobTitle")
                                oVectaRow("strJobTitle") = oVectaDR("strJobTitle")
                                oVectaRow("Tel") = oVectaDR("strTel")
                                oVectaRow("Cell") = oVectaDR("strCell")
                                oVectaRow("Fax") = oVectaDR("strFax")
                                oVectaRow("Email") = oVectaDR("strEmail")
                                oVectaRow("Street1") = oVectaDR("strStreet1")
                                oVectaRow("Street2") = oVectaDR("strStreet2")
                                oVectaRow("City") = oVectaDR("strCity")
                                oVectaRow("Province") = oVectaDR("strProvince")
                                oVectaRow("Postal") = oVectaDR("strPostal")
                                oVectaRow("Facebook") = oVectaDR("strFacebook")
                                oVectaRow("LinkedIn") = oVectaDR("strLinkedIn")
                                oVectaRow("Skype") = oVectaDR("strSkype")
                                oVectaRow("Notes") = oVectaDR("strNotes")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ExportDataTableToCSV(oVectaTable, strVectaFileName)

                        ' The product table mixes flags, quantities, costs, measurements and
                        ' dates, all held as text. Its numbered Field columns stop at Field6.
                        strVectaFileName = strVectaTempDirectory & "Product.csv"
                        oVectaTable = New DataTable("VectaProduct")
                        oVectaTable.Columns.Add("PartNumber", GetType(String))
                        oVectaTable.Columns.Add("Desc", GetType(String))
                        oVectaTable.Columns.Add("POSDesc", GetType(String))
                        oVectaTable.Columns.Add("BarCode", GetType(String))
                        oVectaTable.Columns.Add("BarCode2", GetType(String))
                        oVectaTable.Columns.Add("Inactive", GetType(String))
                        oVectaTable.Columns.Add("Type", GetType(String))
                        oVectaTable.Columns.Add("TypeDesc", GetType(String))
                        oVectaTable.Columns.Add("Category", GetType(String))
                        oVectaTable.Columns.Add("SubCategory", GetType(String))
                        oVectaTable.Columns.Add("SubCategoryGroup", GetType(String))
                        oVectaTable.Columns.Add("RSTTerminalSync", GetType(String))
                        oVectaTable.Columns.Add("bitInvSerialType", GetType(String))
                        oVectaTable.Columns.Add("strInvSerialType", GetType(String))
                        oVectaTable.Columns.Add("StockUnit", GetType(String))
                        oVectaTable.Columns.Add("BuyUnit", GetType(String))
                        oVectaTable.Columns.Add("BuyToStock", GetType(String))
                        oVectaTable.Columns.Add("SellUnit", GetType(String))
                        oVectaTable.Columns.Add("SellFromStock", GetType(String))
                        oVectaTable.Columns.Add("UseLPPOnPO", GetType(String))
                        oVectaTable.Columns.Add("CostOnPO", GetType(String))
                        oVectaTable.Columns.Add("StandardCost", GetType(String))
                        oVectaTable.Columns.Add("DefSaleQty", GetType(String))
                        oVectaTable.Columns.Add("RepairCharge", GetType(String))
                        oVectaTable.Columns.Add("DecimalQuantity", GetType(String))
                        oVectaTable.Columns.Add("Pallet", GetType(String))
                        oVectaTable.Columns.Add("InclInvForecast", GetType(String))
                        oVectaTable.Columns.Add("AllowPriceChg", GetType(String))
                        oVectaTable.Columns.Add("DimProCode", GetType(String))
                        oVectaTable.Columns.Add("DimProSales", GetType(String))
                        oVectaTable.Columns.Add("DimProPurchases", GetType(String))
                        oVectaTable.Columns.Add("Mass", GetType(String))
                        oVectaTable.Columns.Add("VolumetricWeight", GetType(String))
                        oVectaTable.Columns.Add("UnitOfMeasure", GetType(String))
                        ' W, H and D are read from decW, decH and decD. Cube and Factor are read
                        ' as stored values; nothing here computes them from the dimensions.
                        oVectaTable.Columns.Add("W", GetType(String))
                        oVectaTable.Columns.Add("H", GetType(String))
                        oVectaTable.Columns.Add("D", GetType(String))
                        oVectaTable.Columns.Add("Cube", GetType(String))
                        oVectaTable.Columns.Add("Factor", GetType(String))
                        oVectaTable.Columns.Add("DateLastSale", GetType(String))
                        oVectaTable.Columns.Add("LastPurchase", GetType(String))
                        oVectaTable.Columns.Add("SumOnHand", GetType(String))
                        oVectaTable.Columns.Add("SumValue", GetType(String))
                        oVectaTable.Columns.Add("LastPPUnit", GetType(String))
                        oVectaTable.Columns.Add("MinimumLevel", GetType(String))
                        oVectaTable.Columns.Add("MaxLevel", GetType(String))
                        oVectaTable.Columns.Add("EconomicOrderQty", GetType(String))
                        oVectaTable.Columns.Add("OrderLeadTime", GetType(String))
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaProduct]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("PartNumber") = oVectaDR("strPartNumber")
                                oVectaRow("Desc") = oVectaDR("strDesc")
                                oVectaRow("POSDesc") = oVectaDR("strPOSDesc")
                                oVectaRow("BarCode") = oVectaDR("strBarCode")
                                oVectaRow("BarCode2") = oVectaDR("strBarCode2")
                                ' bitInactive is copied, not used as a filter, so inactive
                                ' products are exported with the active ones. The customer and
                                ' supplier exports do the same.
                                oVectaRow("Inactive") = oVectaDR("bitInactive")
                                oVectaRow("Type") = oVectaDR("intType")
                                oVectaRow("TypeDesc") = oVectaDR("strTypeDesc")
                                oVectaRow("Category") = oVectaDR("strCategory")
                                oVectaRow("SubCategory") = oVectaDR("strSubCategory")
                                oVectaRow("SubCategoryGroup") = oVectaDR("strSubCategoryGroup")
                                oVectaRow("RSTTerminalSync") = oVectaDR("strRSTTerminalSync")
                                oVectaRow("bitInvSerialType") = oVectaDR("bitInvSerialType")
                                oVectaRow("strInvSerialType") = oVectaDR("strInvSerialType")
                                oVectaRow("StockUnit") = oVectaDR("strStockUnit")
                                oVectaRow("BuyUnit") = oVectaDR("strBuyUnit")
                                oVectaRow("BuyToStock") = oVectaDR("decBuyToStock")
                                oVectaRow("SellUnit") = oVectaDR("strSellUnit")
                                oVectaRow("SellFromStock") = oVectaDR("decSellFromStock")
                                oVectaRow("UseLPPOnPO") = oVectaDR("bitUseLPPOnPO")
                                oVectaRow("CostOnPO") = oVectaDR("decCostOnPO")
                                oVectaRow("StandardCost") = oVectaDR("decStandardCost")
                                oVectaRow("DefSaleQty") = oVectaDR("decDefSaleQty")
                                oVectaRow("RepairCharge") = oVectaDR("decRepairCharge")
                                ' intDecimalQuantity is copied as text like every other int
                                ' column. This code does not use it to format the quantity or
                                ' stock columns.
                                oVectaRow("DecimalQuantity") = oVectaDR("intDecimalQuantity")
                                oVectaRow("Pallet") = oVectaDR("bitPallet")
                                oVectaRow("InclInvForecast") = oVectaDR("bitInclInvForecast")
                                oVectaRow("AllowPriceChg") = oVectaDR("bitAllowPriceChg")
                                oVectaRow("DimProCode") = oVectaDR("strDimProCode")
                                oVectaRow("DimProSales") = oVectaDR("bitDimProSales")
                                oVectaRow("DimProPurchases") = oVectaDR("bitDimProPurchases")
                                oVectaRow("Mass") = oVectaDR("decMass")
                                oVectaRow("VolumetricWeight") = oVectaDR("decVolumetricWeight")
                                oVectaRow("UnitOfMeasure") = oVectaDR("strUnitOfMeasure")
                                oVectaRow("W") = oVectaDR("decW")
                                oVectaRow("H") = oVectaDR("decH")
                                oVectaRow("D") = oVectaDR("decD")
                                oVectaRow("Cube") = oVectaDR("decCube")
                                oVectaRow("Factor") = oVectaDR("decFactor")
                                ' dteDateLastSale becomes DateLastSale while dteLastPurchase
                                ' becomes LastPurchase. The headings follow no single rule, so
                                ' each mapping has to be read line by line.
                                oVectaRow("DateLastSale") = oVectaDR("dteDateLastSale")
                                oVectaRow("LastPurchase") = oVectaDR("dteLastPurchase")
                                oVectaRow("SumOnHand") = oVectaDR("decSumOnHand")
                                oVectaRow("SumValue") = oVectaDR("decSumValue")
                                oVectaRow("LastPPUnit") = oVectaDR("decLastPPUnit")
                                oVectaRow("MinimumLevel") = oVectaDR("decMinimumLevel")
                                oVectaRow("MaxLevel") = oVectaDR("decMaxLevel")
                                oVectaRow("EconomicOrderQty") = oVectaDR("decEconomicOrderQty")
                                oVectaRow("OrderLeadTime") = oVectaDR("decOrderLeadTime")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Product.csv is complete at this point. The product group block starts at
                        ' once and follows the same four steps.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        strVectaFileName = strVectaTempDirectory & "ProductGroup.csv"
                        oVectaTable = New DataTable("VectaProductGroup")
                        oVectaTable.Columns.Add("Category", GetType(String))
                        oVectaTable.Columns.Add("SubCategory", GetType(String))
                        ' GroupSubCategory is filled from strGroupSubCategory, while the product
                        ' table's grouping column is SubCategoryGroup from strSubCategoryGroup.
                        ' The two sources order the words differently, and the headings keep each
                        ' source's order.
                        oVectaTable.Columns.Add("GroupSubCategory", GetType(String))
                        oVectaTable.Columns.Add("Desc", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaProductGroup]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("Category") = oVectaDR("strCategory")
                                oVectaRow("SubCategory") = oVectaDR("strSubCategory")
                                oVectaRow("GroupSubCategory") = oVectaDR("strGroupSubCategory")
                                oVectaRow("Desc") = oVectaDR("strDesc")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' ProductGroup.csv holds only the four category columns, all copied as
                        ' text.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' Only the vendor name and description are exported here. The fuller
                        ' supplier record comes later from VectaSupplier into Supplier.csv.
                        strVectaFileName = strVectaTempDirectory & "VendorAnalysis.csv"
                        oVectaTable = New DataTable("VectaVendorAnalysis")
                        oVectaTable.Columns.Add("VendName", GetType(String))
                        oVectaTable.Columns.Add("VendDesc", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaVendorAnalysis]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("VendName") = oVectaDR("strVendName")
                                oVectaRow("VendDesc") = oVectaDR("strVendDesc")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' VendorAnalysis.csv is written before the invoice query. The invoice read
                        ' is among the widest in the method, so a slow source is most likely to
                        ' reach the command timeout around here.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' The file is named SalesInvoice.csv while the DataTable is VectaInvoice
                        ' and the source is Vecta.VectaInvoice. Search for both names when tracing
                        ' this export.
                        strVectaFileName = strVectaTempDirectory & "SalesInvoice.csv"
                        oVectaTable = New DataTable("VectaInvoice")
                        ' Each exported row pairs document columns such as InvDocID, JourID and
                        ' the totals with line columns such as LineNo, PartNumber and the per-line
                        ' prices.
                        oVectaTable.Columns.Add("InvDocID", GetType(String))
                        oVectaTable.Columns.Add("LineNo", GetType(String))
                        oVectaTable.Columns.Add("JourID", GetType(String))
                        oVectaTable.Columns.Add("SystemDate", GetType(String))
                        oVectaTable.Columns.Add("JournalDate", GetType(String))
                        oVectaTable.Columns.Add("Required", GetType(String))
                        oVectaTable.Columns.Add("UserName", GetType(String))
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("SoldTo", GetType(String))
                        oVectaTable.Columns.Add("ShipTo", GetType(String))
                        oVectaTable.Columns.Add("Reference", GetType(String))
                        oVectaTable.Columns.Add("PaidBy", GetType(String))
                        oVectaTable.Columns.Add("Account", GetType(String))
                        oVectaTable.Columns.Add("SalesName", GetType(String))
                        oVectaTable.Columns.Add("AddInfo", GetType(String))
                        oVectaTable.Columns.Add("Term", GetType(String))
                        oVectaTable.Columns.Add("Dept", GetType(String))
                        oVectaTable.Columns.Add("StatusTypeCode", GetType(String))
                        oVectaTable.Columns.Add("CNReasonCode", GetType(String))
                        oVectaTable.Columns.Add("SubTotal", GetType(String))
                        oVectaTable.Columns.Add("VAT", GetType(String))
                        oVectaTable.Columns.Add("Total", GetType(String))
                        oVectaTable.Columns.Add("DiscPerc", GetType(String))
                        oVectaTable.Columns.Add("DiscAmt", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCost", GetType(String))
                        oVectaTable.Columns.Add("Exchange", GetType(String))
                        ' Columns ending in F, such as SubTotalF and VATF, are copied beside their
                        ' unsuffixed counterparts from separate source columns. Exchange is
                        ' exported as its own value, and nothing converts one set of amounts into
                        ' the other here.
                        oVectaTable.Columns.Add("SubTotalF", GetType(String))
                        oVectaTable.Columns.Add("VATF", GetType(String))
                        oVectaTable.Columns.Add("TotalF", GetType(String))
                        oVectaTable.Columns.Add("DiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCostF", GetType(String))
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaTable.Columns.Add("Field7", GetType(String))
                        oVectaTable.Columns.Add("Field8", GetType(String))
                        oVectaTable.Columns.Add("Field9", GetType(String))
                        oVectaTable.Columns.Add("Field10", GetType(String))
                        oVectaTable.Columns.Add("Field11", GetType(String))
                        oVectaTable.Columns.Add("Field12", GetType(String))
                        oVectaTable.Columns.Add("Field13", GetType(String))
                        oVectaTable.Columns.Add("Field14", GetType(String))
                        oVectaTable.Columns.Add("PartNumber", GetType(String))
                        oVectaTable.Columns.Add("PartDesc", GetType(String))
                        oVectaTable.Columns.Add("Location", GetType(String))
                        oVectaTable.Columns.Add("Type", GetType(String))
                        oVectaTable.Columns.Add("TypeDesc", GetType(String))
                        oVectaTable.Columns.Add("Qty", GetType(String))
                        oVectaTable.Columns.Add("StockQty", GetType(String))
                        oVectaTable.Columns.Add("Unit", GetType(String))
                        oVectaTable.Columns.Add("StockUnit", GetType(String))
                        oVectaTable.Columns.Add("TaxCode", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExc", GetType(String))
                        oVectaTable.Columns.Add("LineTotExc", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmt", GetType(String))
                        oVectaTable.Columns.Add("PriceEaInc", GetType(String))
                        oVectaTable.Columns.Add("LineTotInc", GetType(String))
                        oVectaTable.Columns.Add("LineDiscPerc", GetType(String))
                        oVectaTable.Columns.Add("DiscountTax", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmt", GetType(String))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        oVectaTable.Columns.Add("StandardCost", GetType(String))
                        oVectaTable.Columns.Add("IsForeign", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTotExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmtF", GetType(String))
                        oVectaTable.Columns.Add("EaIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("TotIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("LastPPUnit", GetType(String))
                        oVectaTable.Columns.Add("LineField1", GetType(String))
                        oVectaTable.Columns.Add("LineField2", GetType(String))
                        oVectaTable.Columns.Add("LineField3", GetType(String))
                        oVectaTable.Columns.Add("LineField4", GetType(String))
                        oVectaTable.Columns.Add("LineField5", GetType(String))
                        oVectaTable.Columns.Add("LineField6", GetType(String))
                        oVectaTable.Columns.Add("LineField7", GetType(String))
                        oVectaTable.Columns.Add("LineField8", GetType(String))
                        oVectaTable.Columns.Add("LineField9", GetType(String))
                        oVectaTable.Columns.Add("LineField10", GetType(String))
                        oVectaTable.Columns.Add("LineField11", GetType(String))
                        oVectaTable.Columns.Add("LineField12", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaInvoice]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("InvDocID") = oVectaDR("strInvDocID")
                                ' Rows are added to the table in the order the reader returns
                                ' them. The SELECT has no ORDER BY, so the order of invoices and
                                ' their LineNo values is whatever the server produces.
                                oVectaRow("LineNo") = oVectaDR("intLineNo")
                                oVectaRow("JourID") = oVectaDR("lngJourID")
                                oVectaRow("SystemDate") = oVectaDR("dteSystemDate")
                                oVectaRow("JournalDate") = oVectaDR("dteJournalDate")
                                oVectaRow("Required") = oVectaDR("dteRequired")
                                oVectaRow("UserName") = oVectaDR("strUserName")
                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("SoldTo") = oVectaDR("strSoldTo")
                                oVectaRow("ShipTo") = oVectaDR("strShipTo")
                                oVectaRow("Reference") = oVectaDR("strReference")
                                oVectaRow("PaidBy") = oVectaDR("strPaidBy")
                                oVectaRow("Account") = oVectaDR("intAccount")
                                oVectaRow("SalesName") = oVectaDR("strSalesName")
                                oVectaRow("AddInfo") = oVectaDR("strAddInfo")
                                oVectaRow("Term") = oVectaDR("strTerm")
                                oVectaRow("Dept") = oVectaDR("intDept")
                                oVectaRow("StatusTypeCode") = oVectaDR("strStatusTypeCode")
                                oVectaRow("CNReasonCode") = oVectaDR("strCNReasonCode")
                                oVectaRow("SubTotal") = oVectaDR("decSubTotal")
                                oVectaRow("VAT") = oVectaDR("decVAT")
                                oVectaRow("Total") = oVectaDR("decTotal")
                                oVectaRow("DiscPerc") = oVectaDR("decDiscPerc")
                                oVectaRow("DiscAmt") = oVectaDR("decDiscAmt")
                                oVectaRow("DeliveryCost") = oVectaDR("decDeliveryCost")
                                oVectaRow("Exchange") = oVectaDR("decExchange")
                                oVectaRow("SubTotalF") = oVectaDR("decSubTotalF")
                                oVectaRow("VATF") = oVectaDR("decVATF")
                                oVectaRow("TotalF") = oVectaDR("decTotalF")
                                oVectaRow("DiscAmtF") = oVectaDR("decDiscAmtF")
                                oVectaRow("DeliveryCostF") = oVectaDR("decDeliveryCostF")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")
                                oVectaRow("Field7") = oVectaDR("strField7")
                                oVectaRow("Field8") = oVectaDR("strField8")
                                oVectaRow("Field9") = oVectaDR("strField9")
                                oVectaRow("Field10") = oVectaDR("strField10")
                                oVectaRow("Field11") = oVectaDR("strField11")
                                oVectaRow("Field12") = oVectaDR("strField12")
                                ' Field13 and Field14 read the date columns dteField13 and
                                ' dteField14, while Field1 to Field12 read string columns. All of
                                ' them end up as text, so the difference shows only in the source
                                ' names.
                                oVectaRow("Field13") = oVectaDR("dteField13")
                                oVectaRow("Field14") = oVectaDR("dteField14")
                                oVectaRow("PartNumber") = oVectaDR("strPartNumber")
                                oVectaRow("PartDesc") = oVectaDR("strPartDesc")
                                oVectaRow("Location") = oVectaDR("strLocation")
                                oVectaRow("Type") = oVectaDR("intType")
                                oVectaRow("TypeDesc") = oVectaDR("strTypeDesc")
                                oVectaRow("Qty") = oVectaDR("decQty")
                                oVectaRow("StockQty") = oVectaDR("decStockQty")
                                oVectaRow("Unit") = oVectaDR("strUnit")
                                oVectaRow("StockUnit") = oVectaDR("strStockUnit")
                                oVectaRow("TaxCode") = oVectaDR("strTaxCode")
                                oVectaRow("PriceEaExc") = oVectaDR("decPriceEaExc")
                                oVectaRow("LineTotExc") = oVectaDR("decLineTotExc")
                                oVectaRow("LineTaxAmt") = oVectaDR("decLineTaxAmt")
                                oVectaRow("PriceEaInc") = oVectaDR("decPriceEaInc")
                                oVectaRow("LineTotInc") = oVectaDR("decLineTotInc")
                                oVectaRow("LineDiscPerc") = oVectaDR("decLineDiscPerc")
                                ' bitDiscountTax is exported as True or False text under
                                ' DiscountTax. Nothing in this code applies it to the tax amounts.
                                oVectaRow("DiscountTax") = oVectaDR("bitDiscountTax")
                                oVectaRow("LineDiscAmt") = oVectaDR("decLineDiscAmt")
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("StandardCost") = oVectaDR("decStandardCost")
                                oVectaRow("IsForeign") = oVectaDR("bitIsForeign")
                                oVectaRow("PriceEaExcF") = oVectaDR("decPriceEaExcF")
                                oVectaRow("LineTotExcF") = oVectaDR("decLineTotExcF")
                                oVectaRow("LineTaxAmtF") = oVectaDR("decLineTaxAmtF")
                                oVectaRow("EaIncTaxF") = oVectaDR("decEaIncTaxF")
                                oVectaRow("TotIncTaxF") = oVectaDR("decTotIncTaxF")
                                oVectaRow("LineDiscAmtF") = oVectaDR("decLineDiscAmtF")
                                oVectaRow("LastPPUnit") = oVectaDR("decLastPPUnit")
                                oVectaRow("LineField1") = oVectaDR("strLineField1")
                                oVectaRow("LineField2") = oVectaDR("strLineField2")
                                oVectaRow("LineField3") = oVectaDR("strLineField3")
                                oVectaRow("LineField4") = oVectaDR("strLineField4")
                                oVectaRow("LineField5") = oVectaDR("strLineField5")
                                oVectaRow("LineField6") = oVectaDR("strLineField6")
                                oVectaRow("LineField7") = oVectaDR("strLineField7")
                                oVectaRow("LineField8") = oVectaDR("strLineField8")
                                oVectaRow("LineField9") = oVectaDR("strLineField9")
                                oVectaRow("LineField10") = oVectaDR("strLineField10")
                                oVectaRow("LineField11") = oVectaDR("strLineField11")
                                oVectaRow("LineField12") = oVectaDR("strLineField12")
                            Loop
                            oVectaDR.Close()
                        End Using

                        ' SalesInvoice.csv is written here. The target, order and quote exports
                        ' depend on the connection staying usable after this large read.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' Target rows carry only a customer name, a value and a fiscal period.
                        ' dteFiscalPeriod is a date in the source and is stored here as text.
                        strVectaFileName = strVectaTempDirectory & "Target.csv"
                        oVectaTable = New DataTable("VectaTarget")
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("Value", GetType(String))
                        oVectaTable.Columns.Add("FiscalPeriod", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaTarget]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("Value") = oVectaDR("decValue")
                                oVectaRow("FiscalPeriod") = oVectaDR("dteFiscalPeriod")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Target.csv is exported before the order table is built. The order table
                        ' is the first to declare column types other than String.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' Order and Quote share the same column list. Unlike the earlier tables,
                        ' this one has Byte() columns for signatures and the tax object and Guid
                        ' columns for session and transaction identifiers, so not every cell holds
                        ' text.
                        strVectaFileName = strVectaTempDirectory & "Order.csv"
                        oVectaTable = New DataTable("VectaOrder")
                        oVectaTable.Columns.Add("OrdDocID", GetType(String))
                        oVectaTable.Columns.Add("LineNo", GetType(String))
                        oVectaTable.Columns.Add("SystemDate", GetType(String))
                        oVectaTable.Columns.Add("JournalDate", GetType(String))
                        oVectaTable.Columns.Add("Required", GetType(String))
                        oVectaTable.Columns.Add("UserName", GetType(String))
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("SoldTo", GetType(String))
                        oVectaTable.Columns.Add("ShipTo", GetType(String))
                        oVectaTable.Columns.Add("Reference", GetType(String))
                        oVectaTable.Columns.Add("SubTotal", GetType(String))
                        oVectaTable.Columns.Add("VAT", GetType(String))
                        oVectaTable.Columns.Add("Total", GetType(String))
                        oVectaTable.Columns.Add("Notes", GetType(String))
                        oVectaTable.Columns.Add("Printed", GetType(String))
                        oVectaTable.Columns.Add("Emailed", GetType(String))
                        oVectaTable.Columns.Add("Cleared", GetType(String))
                        oVectaTable.Columns.Add("AddInfo", GetType(String))
                        oVectaTable.Columns.Add("SubTotalF", GetType(String))
                        oVectaTable.Columns.Add("VATF", GetType(String))
                        oVectaTable.Columns.Add("TotalF", GetType(String))
                        oVectaTable.Columns.Add("Exchange", GetType(String))
                        oVectaTable.Columns.Add("Term", GetType(String))
                        oVectaTable.Columns.Add("Dept", GetType(String))
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaTable.Columns.Add("Field7", GetType(String))
                        oVectaTable.Columns.Add("Field8", GetType(String))
                        oVectaTable.Columns.Add("Field9", GetType(String))
                        oVectaTable.Columns.Add("Field10", GetType(String))
                        oVectaTable.Columns.Add("Field11", GetType(String))
                        oVectaTable.Columns.Add("Field12", GetType(String))
                        oVectaTable.Columns.Add("SubFormated", GetType(String))
                        oVectaTable.Columns.Add("VATFormatted", GetType(String))
                        oVectaTable.Columns.Add("TotFormatted", GetType(String))
                        oVectaTable.Columns.Add("Field13", GetType(String))
                        oVectaTable.Columns.Add("Field14", GetType(String))
                        oVectaTable.Columns.Add("DiscPerc", GetType(String))
                        oVectaTable.Columns.Add("DiscAmt", GetType(String))
                        oVectaTable.Columns.Add("DiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("DiscFormatted", GetType(String))
                        oVectaTable.Columns.Add("OrdFQDocID", GetType(String))
                        oVectaTable.Columns.Add("StatusTypeCode", GetType(String))
                        oVectaTable.Columns.Add("Bookmark", GetType(String))
                        oVectaTable.Columns.Add("CNReasonCode", GetType(String))
                        oVectaTable.Columns.Add("IsRepair", GetType(String))
                        oVectaTable.Columns.Add("DelMethodCode", GetType(String))
                        oVectaTable.Columns.Add("TotalWeight", GetType(String))
                        oVectaTable.Columns.Add("TotalVolWeight", GetType(String))
                        oVectaTable.Columns.Add("SOReasonCode", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCost", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCostF", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCostFormatted", GetType(String))
                        oVectaTable.Columns.Add("ShipmentsAuditTrail", GetType(String))
                        oVectaTable.Columns.Add("RevisionNumber", GetType(String))
                        oVectaTable.Columns.Add("IsLayby", GetType(String))
                        oVectaTable.Columns.Add("StoreNumber", GetType(String))
                        oVectaTable.Columns.Add("EDI", GetType(String))
                        ' Byte() columns keep binary data as arrays in the table. How those arrays
                        ' appear in the file is decided inside ExportDataTableToCSV.
                        oVectaTable.Columns.Add("CustomerSignature", GetType(Byte()))
                        oVectaTable.Columns.Add("IsFromWorkshop", GetType(String))
                        oVectaTable.Columns.Add("NewsSubscribed", GetType(String))
                        oVectaTable.Columns.Add("Email", GetType(String))
                        oVectaTable.Columns.Add("DocumentSignature", GetType(Byte()))
                        ' SessionID is typed Guid, so uidSessionID must supply a uniqueidentifier
                        ' or DBNull. A value of another type cannot be stored in this column, and
                        ' the assignment throws.
                        oVectaTable.Columns.Add("SessionID", GetType(Guid))
                        oVectaTable.Columns.Add("RowUpdated", GetType(String))
                        oVectaTable.Columns.Add("PartNumber", GetType(String))
                        oVectaTable.Columns.Add("Location", GetType(String))
                        oVectaTable.Columns.Add("PartDesc", GetType(String))
                        oVectaTable.Columns.Add("Qty", GetType(String))
                        oVectaTable.Columns.Add("QtyRemaining", GetType(String))
                        oVectaTable.Columns.Add("Unit", GetType(String))
                        oVectaTable.Columns.Add("Type", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExc", GetType(String))
                        oVectaTable.Columns.Add("LineTotExc", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmt", GetType(String))
                        oVectaTable.Columns.Add("PriceEaInc", GetType(String))
                        oVectaTable.Columns.Add("LineTotInc", GetType(String))
                        oVectaTable.Columns.Add("TaxCode", GetType(String))
                        oVectaTable.Columns.Add("TaxObj", GetType(Byte()))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        oVectaTable.Columns.Add("IsForeign", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTotExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmtF", GetType(String))
                        oVectaTable.Columns.Add("EaIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("TotIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("InvField1", GetType(String))
                        oVectaTable.Columns.Add("InvField2", GetType(String))
                        oVectaTable.Columns.Add("InvField3", GetType(String))
                        oVectaTable.Columns.Add("InvField4", GetType(String))
                        oVectaTable.Columns.Add("InvField5", GetType(String))
                        oVectaTable.Columns.Add("InvField6", GetType(String))
                        oVectaTable.Columns.Add("LineField1", GetType(String))
                        oVectaTable.Columns.Add("LineField2", GetType(String))
                        oVectaTable.Columns.Add("LineField3", GetType(String))
                        oVectaTable.Columns.Add("LineField4", GetType(String))
                        oVectaTable.Columns.Add("LineField5", GetType(String))
                        oVectaTable.Columns.Add("LineField6", GetType(String))
                        oVectaTable.Columns.Add("LineField7", GetType(String))
                        oVectaTable.Columns.Add("LineField8", GetType(String))
                        oVectaTable.Columns.Add("LineField9", GetType(String))
                        oVectaTable.Columns.Add("LineField10", GetType(String))
                        oVectaTable.Columns.Add("LineField11", GetType(String))
                        oVectaTable.Columns.Add("LineField12", GetType(String))
                        oVectaTable.Columns.Add("LineDiscPerc", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmt", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("DiscountTax", GetType(String))
                        oVectaTable.Columns.Add("StockQty", GetType(String))
                        oVectaTable.Columns.Add("StockUnit", GetType(String))
                        oVectaTable.Columns.Add("StockQtyRemain", GetType(String))
                        oVectaTable.Columns.Add("SalesName", GetType(String))
                        oVectaTable.Columns.Add("BuyoutCost", GetType(String))
                        oVectaTable.Columns.Add("ItemWeight", GetType(String))
                        oVectaTable.Columns.Add("VolumetricWeight", GetType(String))
                        oVectaTable.Columns.Add("bitContainerItem", GetType(String))
                        oVectaTable.Columns.Add("DelCost", GetType(String))
                        oVectaTable.Columns.Add("BillingMethod", GetType(String))
                        oVectaTable.Columns.Add("TransactionFieldID", GetType(Guid))
                        oVectaTable.Columns.Add("uidContainerItem", GetType(Guid))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaOrder]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                ' OrdDocID and LineNo begin each row, as InvDocID and LineNo do in
                                ' the invoice export.
                                oVectaRow("OrdDocID") = oVectaDR("strOrdDocID")
                                oVectaRow("LineNo") = oVectaDR("intLineNo")
                                oVectaRow("SystemDate") = oVectaDR("dteSystemDate")
                                oVectaRow("JournalDate") = oVectaDR("dteJournalDate")
                                oVectaRow("Required") = oVectaDR("dteRequired")
                                oVectaRow("UserName") = oVectaDR("strUserName")
                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("SoldTo") = oVectaDR("strSoldTo")
                                oVectaRow("ShipTo") = oVectaDR("strShipTo")
                                oVectaRow("Reference") = oVectaDR("strReference")
                                oVectaRow("SubTotal") = oVectaDR("decSubTotal")
                                oVectaRow("VAT") = oVectaDR("decVAT")
                                oVectaRow("Total") = oVectaDR("decTotal")
                                oVectaRow("Notes") = oVectaDR("strNotes")
                                oVectaRow("Printed") = oVectaDR("bitPrinted")
                                oVectaRow("Emailed") = oVectaDR("bitEmailed")
                                oVectaRow("Cleared") = oVectaDR("bitCleared")
                                oVectaRow("AddInfo") = oVectaDR("strAddInfo")
                                oVectaRow("SubTotalF") = oVectaDR("decSubTotalF")
                                oVectaRow("VATF") = oVectaDR("decVATF")
                                oVectaRow("TotalF") = oVectaDR("decTotalF")
                                oVectaRow("Exchange") = oVectaDR("decExchange")
                                oVectaRow("Term") = oVectaDR("strTerm")
                                oVectaRow("Dept") = oVectaDR("intDept")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")
                                oVectaRow("Field7") = oVectaDR("strField7")
                                oVectaRow("Field8") = oVectaDR("strField8")
                                oVectaRow("Field9") = oVectaDR("strField9")
                                oVectaRow("Field10") = oVectaDR("strField10")
                                oVectaRow("Field11") = oVectaDR("strField11")
                                oVectaRow("Field12") = oVectaDR("strField12")
                                oVectaRow("SubFormated") = oVectaDR("strSubFormated")
                                oVectaRow("VATFormatted") = oVectaDR("strVATFormatted")
                                oVectaRow("TotFormatted") = oVectaDR("strTotFormatted")
                                oVectaRow("Field13") = oVectaDR("dteField13")
                                oVectaRow("Field14") = oVectaDR("dteField14")
                                oVectaRow("DiscPerc") = oVectaDR("decDiscPerc")
                                oVectaRow("DiscAmt") = oVectaDR("decDiscAmt")
                                oVectaRow("DiscAmtF") = oVectaDR("decDiscAmtF")
                                oVectaRow("DiscFormatted") = oVectaDR("strDiscFormatted")
                                oVectaRow("OrdFQDocID") = oVectaDR("strOrdFQDocID")
                                oVectaRow("StatusTypeCode") = oVectaDR("strStatusTypeCode")
                                oVectaRow("Bookmark") = oVectaDR("bitBookmark")
                                oVectaRow("CNReasonCode") = oVectaDR("strCNReasonCode")
                                oVectaRow("IsRepair") = oVectaDR("bitIsRepair")
                                oVectaRow("DelMethodCode") = oVectaDR("strDelMethodCode")
                                oVectaRow("TotalWeight") = oVectaDR("decTotalWeight")
                                oVectaRow("TotalVolWeight") = oVectaDR("decTotalVolWeight")
                                oVectaRow("SOReasonCode") = oVectaDR("strSOReasonCode")
                                oVectaRow("DeliveryCost") = oVectaDR("decDeliveryCost")
                                oVectaRow("DeliveryCostF") = oVectaDR("decDeliveryCostF")
                                oVectaRow("DeliveryCostFormatted") = oVectaDR("strDeliveryCostFormatted")
                                oVectaRow("ShipmentsAuditTrail") = oVectaDR("bitShipmentsAuditTrail")
                                oVectaRow("RevisionNumber") = oVectaDR("intRevisionNumber")
                                oVectaRow("IsLayby") = oVectaDR("bitIsLayby")
                                oVectaRow("StoreNumber") = oVectaDR("strStoreNumber")
                                oVectaRow("EDI") = oVectaDR("strEDI")
                                ' Binary cells are set only when the source is not DBNull.
                                ' Otherwise the cell keeps the DBNull that Rows.Add() gave it, so
                                ' a missing signature leaves a null cell. The source column here
                                ' is CustomerSignature, with no type prefix.
                                If Not IsDBNull(oVectaDR("CustomerSignature")) Then
                                    oVectaRow("CustomerSignature") = oVectaDR("CustomerSignature")
                                End If
                                oVectaRow("IsFromWorkshop") = oVectaDR("bitIsFromWorkshop")
                                oVectaRow("NewsSubscribed") = oVectaDR("bitNewsSubscribed")
                                oVectaRow("Email") = oVectaDR("strEmail")
                                ' DocumentSignature reads varDocumentSignature and TaxObj reads
                                ' imgTaxObj, so each binary column follows its own source naming.
                                ' If either name changes, both the heading and the source name
                                ' here must be updated.
                                If Not IsDBNull(oVectaDR("varDocumentSignature")) Then
                                    oVectaRow("DocumentSignature") = oVectaDR("varDocumentSignature")
                                End If
                                ' The Guid cells are assigned without a DBNull test. A Guid column
                                ' accepts DBNull too, so a NULL uidSessionID also ends up as a
                                ' null cell.
                                oVectaRow("SessionID") = oVectaDR("uidSessionID")
                                oVectaRow("RowUpdated") = oVectaDR("dteRowUpdated")
                                oVectaRow("PartNumber") = oVectaDR("strPartNumber")
                                oVectaRow("Location") = oVectaDR("strLocation")
                                oVectaRow("PartDesc") = oVectaDR("strPartDesc")
                                oVectaRow("Qty") = oVectaDR("decQty")
                                oVectaRow("QtyRemaining") = oVectaDR("decQtyRemaining")
                                oVectaRow("Unit") = oVectaDR("strUnit")
                                oVectaRow("Type") = oVectaDR("intType")
                                oVectaRow("PriceEaExc") = oVectaDR("decPriceEaExc")
                                oVectaRow("LineTotExc") = oVectaDR("decLineTotExc")
                                oVectaRow("LineTaxAmt") = oVectaDR("decLineTaxAmt")
                                oVectaRow("PriceEaInc") = oVectaDR("decPriceEaInc")
                                oVectaRow("LineTotInc") = oVectaDR("decLineTotInc")
                                oVectaRow("TaxCode") = oVectaDR("strTaxCode")
                                If Not IsDBNull(oVectaDR("imgTaxObj")) Then
                                    oVectaRow("TaxObj") = oVectaDR("imgTaxObj")
                                End If
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("IsForeign") = oVectaDR("bitIsForeign")
                                oVectaRow("PriceEaExcF") = oVectaDR("decPriceEaExcF")
                                oVectaRow("LineTotExcF") = oVectaDR("decLineTotExcF")
                                oVectaRow("LineTaxAmtF") = oVectaDR("decLineTaxAmtF")
                                oVectaRow("EaIncTaxF") = oVectaDR("decEaIncTaxF")
                                oVectaRow("TotIncTaxF") = oVectaDR("decTotIncTaxF")
                                oVectaRow("InvField1") = oVectaDR("strInvField1")
                                oVectaRow("InvField2") = oVectaDR("strInvField2")
                                oVectaRow("InvField3") = oVectaDR("strInvField3")
                                oVectaRow("InvField4") = oVectaDR("strInvField4")
                                oVectaRow("InvField5") = oVectaDR("strInvField5")
                                oVectaRow("InvField6") = oVectaDR("strInvField6")
                                oVectaRow("LineField1") = oVectaDR("strLineField1")
                                oVectaRow("LineField2") = oVectaDR("strLineField2")
                                oVectaRow("LineField3") = oVectaDR("strLineField3")
                                oVectaRow("LineField4") = oVectaDR("strLineField4")
                                oVectaRow("LineField5") = oVectaDR("strLineField5")
                                oVectaRow("LineField6") = oVectaDR("strLineField6")
                                oVectaRow("LineField7") = oVectaDR("strLineField7")
                                oVectaRow("LineField8") = oVectaDR("strLineField8")
                                oVectaRow("LineField9") = oVectaDR("strLineField9")
                                oVectaRow("LineField10") = oVectaDR("strLineField10")
                                oVectaRow("LineField11") = oVectaDR("strLineField11")
                                oVectaRow("LineField12") = oVectaDR("strLineField12")
                                oVectaRow("LineDiscPerc") = oVectaDR("decLineDiscPerc")
                                oVectaRow("LineDiscAmt") = oVectaDR("decLineDiscAmt")
                                oVectaRow("LineDiscAmtF") = oVectaDR("decLineDiscAmtF")
                                oVectaRow("DiscountTax") = oVectaDR("bitDiscountTax")
                                oVectaRow("StockQty") = oVectaDR("decStockQty")
                                oVectaRow("StockUnit") = oVectaDR("strStockUnit")
                                oVectaRow("StockQtyRemain") = oVectaDR("decStockQtyRemain")
                                oVectaRow("SalesName") = oVectaDR("strSalesName")
                                oVectaRow("BuyoutCost") = oVectaDR("decBuyoutCost")
                                oVectaRow("ItemWeight") = oVectaDR("decItemWeight")
                                oVectaRow("VolumetricWeight") = oVectaDR("decVolumetricWeight")
                                oVectaRow("bitContainerItem") = oVectaDR("bitContainerItem")
                                oVectaRow("DelCost") = oVectaDR("bitDelCost")
                                oVectaRow("BillingMethod") = oVectaDR("intBillingMethod")
                                ' uidTransactionFieldID and uidContainerItem go into Guid-typed
                                ' cells, while the bitContainerItem flag above is held as text.
                                oVectaRow("TransactionFieldID") = oVectaDR("uidTransactionFieldID")
                                oVectaRow("uidContainerItem") = oVectaDR("uidContainerItem")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Order.csv is written before the quote table is created. A failure in the
                        ' quote read leaves the order export in place and skips the rest of the
                        ' pass.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' The quote export repeats the order export column for column and reads
                        ' the same source names from Vecta.VectaQuote, OrdDocID included. Keeping
                        ' the two blocks identical keeps Quote.csv and Order.csv in the same
                        ' layout.
                        strVectaFileName = strVectaTempDirectory & "Quote.csv"
                        oVectaTable = New DataTable("VectaQuote")
                        oVectaTable.Columns.Add("OrdDocID", GetType(String))
                        oVectaTable.Columns.Add("LineNo", GetType(String))
                        oVectaTable.Columns.Add("SystemDate", GetType(String))
                        oVectaTable.Columns.Add("JournalDate", GetType(String))
                        oVectaTable.Columns.Add("Required", GetType(String))
                        oVectaTable.Columns.Add("UserName", GetType(String))
                        oVectaTable.Columns.Add("CustName", GetType(String))
                        oVectaTable.Columns.Add("SoldTo", GetType(String))
                        oVectaTable.Columns.Add("ShipTo", GetType(String))
                        oVectaTable.Columns.Add("Reference", GetType(String))
                        oVectaTable.Columns.Add("SubTotal", GetType(String))
                        oVectaTable.Columns.Add("VAT", GetType(String))
                        oVectaTable.Columns.Add("Total", GetType(String))
                        oVectaTable.Columns.Add("Notes", GetType(String))
                        oVectaTable.Columns.Add("Printed", GetType(String))
                        oVectaTable.Columns.Add("Emailed", GetType(String))
                        oVectaTable.Columns.Add("Cleared", GetType(String))
                        oVectaTable.Columns.Add("AddInfo", GetType(String))
                        oVectaTable.Columns.Add("SubTotalF", GetType(String))
                        oVectaTable.Columns.Add("VATF", GetType(String))
                        oVectaTable.Columns.Add("TotalF", GetType(String))
                        oVectaTable.Columns.Add("Exchange", GetType(String))
                        oVectaTable.Columns.Add("Term", GetType(String))
                        oVectaTable.Columns.Add("Dept", GetType(String))
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaTable.Columns.Add("Field7", GetType(String))
                        oVectaTable.Columns.Add("Field8", GetType(String))
                        oVectaTable.Columns.Add("Field9", GetType(String))
                        oVectaTable.Columns.Add("Field10", GetType(String))
                        oVectaTable.Columns.Add("Field11", GetType(String))
                        oVectaTable.Columns.Add("Field12", GetType(String))
                        oVectaTable.Columns.Add("SubFormated", GetType(String))
                        oVectaTable.Columns.Add("VATFormatted", GetType(String))
                        oVectaTable.Columns.Add("TotFormatted", GetType(String))
                        oVectaTable.Columns.Add("Field13", GetType(String))
                        oVectaTable.Columns.Add("Field14", GetType(String))
                        oVectaTable.Columns.Add("DiscPerc", GetType(String))
                        oVectaTable.Columns.Add("DiscAmt", GetType(String))
                        oVectaTable.Columns.Add("DiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("DiscFormatted", GetType(String))
                        oVectaTable.Columns.Add("OrdFQDocID", GetType(String))
                        oVectaTable.Columns.Add("StatusTypeCode", GetType(String))
                        oVectaTable.Columns.Add("Bookmark", GetType(String))
                        oVectaTable.Columns.Add("CNReasonCode", GetType(String))
                        oVectaTable.Columns.Add("IsRepair", GetType(String))
                        oVectaTable.Columns.Add("DelMethodCode", GetType(String))
                        oVectaTable.Columns.Add("TotalWeight", GetType(String))
                        oVectaTable.Columns.Add("TotalVolWeight", GetType(String))
                        oVectaTable.Columns.Add("SOReasonCode", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCost", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCostF", GetType(String))
                        oVectaTable.Columns.Add("DeliveryCostFormatted", GetType(String))
                        oVectaTable.Columns.Add("ShipmentsAuditTrail", GetType(String))
                        oVectaTable.Columns.Add("RevisionNumber", GetType(String))
                        oVectaTable.Columns.Add("IsLayby", GetType(String))
                        oVectaTable.Columns.Add("StoreNumber", GetType(String))
                        oVectaTable.Columns.Add("EDI", GetType(String))
                        oVectaTable.Columns.Add("CustomerSignature", GetType(Byte()))
                        oVectaTable.Columns.Add("IsFromWorkshop", GetType(String))
                        oVectaTable.Columns.Add("NewsSubscribed", GetType(String))
                        oVectaTable.Columns.Add("Email", GetType(String))
                        oVectaTable.Columns.Add("DocumentSignature", GetType(Byte()))
                        oVectaTable.Columns.Add("SessionID", GetType(Guid))
                        oVectaTable.Columns.Add("RowUpdated", GetType(String))
                        oVectaTable.Columns.Add("PartNumber", GetType(String))
                        oVectaTable.Columns.Add("Location", GetType(String))
                        oVectaTable.Columns.Add("PartDesc", GetType(String))
                        oVectaTable.Columns.Add("Qty", GetType(String))
                        oVectaTable.Columns.Add("QtyRemaining", GetType(String))
                        oVectaTable.Columns.Add("Unit", GetType(String))
                        oVectaTable.Columns.Add("Type", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExc", GetType(String))
                        oVectaTable.Columns.Add("LineTotExc", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmt", GetType(String))
                        oVectaTable.Columns.Add("PriceEaInc", GetType(String))
                        oVectaTable.Columns.Add("LineTotInc", GetType(String))
                        oVectaTable.Columns.Add("TaxCode", GetType(String))
                        oVectaTable.Columns.Add("TaxObj", GetType(Byte()))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        oVectaTable.Columns.Add("IsForeign", GetType(String))
                        oVectaTable.Columns.Add("PriceEaExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTotExcF", GetType(String))
                        oVectaTable.Columns.Add("LineTaxAmtF", GetType(String))
                        oVectaTable.Columns.Add("EaIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("TotIncTaxF", GetType(String))
                        oVectaTable.Columns.Add("InvField1", GetType(String))
                        oVectaTable.Columns.Add("InvField2", GetType(String))
                        oVectaTable.Columns.Add("InvField3", GetType(String))
                        oVectaTable.Columns.Add("InvField4", GetType(String))
                        oVectaTable.Columns.Add("InvField5", GetType(String))
                        oVectaTable.Columns.Add("InvField6", GetType(String))
                        oVectaTable.Columns.Add("LineField1", GetType(String))
                        oVectaTable.Columns.Add("LineField2", GetType(String))
                        oVectaTable.Columns.Add("LineField3", GetType(String))
                        oVectaTable.Columns.Add("LineField4", GetType(String))
                        oVectaTable.Columns.Add("LineField5", GetType(String))
                        oVectaTable.Columns.Add("LineField6", GetType(String))
                        oVectaTable.Columns.Add("LineField7", GetType(String))
                        oVectaTable.Columns.Add("LineField8", GetType(String))
                        oVectaTable.Columns.Add("LineField9", GetType(String))
                        oVectaTable.Columns.Add("LineField10", GetType(String))
                        oVectaTable.Columns.Add("LineField11", GetType(String))
                        oVectaTable.Columns.Add("LineField12", GetType(String))
                        oVectaTable.Columns.Add("LineDiscPerc", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmt", GetType(String))
                        oVectaTable.Columns.Add("LineDiscAmtF", GetType(String))
                        oVectaTable.Columns.Add("DiscountTax", GetType(String))
                        oVectaTable.Columns.Add("StockQty", GetType(String))
                        oVectaTable.Columns.Add("StockUnit", GetType(String))
                        oVectaTable.Columns.Add("StockQtyRemain", GetType(String))
                        oVectaTable.Columns.Add("SalesName", GetType(String))
                        oVectaTable.Columns.Add("BuyoutCost", GetType(String))
                        oVectaTable.Columns.Add("ItemWeight", GetType(String))
                        oVectaTable.Columns.Add("VolumetricWeight", GetType(String))
                        oVectaTable.Columns.Add("bitContainerItem", GetType(String))
                        oVectaTable.Columns.Add("DelCost", GetType(String))
                        oVectaTable.Columns.Add("BillingMethod", GetType(String))
                        oVectaTable.Columns.Add("TransactionFieldID", GetType(Guid))
                        oVectaTable.Columns.Add("uidContainerItem", GetType(Guid))
                        ' Apart from the source object and the file name, this query and its copy
                        ' loop match the order block line for line.
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaQuote]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("OrdDocID") = oVectaDR("strOrdDocID")
                                oVectaRow("LineNo") = oVectaDR("intLineNo")
                                oVectaRow("SystemDate") = oVectaDR("dteSystemDate")
                                oVectaRow("JournalDate") = oVectaDR("dteJournalDate")
                                oVectaRow("Required") = oVectaDR("dteRequired")
                                oVectaRow("UserName") = oVectaDR("strUserName")
                                oVectaRow("CustName") = oVectaDR("strCustName")
                                oVectaRow("SoldTo") = oVectaDR("strSoldTo")
                                oVectaRow("ShipTo") = oVectaDR("strShipTo")
                                oVectaRow("Reference") = oVectaDR("strReference")
                                oVectaRow("SubTotal") = oVectaDR("decSubTotal")
                                oVectaRow("VAT") = oVectaDR("decVAT")
                                oVectaRow("Total") = oVectaDR("decTotal")
                                oVectaRow("Notes") = oVectaDR("strNotes")
                                oVectaRow("Printed") = oVectaDR("bitPrinted")
                                oVectaRow("Emailed") = oVectaDR("bitEmailed")
                                oVectaRow("Cleared") = oVectaDR("bitCleared")
                                oVectaRow("AddInfo") = oVectaDR("strAddInfo")
                                oVectaRow("SubTotalF") = oVectaDR("decSubTotalF")
                                oVectaRow("VATF") = oVectaDR("decVATF")
                                oVectaRow("TotalF") = oVectaDR("decTotalF")
                                oVectaRow("Exchange") = oVectaDR("decExchange")
                                oVectaRow("Term") = oVectaDR("strTerm")
                                oVectaRow("Dept") = oVectaDR("intDept")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")
                                oVectaRow("Field7") = oVectaDR("strField7")
                                oVectaRow("Field8") = oVectaDR("strField8")
                                oVectaRow("Field9") = oVectaDR("strField9")
                                oVectaRow("Field10") = oVectaDR("strField10")
                                oVectaRow("Field11") = oVectaDR("strField11")
                                oVectaRow("Field12") = oVectaDR("strField12")
                                oVectaRow("SubFormated") = oVectaDR("strSubFormated")
                                oVectaRow("VATFormatted") = oVectaDR("strVATFormatted")
                                oVectaRow("TotFormatted") = oVectaDR("strTotFormatted")
                                oVectaRow("Field13") = oVectaDR("dteField13")
                                oVectaRow("Field14") = oVectaDR("dteField14")
                                oVectaRow("DiscPerc") = oVectaDR("decDiscPerc")
                                oVectaRow("DiscAmt") = oVectaDR("decDiscAmt")
                                oVectaRow("DiscAmtF") = oVectaDR("decDiscAmtF")
                                oVectaRow("DiscFormatted") = oVectaDR("strDiscFormatted")
                                oVectaRow("OrdFQDocID") = oVectaDR("strOrdFQDocID")
                                oVectaRow("StatusTypeCode") = oVectaDR("strStatusTypeCode")
                                oVectaRow("Bookmark") = oVectaDR("bitBookmark")
                                oVectaRow("CNReasonCode") = oVectaDR("strCNReasonCode")
                                oVectaRow("IsRepair") = oVectaDR("bitIsRepair")
                                oVectaRow("DelMethodCode") = oVectaDR("strDelMethodCode")
                                oVectaRow("TotalWeight") = oVectaDR("decTotalWeight")
                                oVectaRow("TotalVolWeight") = oVectaDR("decTotalVolWeight")
                                oVectaRow("SOReasonCode") = oVectaDR("strSOReasonCode")
                                oVectaRow("DeliveryCost") = oVectaDR("decDeliveryCost")
                                oVectaRow("DeliveryCostF") = oVectaDR("decDeliveryCostF")
                                oVectaRow("DeliveryCostFormatted") = oVectaDR("strDeliveryCostFormatted")
                                oVectaRow("ShipmentsAuditTrail") = oVectaDR("bitShipmentsAuditTrail")
                                oVectaRow("RevisionNumber") = oVectaDR("intRevisionNumber")
                                oVectaRow("IsLayby") = oVectaDR("bitIsLayby")
                                oVectaRow("StoreNumber") = oVectaDR("strStoreNumber")
                                oVectaRow("EDI") = oVectaDR("strEDI")
                                ' As in the order block, the three binary cells are filled only
                                ' from non-null sources, and the Guid cells take DBNull directly.
                                If Not IsDBNull(oVectaDR("CustomerSignature")) Then
                                    oVectaRow("CustomerSignature") = oVectaDR("CustomerSignature")
                                End If
                                oVectaRow("IsFromWorkshop") = oVectaDR("bitIsFromWorkshop")
                                oVectaRow("NewsSubscribed") = oVectaDR("bitNewsSubscribed")
                                oVectaRow("Email") = oVectaDR("strEmail")
                                If Not IsDBNull(oVectaDR("varDocumentSignature")) Then
                                    oVectaRow("DocumentSignature") = oVectaDR("varDocumentSignature")
                                End If
                                oVectaRow("SessionID") = oVectaDR("uidSessionID")
                                oVectaRow("RowUpdated") = oVectaDR("dteRowUpdated")
                                oVectaRow("PartNumber") = oVectaDR("strPartNumber")
                                oVectaRow("Location") = oVectaDR("strLocation")
                                oVectaRow("PartDesc") = oVectaDR("strPartDesc")
                                oVectaRow("Qty") = oVectaDR("decQty")
                                oVectaRow("QtyRemaining") = oVectaDR("decQtyRemaining")
                                oVectaRow("Unit") = oVectaDR("strUnit")
                                oVectaRow("Type") = oVectaDR("intType")
                                oVectaRow("PriceEaExc") = oVectaDR("decPriceEaExc")
                                oVectaRow("LineTotExc") = oVectaDR("decLineTotExc")
                                oVectaRow("LineTaxAmt") = oVectaDR("decLineTaxAmt")
                                oVectaRow("PriceEaInc") = oVectaDR("decPriceEaInc")
                                oVectaRow("LineTotInc") = oVectaDR("decLineTotInc")
                                oVectaRow("TaxCode") = oVectaDR("strTaxCode")
                                If Not IsDBNull(oVectaDR("imgTaxObj")) Then
                                    oVectaRow("TaxObj") = oVectaDR("imgTaxObj")
                                End If
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("IsForeign") = oVectaDR("bitIsForeign")
                                oVectaRow("PriceEaExcF") = oVectaDR("decPriceEaExcF")
                                oVectaRow("LineTotExcF") = oVectaDR("decLineTotExcF")
                                oVectaRow("LineTaxAmtF") = oVectaDR("decLineTaxAmtF")
                                oVectaRow("EaIncTaxF") = oVectaDR("decEaIncTaxF")
                                oVectaRow("TotIncTaxF") = oVectaDR("decTotIncTaxF")
                                oVectaRow("InvField1") = oVectaDR("strInvField1")
                                oVectaRow("InvField2") = oVectaDR("strInvField2")
                                oVectaRow("InvField3") = oVectaDR("strInvField3")
                                oVectaRow("InvField4") = oVectaDR("strInvField4")
                                oVectaRow("InvField5") = oVectaDR("strInvField5")
                                oVectaRow("InvField6") = oVectaDR("strInvField6")
                                oVectaRow("LineField1") = oVectaDR("strLineField1")
                                oVectaRow("LineField2") = oVectaDR("strLineField2")
                                oVectaRow("LineField3") = oVectaDR("strLineField3")
                                oVectaRow("LineField4") = oVectaDR("strLineField4")
                                oVectaRow("LineField5") = oVectaDR("strLineField5")
                                oVectaRow("LineField6") = oVectaDR("strLineField6")
                                oVectaRow("LineField7") = oVectaDR("strLineField7")
                                oVectaRow("LineField8") = oVectaDR("strLineField8")
                                oVectaRow("LineField9") = oVectaDR("strLineField9")
                                oVectaRow("LineField10") = oVectaDR("strLineField10")
                                oVectaRow("LineField11") = oVectaDR("strLineField11")
                                oVectaRow("LineField12") = oVectaDR("strLineField12")
                                oVectaRow("LineDiscPerc") = oVectaDR("decLineDiscPerc")
                                oVectaRow("LineDiscAmt") = oVectaDR("decLineDiscAmt")
                                oVectaRow("LineDiscAmtF") = oVectaDR("decLineDiscAmtF")
                                oVectaRow("DiscountTax") = oVectaDR("bitDiscountTax")
                                oVectaRow("StockQty") = oVectaDR("decStockQty")
                                oVectaRow("StockUnit") = oVectaDR("strStockUnit")
                                oVectaRow("StockQtyRemain") = oVectaDR("decStockQtyRemain")
                                oVectaRow("SalesName") = oVectaDR("strSalesName")
                                oVectaRow("BuyoutCost") = oVectaDR("decBuyoutCost")
                                oVectaRow("ItemWeight") = oVectaDR("decItemWeight")
                                oVectaRow("VolumetricWeight") = oVectaDR("decVolumetricWeight")
                                oVectaRow("bitContainerItem") = oVectaDR("bitContainerItem")
                                oVectaRow("DelCost") = oVectaDR("bitDelCost")
                                oVectaRow("BillingMethod") = oVectaDR("intBillingMethod")
                                oVectaRow("TransactionFieldID") = oVectaDR("uidTransactionFieldID")
                                oVectaRow("uidContainerItem") = oVectaDR("uidContainerItem")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Quote.csv is complete here. The supplier table that follows is the last
                        ' one to declare a non-String column.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' Besides Order and Quote, the supplier table is the only one with a
                        ' non-String column: ID is a Guid taken from uID.
                        strVectaFileName = strVectaTempDirectory & "Supplier.csv"
                        oVectaTable = New DataTable("VectaSupplier")
                        oVectaTable.Columns.Add("ID", GetType(Guid))
                        oVectaTable.Columns.Add("VendName", GetType(String))
                        oVectaTable.Columns.Add("VendDesc", GetType(String))
                        oVectaTable.Columns.Add("Street1", GetType(String))
                        oVectaTable.Columns.Add("Street2", GetType(String))
                        oVectaTable.Columns.Add("City", GetType(String))
                        oVectaTable.Columns.Add("Province", GetType(String))
                        oVectaTable.Columns.Add("Postal", GetType(String))
                        oVectaTable.Columns.Add("Phone", GetType(String))
                        oVectaTable.Columns.Add("CellPhone", GetType(String))
                        oVectaTable.Columns.Add("Fax", GetType(String))
                        oVectaTable.Columns.Add("Email", GetType(String))
                        oVectaTable.Columns.Add("VAT", GetType(String))
                        oVectaTable.Columns.Add("CK", GetType(String))
                        oVectaTable.Columns.Add("BalDue", GetType(String))
                        oVectaTable.Columns.Add("YTDPurch", GetType(String))
                        oVectaTable.Columns.Add("OpenOrders", GetType(String))
                        oVectaTable.Columns.Add("DelMethod", GetType(String))
                        oVectaTable.Columns.Add("InventoryVendor", GetType(String))
                        oVectaTable.Columns.Add("ExpenseVendor", GetType(String))
                        oVectaTable.Columns.Add("ExpAcct", GetType(String))
                        oVectaTable.Columns.Add("Inactive", GetType(String))
                        oVectaTable.Columns.Add("LastUpdated", GetType(String))
                        oVectaTable.Columns.Add("Contact", GetType(String))
                        oVectaTable.Columns.Add("Field1", GetType(String))
                        oVectaTable.Columns.Add("Field2", GetType(String))
                        oVectaTable.Columns.Add("Field3", GetType(String))
                        oVectaTable.Columns.Add("Field4", GetType(String))
                        oVectaTable.Columns.Add("Field5", GetType(String))
                        oVectaTable.Columns.Add("Field6", GetType(String))
                        oVectaTable.Columns.Add("TaxCode", GetType(String))
                        oVectaTable.Columns.Add("Since", GetType(String))
                        oVectaTable.Columns.Add("Notes", GetType(String))
                        oVectaTable.Columns.Add("Country", GetType(String))
                        oVectaTable.Columns.Add("Term", GetType(String))
                        oVectaTable.Columns.Add("Dept", GetType(String))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        ' BalDueF, YTDPurchF and OpenOrdersF are declared after Currency, apart
                        ' from BalDue, YTDPurch and OpenOrders, and each is read from its own
                        ' F-suffixed source column.
                        oVectaTable.Columns.Add("BalDueF", GetType(String))
                        oVectaTable.Columns.Add("YTDPurchF", GetType(String))
                        oVectaTable.Columns.Add("OpenOrdersF", GetType(String))
                        oVectaTable.Columns.Add("Field7", GetType(String))
                        oVectaTable.Columns.Add("Field8", GetType(String))
                        oVectaTable.Columns.Add("Field9", GetType(String))
                        oVectaTable.Columns.Add("Field10", GetType(String))
                        oVectaTable.Columns.Add("Field11", GetType(String))
                        oVectaTable.Columns.Add("Field12", GetType(String))
                        oVectaTable.Columns.Add("VendCategory", GetType(String))
                        oVectaTable.Columns.Add("CountryCode", GetType(String))
                        oVectaTable.Columns.Add("TenderType", GetType(String))
                        oVectaTable.Columns.Add("TradeDiscPerc", GetType(String))
                        oVectaTable.Columns.Add("Website", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaSupplier]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                ' uID fills the Guid cell directly. A NULL leaves a null cell, and
                                ' a value that is not a Guid makes the assignment throw.
                                oVectaRow("ID") = oVectaDR("uID")
                                oVectaRow("VendName") = oVectaDR("strVendName")
                                oVectaRow("VendDesc") = oVectaDR("strVendDesc")
                                oVectaRow("Street1") = oVectaDR("strStreet1")
                                oVectaRow("Street2") = oVectaDR("strStreet2")
                                oVectaRow("City") = oVectaDR("strCity")
                                oVectaRow("Province") = oVectaDR("strProvince")
                                oVectaRow("Postal") = oVectaDR("strPostal")
                                oVectaRow("Phone") = oVectaDR("strPhone")
                                oVectaRow("CellPhone") = oVectaDR("strCellPhone")
                                oVectaRow("Fax") = oVectaDR("strFax")
                                oVectaRow("Email") = oVectaDR("strEmail")
                                oVectaRow("VAT") = oVectaDR("strVAT")
                                oVectaRow("CK") = oVectaDR("strCK")
                                oVectaRow("BalDue") = oVectaDR("decBalDue")
                                oVectaRow("YTDPurch") = oVectaDR("decYTDPurch")
                                oVectaRow("OpenOrders") = oVectaDR("decOpenOrders")
                                oVectaRow("DelMethod") = oVectaDR("intDelMethod")
                                oVectaRow("InventoryVendor") = oVectaDR("bitInventoryVendor")
                                oVectaRow("ExpenseVendor") = oVectaDR("bitExpenseVendor")
                                oVectaRow("ExpAcct") = oVectaDR("intExpAcct")
                                oVectaRow("Inactive") = oVectaDR("bitInactive")
                                oVectaRow("LastUpdated") = oVectaDR("dteLastUpdated")
                                oVectaRow("Contact") = oVectaDR("strContact")
                                oVectaRow("Field1") = oVectaDR("strField1")
                                oVectaRow("Field2") = oVectaDR("strField2")
                                oVectaRow("Field3") = oVectaDR("strField3")
                                oVectaRow("Field4") = oVectaDR("strField4")
                                oVectaRow("Field5") = oVectaDR("strField5")
                                oVectaRow("Field6") = oVectaDR("strField6")
                                oVectaRow("TaxCode") = oVectaDR("strTaxCode")
                                oVectaRow("Since") = oVectaDR("dteSince")
                                oVectaRow("Notes") = oVectaDR("strNotes")
                                oVectaRow("Country") = oVectaDR("strCountry")
                                oVectaRow("Term") = oVectaDR("strTerm")
                                oVectaRow("Dept") = oVectaDR("intDept")
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("BalDueF") = oVectaDR("decBalDueF")
                                oVectaRow("YTDPurchF") = oVectaDR("decYTDPurchF")
                                oVectaRow("OpenOrdersF") = oVectaDR("decOpenOrdersF")
                                oVectaRow("Field7") = oVectaDR("strField7")
                                oVectaRow("Field8") = oVectaDR("strField8")
                                oVectaRow("Field9") = oVectaDR("strField9")
                                oVectaRow("Field10") = oVectaDR("strField10")
                                oVectaRow("Field11") = oVectaDR("strField11")
                                oVectaRow("Field12") = oVectaDR("strField12")
                                oVectaRow("VendCategory") = oVectaDR("strVendCategory")
                                oVectaRow("CountryCode") = oVectaDR("strCountryCode")
                                oVectaRow("TenderType") = oVectaDR("strTenderType")
                                oVectaRow("TradeDiscPerc") = oVectaDR("decTradeDiscPerc")
                                oVectaRow("Website") = oVectaDR("strWebsite")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' Supplier.csv is exported before the vendor transactions are read, so its
                        ' rows reflect the source as it stood when its own query ran.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        ' Vendor transactions carry two identifiers, lngVendTrID and lngID,
                        ' exported as VendTrID and ID. Both are held as text, unlike the
                        ' supplier's Guid ID.
                        strVectaFileName = strVectaTempDirectory & "VendorTrans.csv"
                        oVectaTable = New DataTable("VectaVendorTrans")
                        oVectaTable.Columns.Add("VendTrID", GetType(String))
                        oVectaTable.Columns.Add("VendName", GetType(String))
                        oVectaTable.Columns.Add("SystemDate", GetType(String))
                        oVectaTable.Columns.Add("UserName", GetType(String))
                        oVectaTable.Columns.Add("InvPDocID", GetType(String))
                        oVectaTable.Columns.Add("PoNumber", GetType(String))
                        oVectaTable.Columns.Add("InvAmount", GetType(String))
                        oVectaTable.Columns.Add("Currency", GetType(String))
                        oVectaTable.Columns.Add("ID", GetType(String))
                        oVectaTable.Columns.Add("JournalDate", GetType(String))
                        oVectaTable.Columns.Add("Amount", GetType(String))
                        oVectaTable.Columns.Add("TransType", GetType(String))
                        oVectaTable.Columns.Add("AmtOwingAtTime", GetType(String))
                        oVectaTable.Columns.Add("Reversed", GetType(String))
                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaVendorTrans]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("VendTrID") = oVectaDR("lngVendTrID")
                                oVectaRow("VendName") = oVectaDR("strVendName")
                                oVectaRow("SystemDate") = oVectaDR("dteSystemDate")
                                oVectaRow("UserName") = oVectaDR("strUserName")
                                oVectaRow("InvPDocID") = oVectaDR("strInvPDocID")
                                oVectaRow("PoNumber") = oVectaDR("strPoNumber")
                                oVectaRow("InvAmount") = oVectaDR("decInvAmount")
                                oVectaRow("Currency") = oVectaDR("strCurrency")
                                oVectaRow("ID") = oVectaDR("lngID")
                                oVectaRow("JournalDate") = oVectaDR("dteJournalDate")
                                oVectaRow("Amount") = oVectaDR("decAmount")
                                oVectaRow("TransType") = oVectaDR("intTransType")
                                oVectaRow("AmtOwingAtTime") = oVectaDR("decAmtOwingAtTime")
                                ' bitReversed is exported like the other flags, so reversed
                                ' transactions stay in the file and are marked rather than
                                ' removed.
                                oVectaRow("Reversed") = oVectaDR("bitReversed")

                            Loop
                            oVectaDR.Close()
                        End Using

                        ' After this export the method writes an informational log entry, the only
                        ' one outside its error paths, before it starts the product vendor block.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                        'Export vecta product vendor file

                        WriteLogEntry("Vecta Sync - Product Vendor Fetch And Upload Started.", EventLogEntryType.Information)

                        ' ProductVendor is the last table. When its export returns, the If block
                        ' ends and the Finally closes the connection before the next entry is
                        ' tried.
                        strVectaFileName = strVectaTempDirectory & "ProductVendor.csv"
                        oVectaTable = New DataTable("VectaProductVendor")
                        oVectaTable.Columns.Add("PartNumber", GetType(String))
                        oVectaTable.Columns.Add("VendName", GetType(String))
                        oVectaTable.Columns.Add("ItemCode", GetType(String))
                        oVectaTable.Columns.Add("ItemDesc", GetType(String))
                        oVectaTable.Columns.Add("WarrantyDays", GetType(String))
                        oVectaTable.Columns.Add("Price", GetType(String))
                        oVectaTable.Columns.Add("Preferred", GetType(String))
                        oVectaTable.Columns.Add("DiscPerc", GetType(String))
                        oVectaTable.Columns.Add("LocalPrice", GetType(String))
                        oVectaTable.Columns.Add("LandedCostFactor", GetType(String))

                        oVectaQueryCmd = New SqlClient.SqlCommand("SELECT * FROM [dbo].[Vecta.VectaProductVendor]", oVectaConnection)
                        oVectaQueryCmd.CommandTimeout = CInt(cSettings.VectaTimeOut)
                        Using oVectaDR As SqlClient.SqlDataReader = oVectaQueryCmd.ExecuteReader
                            Do While oVectaDR.Read = True
                                Dim oVectaRow As DataRow = oVectaTable.Rows.Add()

                                oVectaRow("PartNumber") = oVectaDR("strPartNumber")
                                oVectaRow("VendName") = oVectaDR("strVendName")
                                oVectaRow("ItemCode") = oVectaDR("strItemCode")
                                oVectaRow("ItemDesc") = oVectaDR("strItemDesc")
                                ' intWarrantyDays and the price, discount and landed cost decimals
                                ' are copied as text. LocalPrice is read from decLocalPrice, not
                                ' derived here from Price and DiscPerc.
                                oVectaRow("WarrantyDays") = oVectaDR("intWarrantyDays")
                                oVectaRow("Price") = oVectaDR("decPrice")
                                oVectaRow("Preferred") = oVectaDR("bitPreferred")
                                oVectaRow("DiscPerc") = oVectaDR("decDiscPerc")
                                oVectaRow("LocalPrice") = oVectaDR("decLocalPrice")
                                oVectaRow("LandedCostFactor") = oVectaDR("decLandedCostFactor")

                            Loop
                            oVectaDR.Close()

                        End Using

                        ' If this last export succeeds, control passes to the Finally and the
                        ' inner loop goes on to the next entry. No success message is logged or
                        ' e-mailed.
                        ExportDataTableToCSV(oVectaTable, strVectaFileName)
                    End If
                Catch ex As Exception
                    ' The same text is used whether the database, a conversion or an export
                    ' failed. Only ex.Message tells the causes apart.
                    WriteLogEntry("Unable to synchronize to Vecta FTP Site by using Vecta Sync Settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to synchronize to Vecta FTP Site by using Vecta Sync Settings. Error: " & ex.Message, strEmailSubject)
                    ' Exit Sub inside the Catch still runs the Finally below, so the connection is
                    ' closed before the method returns. The remaining entries and servers are
                    ' skipped.
                    Exit Sub
                Finally
                    ' Closing is wrapped in its own Try with an empty Catch. An error while
                    ' closing then cannot replace the exception being handled or stop the loop
                    ' from moving on.
                    Try
                        ' Any state other than Closed, including Broken after a failed command,
                        ' leads to Close here.
                        If oVectaConnection.State <> ConnectionState.Closed Then
                            oVectaConnection.Close()
                        End If
                    Catch
                    End Try
                End Try

            Next

        Next

    End Sub

End Class
End Namespace
