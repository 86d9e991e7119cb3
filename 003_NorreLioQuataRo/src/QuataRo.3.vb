' Exports a fixed set of SQL Server tables to CSV files and uploads each file to an FTP site, once
' for every configured database that matches a configured server. VectaSync reads one objSettings,
' stamps and saves the last-sync time, then pairs every server that objSettings enumerates with
' every entry of the VectaDatabase setting. Each matching pair yields a connection string, and
' that one connection serves every query for that database. Per database, the first row of
' tblCoOpts decides whether to export and supplies the FTP path and credentials. The 14 exports
' then each fill a DataTable, write it through ExportDataTableToCSV to a shared local folder, and
' replace the remote file under /Import. Failures are reported through WriteLogEntry and
' SendEmail: an upload failure affects only its own file, while any other failure ends the method.
Imports System.Data
Imports System.ServiceModel
Imports System.ServiceProcess
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data.SqlClient
Imports NorreLio.QuataRo.Common
Imports Microsoft.Win32

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Takes no arguments and returns nothing, so all results are side effects: CSV files in the
    ''' AppData folder, FTP uploads, event-log entries and emails. For each matching database it
    ''' runs in a fixed order: the tblCoOpts row, then the 14 table exports from Options through
    ''' ProductVendor. That order decides what has already happened when something fails. A query or
    ''' export exception ends the method, so the later tables of that database, and every later
    ''' database, are not touched on the remote site in that run.
    ''' </summary>
    Private Sub VectaSync()
        'Vecta Sync Subroutine
        Dim ErrSubject As String = "Obberen Vecta Synchronization Notification"
        ' One instance carries both the sync settings this method reads (VectaInstance,
        ' VectaDatabase, VectaTimeOut, VectaLastSync) and the list of clSettingsServers that the
        ' outer For Each walks. The same instance is used for the whole run and is never rebuilt,
        ' so the values it holds at this point drive every server, entry and query below.
        Dim objSettings As New clSettings
        ' Declared here because the outer For Each uses it as its control variable. On each pass
        ' it holds the current server, whose InstanceNameFormatted is compared with each entry and
        ' whose ReturnVectaConnectString builds the connection string.
        Dim InstanceDBDetails As clSettingsServers
        'Check if the Vecta Sync Settings have been setup properly
        Try
            ' Both settings must be non-empty before any work starts. Or evaluates both sides, and
            ' in Visual Basic a Nothing string compares equal to "", so an unset value fails this
            ' test just as a blank one does. VectaInstance is only tested here; the loops below
            ' never read it. VectaDatabase, by contrast, is parsed for every server in the run.
            If objSettings.VectaInstance = "" Or objSettings.VectaDatabase = "" Then
                ' The throw stays inside this Try, so a missing setting and an exception raised
                ' while reading either settings property both end up in the same Catch and produce
                ' the same log entry and email.
                Throw New Exception("Vecta Sync Settings have not been setup properly.")
            End If

        Catch ex As Exception
            ' The method returns after this report because without both settings there is nothing
            ' to sync. The return comes before the last-sync stamp below is set and saved, so a
            ' misconfigured run leaves VectaLastSync as it was and is not recorded as a run.
            WriteLogEntry("Vecta Sync Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            ' The same text goes to the event log and to email, with the exception message
            ' appended after a fixed prefix. For the check above, that message is the one from the
            ' throw.
            SendEmail("Vecta Sync Settings Access Error: " & ex.Message, ErrSubject)
            Exit Sub
        End Try
        ' The run is recorded as TimerBackup records LastBackup, so TimerVecta's rule counts from it.
        objSettings.VectaLastSync = Now
        ' SaveSettings is the only place this method writes settings, and it runs once, before
        ' either loop. Nothing later records how far the export got, which databases succeeded, or
        ' which uploads failed.
        objSettings.SaveSettings()

        ' strConn is declared outside both loops. It is set to "" only here, once per run. Each
        ' matching entry sets it before it is used, and other entries are skipped.
        Dim strConn As String = ""
        ' Every configured server is compared with every database entry. With 2 servers and 3
        ' entries, the match test runs 6 times, and each matching pair creates, opens and closes
        ' its own SqlConnection.
        For Each InstanceDBDetails In objSettings
            ' The VectaDatabase setting is a list of entries separated by "$$". Each entry is an
            ' instance name and a database name separated by a comma. StringSplitOptions.None
            ' keeps empty pieces, so a trailing "$$" leaves an empty last entry. That entry
            ' matches no server whose formatted name is non-empty, and Continue For skips it. The
            ' split is repeated for every server and gives the same array each time.
            Dim syncDBArray() As String = objSettings.VectaDatabase.Split(New String() {"$$"}, System.StringSplitOptions.None)
            ' Count on the array gives the same number as its Length, so the index runs from 0 to
            ' Length - 1 and visits every entry once for each server. With an empty setting the
            ' loop would not run, but the check at the top has already returned in that case.
            For syncDBArrayCount = 0 To syncDBArray.Count - 1
                ' Each entry is trimmed, split on commas, and each piece is trimmed again where it
                ' is used. For the setting "SQL01\MAIN, Sales $$ SQL02,Stock", the first entry
                ' becomes {"SQL01\MAIN", " Sales"}, giving instance SQL01\MAIN and database Sales.
                ' Only the first two pieces are read, so in "SQL01,Db,Extra" the database is Db
                ' and Extra is ignored.
                Dim syncSingleDBArray() As String = syncDBArray(syncDBArrayCount).Trim.Split(",")
                ' StrComp with vbTextCompare returns 0 when the two strings are equal apart from
                ' case. A setting entry of "sql01\main" therefore matches a server whose
                ' InstanceNameFormatted is "SQL01\MAIN". The setting must match that property's
                ' text apart from case. One server can match several entries, and each match is a
                ' separate database sync with its own connection.
                If StrComp(syncSingleDBArray(0).Trim, InstanceDBDetails.InstanceNameFormatted, vbTextCompare) = 0 Then
                    ' ReturnVectaConnectString on the matched server turns the database name from
                    ' the entry into the connection string. That string is the only link between
                    ' the settings entry and the SqlConnection opened below. strConn is
                    ' overwritten on every match, so each database connects with the string built
                    ' for its own entry.
                    strConn = InstanceDBDetails.ReturnVectaConnectString(syncSingleDBArray(1).Trim)
                Else
                    ' A non-matching entry goes straight to the next index of the inner loop, so
                    ' nothing below runs for it: no connection, no log entry, no email. A server
                    ' with no matching entry produces no output at all. A setting that matches no
                    ' server makes the run silent after the stamp has been saved.
                    Continue For
                End If
                'Check if strConnect is widthin the loop so we can throw an error if it is not found.
                Try
                    ' This check runs once per matching database entry, after the match test. If
                    ' strConn is empty it ends the whole run, not just this entry. The throw only
                    ' routes into the log-and-email Catch just below.
                    If strConn = "" Then
                        ' Uses the same message text as the settings check at the top, so this
                        ' case produces the same kind of log entry and email as a missing setting.
                        Throw New Exception("Vecta Sync Settings have not been setup properly.")
                    End If
                Catch ex As Exception
                    WriteLogEntry("Vecta Sync Settings Access Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Vecta Sync Settings Access Error: " & ex.Message, ErrSubject)
                    ' Exit Sub here leaves before any connection exists for this entry, so there
                    ' is nothing to close. Every entry and server after this point is skipped
                    ' until the next call of the method.
                    Exit Sub
                End Try


                'Connect to the Vecta Database
                Dim VectaDBConn As New System.Data.SqlClient.SqlConnection(strConn)
                ' Everything from opening the connection to the last upload sits in this one Try.
                ' Any failure not handled further in, whether opening, reading tblCoOpts, building
                ' the FTP client, creating the folder, querying a table or writing a CSV, is
                ' reported once in the Catch below, and the Finally still closes the connection.
                ' Upload failures never reach this level because each upload has its own Try.
                Try
                    ' A newly constructed SqlConnection starts Closed, so Open runs here every
                    ' time. Open throws when the server, database or login in strConn is not
                    ' usable, and that exception goes to the Catch at the end of this block, which
                    ' ends the method.
                    If VectaDBConn.State = ConnectionState.Closed Then VectaDBConn.Open()

                    'Check if Vecta Sync Options are in place
                    Dim VectaTransferEnabled As Boolean = False
                    ' The three FTP values start empty and are replaced from tblCoOpts below. If
                    ' the read fails first, control has already moved to the Catch, which returns,
                    ' so these empty values are never passed to the FTP client.
                    Dim VectaFTPPath As String = ""
                    Dim VectaFTPUserID As String = ""
                    Dim VectaFTPPassword As String = ""
                    ' Only the first row of tblCoOpts is used, because Read is called once and its
                    ' columns are taken from that row; further rows are ignored. If the table is
                    ' empty, Read returns False and reading Item then throws, which ends the
                    ' method through the outer Catch. This command keeps SqlCommand's default
                    ' timeout of 30 seconds, unlike the table queries below.
                    Dim VectaCoOptsCmd As New SqlCommand("SELECT bitIsVectaRead, strVectaFTPPath, strVectaFTPUserID, strVectaFTPPassword " &
                                                          "FROM tblCoOpts", VectaDBConn)
                    ' Every later ExecuteReader in this method runs on the same VectaDBConn. A
                    ' SqlConnection allows only one open reader at a time unless multiple active
                    ' result sets are enabled, so each reader is closed before the next query
                    ' starts. The Using block disposes the reader as well, so the explicit Close
                    ' is followed by a dispose that does nothing more.
                    Using reader As SqlDataReader = VectaCoOptsCmd.ExecuteReader

                        'Input the values into the variables above
                        reader.Read()
                        ' The bit column is converted to Boolean on assignment. A NULL in
                        ' bitIsVectaRead cannot be converted and throws an InvalidCastException,
                        ' which is handled like any other failure for this database: it is logged,
                        ' emailed, and the method ends.
                        VectaTransferEnabled = reader.Item("bitIsVectaRead")
                        ' The stored path, user ID and password are each passed through
                        ' oEnc.uDecryptString with Ownership2017 before use. The results go to the
                        ' FTP client exactly as returned, so the path must come out in the form
                        ' the FTPclient constructor expects.
                        VectaFTPPath = oEnc.uDecryptString(reader.Item("strVectaFTPPath"), Ownership2017)
                        VectaFTPUserID = oEnc.uDecryptString(reader.Item("strVectaFTPUserID"), Ownership2017)
                        VectaFTPPassword = oEnc.uDecryptString(reader.Item("strVectaFTPPassword"), Ownership2017)
                        reader.Close()
                    End Using

                    'Check what is the value of the variables obtained
                    If VectaTransferEnabled = True Then
                        'If the option in Obberen to Allow Vecta  Synchronization is set to Yes then begin the export process
                        'Use the FTP credentials and initializing FTPclient object
                        Dim VectaFtpClient As New NorreLio.QuataRo.Utilities.FTP.FTPclient(VectaFTPPath, VectaFTPUserID, VectaFTPPassword)

                        'Create the Vecta Sync temp folder in AppData
                        Dim VectaAppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Obberen\Vecta\"
                        ' ApplicationData resolves under the profile of the account the service
                        ' runs as. CreateDirectory also creates the Obberen folder if it is
                        ' absent. Every company in the run writes to these same local file names,
                        ' one company after another.
                        If Not Directory.Exists(VectaAppDataPath) Then Directory.CreateDirectory(VectaAppDataPath)

                        '--------------------------------------------------------
                        'Vecta Options
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Options Fetch and Upload Started.", EventLogEntryType.Information)
                        ' Every section from here to ProductVendor follows the same steps. It
                        ' declares the table's columns in the order they will appear in the table,
                        ' runs SELECT * against one source object, copies each row by column name,
                        ' writes the CSV, logs, and then deletes and re-uploads the remote copy.
                        ' Only the delete and upload are guarded per section.
                        Dim VectaOptionsFile As String = VectaAppDataPath & "Options.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaOptionsDataTable As New DataTable("VectaOptions")

                        'Add the columns to the data table based on the sent parameters
                        VectaOptionsDataTable.Columns.Add("Code", GetType(String))
                        ' Columns are looked up by name, so the Row("...") assignments below must
                        ' use exactly these names. Assigning to a name that was never added throws
                        ' an ArgumentException, which ends the method through the outer Catch. The
                        ' order of these Add calls, not the source's column order, fixes the
                        ' column order of the exported table.
                        VectaOptionsDataTable.Columns.Add("Description", GetType(String))
                        VectaOptionsDataTable.Columns.Add("Value", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaOptionsCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaOptions]"
                        ' The query selects every column, but the loop reads only Code,
                        ' Description and Value by name. Extra columns in the source are ignored.
                        ' A missing or renamed column throws IndexOutOfRangeException on the first
                        ' row, so Options.csv is not written and the method ends through the outer
                        ' Catch.
                        Dim VectaOptionsCmd As New SqlCommand(VectaOptionsCmdText, VectaDBConn)
                        ' CommandTimeout is in seconds, and 0 means the query never times out. The
                        ' same VectaTimeOut value is applied to all 14 table queries in this
                        ' method. A query that runs longer than this throws a SqlException, which
                        ' ends the run through the outer Catch.
                        VectaOptionsCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaOptionsDataReader As SqlDataReader = VectaOptionsCmd.ExecuteReader

                            ' Rows are copied one at a time as the reader advances. An empty
                            ' source leaves the table with its three columns and no rows. The
                            ' export and the delete-and-upload still run with that empty table, so
                            ' the remote copy is still replaced.
                            While VectaOptionsDataReader.Read
                                ' Rows.Add with no values appends a row whose columns all start as
                                ' DBNull, and each assignment then fills one column. Because every
                                ' column here is String, a value of another type from the reader
                                ' is stored as its text form, and a NULL from the source is stored
                                ' as DBNull.
                                Dim Row As DataRow = VectaOptionsDataTable.Rows.Add()
                                Row("Code") = VectaOptionsDataReader.Item("Code")
                                Row("Description") = VectaOptionsDataReader.Item("Description")
                                Row("Value") = VectaOptionsDataReader.Item("Value")
                            End While
                            ' Closing the reader here frees the shared connection before the next
                            ' section runs its own ExecuteReader. From this point the Options data
                            ' lives only in VectaOptionsDataTable.
                            VectaOptionsDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaOptionsDataTable, VectaOptionsFile)
                        ' The success log comes after ExportDataTableToCSV returns. A failure
                        ' while writing the file skips this log, skips the upload, and goes to the
                        ' outer Catch, which ends the method without exporting any later table.
                        WriteLogEntry("Vecta Sync - Options File Created Successfully.", EventLogEntryType.Information)

                        ' The remote delete and the upload share one Try. An exception from either
                        ' is logged and emailed here, and the run continues with Period Options.
                        ' Nothing retries within the run, so a failed upload is only attempted
                        ' again on the next call of VectaSync.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Options.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.ListDirectoryDetail("/Import")
                            ' Upload takes the local file path and the remote path. The remote
                            ' name is the same fixed name on every run, so each run replaces the
                            ' previous file instead of adding a new one beside it.
                            VectaFtpClient.Upload(VectaOptionsFile, "/Import/Options.csv")
                            WriteLogEntry("Vecta Sync - Options File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Options File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            ' Upload failures are reported both to the log and by email, but they
                            ' do not return. The subject passed here differs from ErrSubject, and
                            ' every upload Catch in this method passes the same inline subject.
                            SendEmail("Error uploading Vecta Sync Options File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Period Options
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Period Options Fetch and Upload Started.", EventLogEntryType.Information)
                        ' Period Options has six columns. YearStart, YearEnd, EarliestTran and
                        ' PeriodClose are read from dte columns and land in String columns. Each
                        ' date is therefore stored as the text the conversion produces on
                        ' assignment; this method applies no date format of its own.
                        Dim VectaPeriodOptionsFile As String = VectaAppDataPath & "PeriodOptions.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaPeriodOptionsDataTable As New DataTable("VectaPeriodOptions")

                        'Add the columns to the data table based on the sent parameters
                        VectaPeriodOptionsDataTable.Columns.Add("FiscalYr", GetType(String))
                        VectaPeriodOptionsDataTable.Columns.Add("YearStart", GetType(String))
                        VectaPeriodOptionsDataTable.Columns.Add("YearEnd", GetType(String))
                        VectaPeriodOptionsDataTable.Columns.Add("Description", GetType(String))
                        VectaPeriodOptionsDataTable.Columns.Add("EarliestTran", GetType(String))
                        VectaPeriodOptionsDataTable.Columns.Add("PeriodClose", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaPeriodOptionsCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaPeriodOptions]"
                        ' The query runs on the same open connection as the Options query, which
                        ' is possible only because that reader has already been closed. A missing
                        ' named column such as dtePeriodClose throws here on the first row, and
                        ' that ends the run for this database and every later one.
                        Dim VectaPeriodOptionsCmd As New SqlCommand(VectaPeriodOptionsCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies; a period table that takes longer than
                        ' that many seconds ends the whole run instead of just skipping this file.
                        VectaPeriodOptionsCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaPeriodOptionsDataReader As SqlDataReader = VectaPeriodOptionsCmd.ExecuteReader

                            While VectaPeriodOptionsDataReader.Read
                                Dim Row As DataRow = VectaPeriodOptionsDataTable.Rows.Add()
                                ' The source names carry type prefixes (int, dte) that the table
                                ' names drop; FiscalYr comes from intFiscalYr. These assignments
                                ' are the only place the two sets of names are tied together.
                                ' Renaming a table column therefore means changing both its Add
                                ' call and its assignment here.
                                Row("FiscalYr") = VectaPeriodOptionsDataReader.Item("intFiscalYr")
                                Row("YearStart") = VectaPeriodOptionsDataReader.Item("dteYearStart")
                                Row("YearEnd") = VectaPeriodOptionsDataReader.Item("dteYearEnd")
                                Row("Description") = VectaPeriodOptionsDataReader.Item("Description")
                                Row("EarliestTran") = VectaPeriodOptionsDataReader.Item("dteEarliestTran")
                                Row("PeriodClose") = VectaPeriodOptionsDataReader.Item("dtePeriodClose")
                            End While
                            ' Closed before the export, so the connection is free for the Company
                            ' query that follows.
                            VectaPeriodOptionsDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaPeriodOptionsDataTable, VectaPeriodOptionsFile)
                        WriteLogEntry("Vecta Sync - Period Options File Created Successfully.", EventLogEntryType.Information)

                        ' This Try holds only the delete and the upload, with no directory
                        ' listing. A failure skips only PeriodOptions.csv, and Company runs next.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/PeriodOptions.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaPeriodOptionsFile, "/Import/PeriodOptions.csv")
                            WriteLogEntry("Vecta Sync - Period Options File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Period Options File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Period Options File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Company
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Company Fetch and Upload Started.", EventLogEntryType.Information)
                        ' Company has 82 columns, declared from CustName to Notes in the order of
                        ' the Add calls below. Every column is String, so flags (bit), amounts
                        ' (dec) and dates (dte) from the source are all stored as text in this
                        ' table.
                        Dim VectaCompanyFile As String = VectaAppDataPath & "Company.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaCompanyDataTable As New DataTable("VectaCompany")

                        'Add the columns to the data table based on the sent parameters
                        VectaCompanyDataTable.Columns.Add("CustName", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CustDesc", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Contact", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Contact2", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Street1", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Street2", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Suburb", GetType(String))
                        VectaCompanyDataTable.Columns.Add("City", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Province", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Postal", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Country", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CountryCode", GetType(String))
                        VectaCompanyDataTable.Columns.Add("VAT", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CK", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Website", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Phone", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CellPhone", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Fax", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Facebook", GetType(String))
                        VectaCompanyDataTable.Columns.Add("LinkedIn", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Email", GetType(String))
                        VectaCompanyDataTable.Columns.Add("EmailInv", GetType(String))
                        VectaCompanyDataTable.Columns.Add("EmailStat", GetType(String))
                        VectaCompanyDataTable.Columns.Add("EmailOso", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DistMethod", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Since", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Updated", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Inactive", GetType(String))
                        VectaCompanyDataTable.Columns.Add("ParentCust", GetType(String))
                        ' CreditCtrl and CreditHold, like Inactive, are read from bit columns. A
                        ' true value is stored as the text True and a false value as False,
                        ' because the column type is String.
                        VectaCompanyDataTable.Columns.Add("CreditCtrl", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CreditLimit", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CreditLimitOverride", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CreditLimitExpiryDate", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CreditHold", GetType(String))
                        VectaCompanyDataTable.Columns.Add("IntRate", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Term", GetType(String))
                        VectaCompanyDataTable.Columns.Add("TenderType", GetType(String))
                        VectaCompanyDataTable.Columns.Add("SalesName", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Currency", GetType(String))
                        VectaCompanyDataTable.Columns.Add("CustCategory", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Pricelist", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Center", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Dept", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DepartmentsDesc", GetType(String))
                        VectaCompanyDataTable.Columns.Add("InvWorkflowNew", GetType(String))
                        VectaCompanyDataTable.Columns.Add("InvWorkflowDA", GetType(String))
                        VectaCompanyDataTable.Columns.Add("InvWorkflowSO", GetType(String))
                        VectaCompanyDataTable.Columns.Add("ValueBased", GetType(String))
                        VectaCompanyDataTable.Columns.Add("ValueBasedDesc", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DelMethodCode", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DelMethodDesc", GetType(String))
                        VectaCompanyDataTable.Columns.Add("INVFormDocName", GetType(String))
                        VectaCompanyDataTable.Columns.Add("ORDFormDocName", GetType(String))
                        VectaCompanyDataTable.Columns.Add("bitMatrixType", GetType(String))
                        VectaCompanyDataTable.Columns.Add("TradeDiscPerc", GetType(String))
                        ' The table keeps both bitMatrixType and strMatrixType with their
                        ' prefixes. A DataTable rejects a second column with the same name,
                        ' ignoring case, so dropping both prefixes would make the second Add throw
                        ' a DuplicateNameException.
                        VectaCompanyDataTable.Columns.Add("strMatrixType", GetType(String))
                        VectaCompanyDataTable.Columns.Add("MatrixTypeDesc", GetType(String))
                        VectaCompanyDataTable.Columns.Add("intPartialBackorders", GetType(String))
                        VectaCompanyDataTable.Columns.Add("strPartialBackorders", GetType(String))
                        VectaCompanyDataTable.Columns.Add("GLNumberAR", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DescAR", GetType(String))
                        VectaCompanyDataTable.Columns.Add("GLNumberDeposit", GetType(String))
                        VectaCompanyDataTable.Columns.Add("DescDEP", GetType(String))
                        ' Field1 to Field18 are 18 separate columns, filled one for one from
                        ' strField1 to strField18 below. Adding a Field19 needs both an Add here
                        ' and an assignment in the loop; otherwise the new column stays DBNull in
                        ' every row.
                        VectaCompanyDataTable.Columns.Add("Field1", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field2", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field3", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field4", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field5", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field6", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field7", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field8", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field9", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field10", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field11", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field12", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field13", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field14", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field15", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field16", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field17", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Field18", GetType(String))
                        VectaCompanyDataTable.Columns.Add("Notes", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaCompanyCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaCompany]"
                        ' Same single shared connection. The Company query reads 82 named columns,
                        ' and any one of them missing from the source throws on the first row.
                        Dim VectaCompanyCmd As New SqlCommand(VectaCompanyCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies as for every other table query.
                        VectaCompanyCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaCompanyDataReader As SqlDataReader = VectaCompanyCmd.ExecuteReader

                            ' Each iteration copies one source row in full before the next Read.
                            ' The row count of Company.csv equals the number of rows the query
                            ' returns; no filter is applied in this method.
                            While VectaCompanyDataReader.Read
                                Dim Row As DataRow = VectaCompanyDataTable.Rows.Add()
                                ' Every assignment reads by name from the current reader row. A
                                ' column missing from the source throws on the first row, before
                                ' Company.csv is written. The exception ends the method through
                                ' the outer Catch, so no later section runs for this or any later
                                ' database.
                                Row("CustName") = VectaCompanyDataReader.Item("strCustName")
                                Row("CustDesc") = VectaCompanyDataReader.Item("strCustDesc")
                                Row("Contact") = VectaCompanyDataReader.Item("strContact")
                                Row("Contact2") = VectaCompanyDataReader.Item("strContact2")
                                Row("Street1") = VectaCompanyDataReader.Item("strStreet1")
                                Row("Street2") = VectaCompanyDataReader.Item("strStreet2")
                                Row("Suburb") = VectaCompanyDataReader.Item("strSuburb")
                                Row("City") = VectaCompanyDataReader.Item("strCity")
                                Row("Province") = VectaCompanyDataReader.Item("strProvince")
                                Row("Postal") = VectaCompanyDataReader.Item("strPostal")
                                Row("Country") = VectaCompanyDataReader.Item("strCountry")
                                Row("CountryCode") = VectaCompanyDataReader.Item("strCountryCode")
                                Row("VAT") = VectaCompanyDataReader.Item("strVAT")
                                Row("CK") = VectaCompanyDataReader.Item("strCK")
                                Row("Website") = VectaCompanyDataReader.Item("strWebsite")
                                Row("Phone") = VectaCompanyDataReader.Item("strPhone")
                                Row("CellPhone") = VectaCompanyDataReader.Item("strCellPhone")
                                Row("Fax") = VectaCompanyDataReader.Item("strFax")
                                Row("Facebook") = VectaCompanyDataReader.Item("strFacebook")
                                Row("LinkedIn") = VectaCompanyDataReader.Item("strLinkedIn")
                                Row("Email") = VectaCompanyDataReader.Item("strEmail")
                                Row("EmailInv") = VectaCompanyDataReader.Item("strEmailInv")
                                Row("EmailStat") = VectaCompanyDataReader.Item("strEmailStat")
                                Row("EmailOso") = VectaCompanyDataReader.Item("strEmailOso")
                                Row("DistMethod") = VectaCompanyDataReader.Item("strDistMethod")
                                ' dteSince and dteUpdated are dates in the source, but Since and
                                ' Updated are String columns, so their text form is fixed at this
                                ' assignment.
                                Row("Since") = VectaCompanyDataReader.Item("dteSince")
                                Row("Updated") = VectaCompanyDataReader.Item("dteUpdated")
                                Row("Inactive") = VectaCompanyDataReader.Item("bitInactive")
                                Row("ParentCust") = VectaCompanyDataReader.Item("strParentCust")
                                Row("CreditCtrl") = VectaCompanyDataReader.Item("bitCreditCtrl")
                                ' The decimal credit values, decCreditLimit and
                                ' decCreditLimitOverride, are stored as their text form; no
                                ' rounding or formatting is done here. A NULL in either stays
                                ' DBNull.
                                Row("CreditLimit") = VectaCompanyDataReader.Item("decCreditLimit")
                                Row("CreditLimitOverride") = VectaCompanyDataReader.Item("decCreditLimitOverride")
                                Row("CreditLimitExpiryDate") = VectaCompanyDataReader.Item("dteCreditLimitExpiryDate")
                                Row("CreditHold") = VectaCompanyDataReader.Item("bitCreditHold")
                                Row("IntRate") = VectaCompanyDataReader.Item("decIntRate")
                                Row("Term") = VectaCompanyDataReader.Item("strTerm")
                                Row("TenderType") = VectaCompanyDataReader.Item("strTenderType")
                                Row("SalesName") = VectaCompanyDataReader.Item("strSalesName")
                                Row("Currency") = VectaCompanyDataReader.Item("strCurrency")
                                Row("CustCategory") = VectaCompanyDataReader.Item("strCustCategory")
                                Row("Pricelist") = VectaCompanyDataReader.Item("strPricelist")
                                Row("Center") = VectaCompanyDataReader.Item("strCenter")
                                Row("Dept") = VectaCompanyDataReader.Item("intDept")
                                Row("DepartmentsDesc") = VectaCompanyDataReader.Item("strDepartmentsDesc")
                                Row("InvWorkflowNew") = VectaCompanyDataReader.Item("bitInvWorkflowNew")
                                Row("InvWorkflowDA") = VectaCompanyDataReader.Item("bitInvWorkflowDA")
                                Row("InvWorkflowSO") = VectaCompanyDataReader.Item("bitInvWorkflowSO")
                                Row("ValueBased") = VectaCompanyDataReader.Item("strValueBased")
                                Row("ValueBasedDesc") = VectaCompanyDataReader.Item("strValueBasedDesc")
                                Row("DelMethodCode") = VectaCompanyDataReader.Item("strDelMethodCode")
                                Row("DelMethodDesc") = VectaCompanyDataReader.Item("strDelMethodDesc")
                                Row("INVFormDocName") = VectaCompanyDataReader.Item("strINVFormDocName")
                                Row("ORDFormDocName") = VectaCompanyDataReader.Item("strORDFormDocName")
                                ' bitMatrixType and strMatrixType are read into the two prefixed
                                ' table columns of the same names. These are the only Company
                                ' columns whose names keep their source prefix.
                                Row("bitMatrixType") = VectaCompanyDataReader.Item("bitMatrixType")
                                Row("TradeDiscPerc") = VectaCompanyDataReader.Item("decTradeDiscPerc")
                                Row("strMatrixType") = VectaCompanyDataReader.Item("strMatrixType")
                                Row("MatrixTypeDesc") = VectaCompanyDataReader.Item("strMatrixTypeDesc")
                                Row("intPartialBackorders") = VectaCompanyDataReader.Item("intPartialBackorders")
                                Row("strPartialBackorders") = VectaCompanyDataReader.Item("strPartialBackorders")
                                Row("GLNumberAR") = VectaCompanyDataReader.Item("intGLNumberAR")
                                Row("DescAR") = VectaCompanyDataReader.Item("strDescAR")
                                Row("GLNumberDeposit") = VectaCompanyDataReader.Item("intGLNumberDeposit")
                                Row("DescDEP") = VectaCompanyDataReader.Item("strDescDEP")
                                Row("Field1") = VectaCompanyDataReader.Item("strField1")
                                Row("Field2") = VectaCompanyDataReader.Item("strField2")
                                Row("Field3") = VectaCompanyDataReader.Item("strField3")
                                Row("Field4") = VectaCompanyDataReader.Item("strField4")
                                Row("Field5") = VectaCompanyDataReader.Item("strField5")
                                Row("Field6") = VectaCompanyDataReader.Item("strField6")
                                Row("Field7") = VectaCompanyDataReader.Item("strField7")
                                Row("Field8") = VectaCompanyDataReader.Item("strField8")
                                Row("Field9") = VectaCompanyDataReader.Item("strField9")
                                Row("Field10") = VectaCompanyDataReader.Item("strField10")
                                Row("Field11") = VectaCompanyDataReader.Item("strField11")
                                Row("Field12") = VectaCompanyDataReader.Item("strField12")
                                Row("Field13") = VectaCompanyDataReader.Item("strField13")
                                Row("Field14") = VectaCompanyDataReader.Item("strField14")
                                Row("Field15") = VectaCompanyDataReader.Item("strField15")
                                Row("Field16") = VectaCompanyDataReader.Item("strField16")
                                Row("Field17") = VectaCompanyDataReader.Item("strField17")
                                Row("Field18") = VectaCompanyDataReader.Item("strField18")
                                Row("Notes") = VectaCompanyDataReader.Item("strNotes")
                            End While
                            ' Closed before the export so the connection is free for the Contact
                            ' query.
                            VectaCompanyDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaCompanyDataTable, VectaCompanyFile)
                        WriteLogEntry("Vecta Sync - Contact File Created Successfully.", EventLogEntryType.Information)

                        ' A Company upload failure is contained here and reported; the Contact
                        ' section still runs with the same FTP client.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Company.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaCompanyFile, "/Import/Company.csv")
                            WriteLogEntry("Vecta Sync - Company File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Company File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Company File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try


                        '--------------------------------------------------------
                        'Vecta Contact
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Contact Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Contact has 18 columns. ID comes from lngID, a key in the source, and is
                        ' stored as text like every other column of this table.
                        Dim VectaContactFile As String = VectaAppDataPath & "Contact.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaContactDataTable As New DataTable("VectaContact")

                        'Add the columns to the data table based on the sent parameters
                        VectaContactDataTable.Columns.Add("ID", GetType(String))
                        VectaContactDataTable.Columns.Add("CustName", GetType(String))
                        VectaContactDataTable.Columns.Add("Name", GetType(String))
                        ' intJobTitle and strJobTitle keep their prefixes in the table. Without
                        ' them both would be named JobTitle, which a DataTable rejects as a
                        ' duplicate column name.
                        VectaContactDataTable.Columns.Add("intJobTitle", GetType(String))
                        VectaContactDataTable.Columns.Add("strJobTitle", GetType(String))
                        VectaContactDataTable.Columns.Add("Tel", GetType(String))
                        VectaContactDataTable.Columns.Add("Cell", GetType(String))
                        VectaContactDataTable.Columns.Add("Fax", GetType(String))
                        VectaContactDataTable.Columns.Add("Email", GetType(String))
                        VectaContactDataTable.Columns.Add("Street1", GetType(String))
                        VectaContactDataTable.Columns.Add("Street2", GetType(String))
                        VectaContactDataTable.Columns.Add("City", GetType(String))
                        VectaContactDataTable.Columns.Add("Province", GetType(String))
                        VectaContactDataTable.Columns.Add("Postal", GetType(String))
                        VectaContactDataTable.Columns.Add("Facebook", GetType(String))
                        VectaContactDataTable.Columns.Add("LinkedIn", GetType(String))
                        VectaContactDataTable.Columns.Add("Skype", GetType(String))
                        VectaContactDataTable.Columns.Add("Notes", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaContactCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaContact]"
                        ' Same shared connection and SELECT * pattern; only the 18 columns named
                        ' in the loop are read.
                        Dim VectaContactCmd As New SqlCommand(VectaContactCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies; a timeout here ends the run with Contact
                        ' and everything after it not uploaded.
                        VectaContactCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaContactDataReader As SqlDataReader = VectaContactCmd.ExecuteReader

                            ' Each source row becomes one table row. An empty source produces a
                            ' table with no rows, which is still exported and uploaded.
                            While VectaContactDataReader.Read
                                Dim Row As DataRow = VectaContactDataTable.Rows.Add()
                                ' Each assignment maps one source column to one table column, for
                                ' example lngID to ID and strName to Name. A NULL in any source
                                ' column is stored as DBNull.
                                Row("ID") = VectaContactDataReader.Item("lngID")
                                Row("CustName") = VectaContactDataReader.Item("strCustName")
                                Row("Name") = VectaContactDataReader.Item("strName")
                                Row("intJobTitle") = VectaContactDataReader.Item("intJobTitle")
                                Row("strJobTitle") = VectaContactDataReader.Item("strJobTitle")
                                Row("Tel") = VectaContactDataReader.Item("strTel")
                                Row("Cell") = VectaContactDataReader.Item("strCell")
                                Row("Fax") = VectaContactDataReader.Item("strFax")
                                Row("Email") = VectaContactDataReader.Item("strEmail")
                                Row("Street1") = VectaContactDataReader.Item("strStreet1")
                                Row("Street2") = VectaContactDataReader.Item("strStreet2")
                                Row("City") = VectaContactDataReader.Item("strCity")
                                Row("Province") = VectaContactDataReader.Item("strProvince")
                                Row("Postal") = VectaContactDataReader.Item("strPostal")
                                Row("Facebook") = VectaContactDataReader.Item("strFacebook")
                                Row("LinkedIn") = VectaContactDataReader.Item("strLinkedIn")
                                Row("Skype") = VectaContactDataReader.Item("strSkype")
                                Row("Notes") = VectaContactDataReader.Item("strNotes")
                            End While
                            ' Closed before the export so the Product query can run next on the
                            ' same connection.
                            VectaContactDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaContactDataTable, VectaContactFile)
                        WriteLogEntry("Vecta Sync - Contact File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try for the delete and upload, so a Contact upload failure does not
                        ' stop Product.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Contact.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaContactFile, "/Import/Contact.csv")
                            WriteLogEntry("Vecta Sync - Contact File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Contact File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Contact File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Product
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Product Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Product has 54 columns, from PartNumber to Field6. Every column is
                        ' String, so decimal quantities and costs, integer codes and bit flags are
                        ' all stored as text.
                        Dim VectaProductFile As String = VectaAppDataPath & "Product.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaProductDataTable As New DataTable("VectaProduct")

                        'Add the columns to the data table based on the sent parameters
                        VectaProductDataTable.Columns.Add("PartNumber", GetType(String))
                        VectaProductDataTable.Columns.Add("Desc", GetType(String))
                        VectaProductDataTable.Columns.Add("POSDesc", GetType(String))
                        VectaProductDataTable.Columns.Add("BarCode", GetType(String))
                        VectaProductDataTable.Columns.Add("BarCode2", GetType(String))
                        VectaProductDataTable.Columns.Add("Inactive", GetType(String))
                        VectaProductDataTable.Columns.Add("Type", GetType(String))
                        VectaProductDataTable.Columns.Add("TypeDesc", GetType(String))
                        VectaProductDataTable.Columns.Add("Category", GetType(String))
                        VectaProductDataTable.Columns.Add("SubCategory", GetType(String))
                        VectaProductDataTable.Columns.Add("SubCategoryGroup", GetType(String))
                        VectaProductDataTable.Columns.Add("RSTTerminalSync", GetType(String))
                        ' bitInvSerialType and strInvSerialType keep their prefixes. The
                        ' unprefixed name would appear twice, which a DataTable rejects as a
                        ' duplicate column name.
                        VectaProductDataTable.Columns.Add("bitInvSerialType", GetType(String))
                        VectaProductDataTable.Columns.Add("strInvSerialType", GetType(String))
                        VectaProductDataTable.Columns.Add("StockUnit", GetType(String))
                        VectaProductDataTable.Columns.Add("BuyUnit", GetType(String))
                        VectaProductDataTable.Columns.Add("BuyToStock", GetType(String))
                        VectaProductDataTable.Columns.Add("SellUnit", GetType(String))
                        VectaProductDataTable.Columns.Add("SellFromStock", GetType(String))
                        VectaProductDataTable.Columns.Add("UseLPPOnPO", GetType(String))
                        VectaProductDataTable.Columns.Add("CostOnPO", GetType(String))
                        VectaProductDataTable.Columns.Add("StandardCost", GetType(String))
                        VectaProductDataTable.Columns.Add("DefSaleQty", GetType(String))
                        VectaProductDataTable.Columns.Add("RepairCharge", GetType(String))
                        VectaProductDataTable.Columns.Add("DecimalQuantity", GetType(String))
                        VectaProductDataTable.Columns.Add("Pallet", GetType(String))
                        VectaProductDataTable.Columns.Add("InclInvForecast", GetType(String))
                        VectaProductDataTable.Columns.Add("AllowPriceChg", GetType(String))
                        VectaProductDataTable.Columns.Add("DimProCode", GetType(String))
                        VectaProductDataTable.Columns.Add("DimProSales", GetType(String))
                        VectaProductDataTable.Columns.Add("DimProPurchases", GetType(String))
                        VectaProductDataTable.Columns.Add("Mass", GetType(String))
                        VectaProductDataTable.Columns.Add("VolumetricWeight", GetType(String))
                        VectaProductDataTable.Columns.Add("UnitOfMeasure", GetType(String))
                        VectaProductDataTable.Columns.Add("W", GetType(String))
                        VectaProductDataTable.Columns.Add("H", GetType(String))
                        VectaProductDataTable.Columns.Add("D", GetType(String))
                        VectaProductDataTable.Columns.Add("Cube", GetType(String))
                        VectaProductDataTable.Columns.Add("Factor", GetType(String))
                        VectaProductDataTable.Columns.Add("DateLastSale", GetType(String))
                        VectaProductDataTable.Columns.Add("LastPurchase", GetType(String))
                        ' SumOnHand, SumValue and LastPPUnit are copied exactly as the source
                        ' holds them. This method computes no totals, so the file reflects the
                        ' source object at the moment the query runs.
                        VectaProductDataTable.Columns.Add("SumOnHand", GetType(String))
                        VectaProductDataTable.Columns.Add("SumValue", GetType(String))
                        VectaProductDataTable.Columns.Add("LastPPUnit", GetType(String))
                        VectaProductDataTable.Columns.Add("MinimumLevel", GetType(String))
                        VectaProductDataTable.Columns.Add("MaxLevel", GetType(String))
                        VectaProductDataTable.Columns.Add("EconomicOrderQty", GetType(String))
                        VectaProductDataTable.Columns.Add("OrderLeadTime", GetType(String))
                        VectaProductDataTable.Columns.Add("Field1", GetType(String))
                        VectaProductDataTable.Columns.Add("Field2", GetType(String))
                        VectaProductDataTable.Columns.Add("Field3", GetType(String))
                        VectaProductDataTable.Columns.Add("Field4", GetType(String))
                        VectaProductDataTable.Columns.Add("Field5", GetType(String))
                        VectaProductDataTable.Columns.Add("Field6", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaProductCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaProduct]"
                        ' Same shared connection; the query has the same VectaTimeOut as the
                        ' others.
                        Dim VectaProductCmd As New SqlCommand(VectaProductCmdText, VectaDBConn)
                        ' A query that runs past VectaTimeOut seconds throws, and Product, Product
                        ' Group and every later section are skipped for this run.
                        VectaProductCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaProductDataReader As SqlDataReader = VectaProductCmd.ExecuteReader

                            ' Rows are copied in the order the reader returns them; the query has
                            ' no ORDER BY, so that order is whatever the server returns.
                            While VectaProductDataReader.Read
                                Dim Row As DataRow = VectaProductDataTable.Rows.Add()
                                ' strPartNumber maps to PartNumber, the first column of the file.
                                ' The table imposes no uniqueness, so duplicate part numbers in
                                ' the source stay duplicate rows.
                                Row("PartNumber") = VectaProductDataReader.Item("strPartNumber")
                                Row("Desc") = VectaProductDataReader.Item("strDesc")
                                Row("POSDesc") = VectaProductDataReader.Item("strPOSDesc")
                                Row("BarCode") = VectaProductDataReader.Item("strBarCode")
                                Row("BarCode2") = VectaProductDataReader.Item("strBarCode2")
                                Row("Inactive") = VectaProductDataReader.Item("bitInactive")
                                Row("Type") = VectaProductDataReader.Item("intType")
                                Row("TypeDesc") = VectaProductDataReader.Item("strTypeDesc")
                                Row("Category") = VectaProductDataReader.Item("strCategory")
                                Row("SubCategory") = VectaProductDataReader.Item("strSubCategory")
                                Row("SubCategoryGroup") = VectaProductDataReader.Item("strSubCategoryGroup")
                                Row("RSTTerminalSync") = VectaProductDataReader.Item("strRSTTerminalSync")
                                Row("bitInvSerialType") = VectaProductDataReader.Item("bitInvSerialType")
                                Row("strInvSerialType") = VectaProductDataReader.Item("strInvSerialType")
                                Row("StockUnit") = VectaProductDataReader.Item("strStockUnit")
                                Row("BuyUnit") = VectaProductDataReader.Item("strBuyUnit")
                                Row("BuyToStock") = VectaProductDataReader.Item("decBuyToStock")
                                Row("SellUnit") = VectaProductDataReader.Item("strSellUnit")
                                Row("SellFromStock") = VectaProductDataReader.Item("decSellFromStock")
                                Row("UseLPPOnPO") = VectaProductDataReader.Item("bitUseLPPOnPO")
                                Row("CostOnPO") = VectaProductDataReader.Item("decCostOnPO")
                                Row("StandardCost") = VectaProductDataReader.Item("decStandardCost")
                                Row("DefSaleQty") = VectaProductDataReader.Item("decDefSaleQty")
                                Row("RepairCharge") = VectaProductDataReader.Item("decRepairCharge")
                                ' intDecimalQuantity is an integer in the source and is stored as
                                ' text; for example, 2 becomes "2".
                                Row("DecimalQuantity") = VectaProductDataReader.Item("intDecimalQuantity")
                                Row("Pallet") = VectaProductDataReader.Item("bitPallet")
                                Row("InclInvForecast") = VectaProductDataReader.Item("bitInclInvForecast")
                                Row("AllowPriceChg") = VectaProductDataReader.Item("bitAllowPriceChg")
                                Row("DimProCode") = VectaProductDataReader.Item("strDimProCode")
                                Row("DimProSales") = VectaProductDataReader.Item("bitDimProSales")
                                Row("DimProPurchases") = VectaProductDataReader.Item("bitDimProPurchases")
                                Row("Mass") = VectaProductDataReader.Item("decMass")
                                Row("VolumetricWeight") = VectaProductDataReader.Item("decVolumetricWeight")
                                Row("UnitOfMeasure") = VectaProductDataReader.Item("strUnitOfMeasure")
                                Row("W") = VectaProductDataReader.Item("decW")
                                Row("H") = VectaProductDataReader.Item("decH")
                                Row("D") = VectaProductDataReader.Item("decD")
                                Row("Cube") = VectaProductDataReader.Item("decCube")
                                Row("Factor") = VectaProductDataReader.Item("decFactor")
                                Row("DateLastSale") = VectaProductDataReader.Item("dteDateLastSale")
                                Row("LastPurchase") = VectaProductDataReader.Item("dteLastPurchase")
                                Row("SumOnHand") = VectaProductDataReader.Item("decSumOnHand")
                                Row("SumValue") = VectaProductDataReader.Item("decSumValue")
                                Row("LastPPUnit") = VectaProductDataReader.Item("decLastPPUnit")
                                Row("MinimumLevel") = VectaProductDataReader.Item("decMinimumLevel")
                                Row("MaxLevel") = VectaProductDataReader.Item("decMaxLevel")
                                Row("EconomicOrderQty") = VectaProductDataReader.Item("decEconomicOrderQty")
                                Row("OrderLeadTime") = VectaProductDataReader.Item("decOrderLeadTime")
                                Row("Field1") = VectaProductDataReader.Item("strField1")
                                Row("Field2") = VectaProductDataReader.Item("strField2")
                                Row("Field3") = VectaProductDataReader.Item("strField3")
                                Row("Field4") = VectaProductDataReader.Item("strField4")
                                Row("Field5") = VectaProductDataReader.Item("strField5")
                                Row("Field6") = VectaProductDataReader.Item("strField6")
                            End While
                            ' Closed before the export, freeing the connection for Product Group.
                            VectaProductDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaProductDataTable, VectaProductFile)
                        WriteLogEntry("Vecta Sync - Product File Created Successfully.", EventLogEntryType.Information)

                        ' A Product upload failure is logged and emailed, and Product Group still
                        ' runs.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Product.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaProductFile, "/Import/Product.csv")
                            WriteLogEntry("Vecta Sync - Product File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Product File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Product File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Product Group
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Product Group Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Product Group has four columns: Category, SubCategory, GroupSubCategory
                        ' and Desc, all read from str columns. No type conversion is involved; a
                        ' NULL stays DBNull.
                        Dim VectaProductGroupFile As String = VectaAppDataPath & "ProductGroup.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaProductGroupDataTable As New DataTable("VectaProductGroup")

                        'Add the columns to the data table based on the sent parameters
                        VectaProductGroupDataTable.Columns.Add("Category", GetType(String))
                        VectaProductGroupDataTable.Columns.Add("SubCategory", GetType(String))
                        VectaProductGroupDataTable.Columns.Add("GroupSubCategory", GetType(String))
                        VectaProductGroupDataTable.Columns.Add("Desc", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaProductGroupCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaProductGroup]"
                        ' Same shared connection; only the four named columns are read from the
                        ' SELECT * result.
                        Dim VectaProductGroupCmd As New SqlCommand(VectaProductGroupCmdText, VectaDBConn)
                        ' The same VectaTimeOut as every other table query.
                        VectaProductGroupCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaProductGroupDataReader As SqlDataReader = VectaProductGroupCmd.ExecuteReader

                            ' An empty source still yields an exported and uploaded file built
                            ' from a table with no rows.
                            While VectaProductGroupDataReader.Read
                                Dim Row As DataRow = VectaProductGroupDataTable.Rows.Add()
                                ' strCategory and strSubCategory fill Category and SubCategory,
                                ' which share their names with two of the Product columns; the two
                                ' tables are exported to separate files.
                                Row("Category") = VectaProductGroupDataReader.Item("strCategory")
                                Row("SubCategory") = VectaProductGroupDataReader.Item("strSubCategory")
                                Row("GroupSubCategory") = VectaProductGroupDataReader.Item("strGroupSubCategory")
                                Row("Desc") = VectaProductGroupDataReader.Item("strDesc")
                            End While
                            VectaProductGroupDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaProductGroupDataTable, VectaProductGroupFile)
                        WriteLogEntry("Vecta Sync - Product Group File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try for the delete and upload; a failure here does not stop Vendor
                        ' Analysis.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/ProductGroup.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaProductGroupFile, "/Import/ProductGroup.csv")
                            WriteLogEntry("Vecta Sync - Product Group File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Product Group File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Product Group File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Vendor Analysis
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Vendor Analysis Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Vendor Analysis has two columns, VendName and VendDesc. Its path
                        ' variable is named VectaVendorAnalysis, without the File suffix used by
                        ' the other sections, and the same variable is used for both the export
                        ' and the Upload source.
                        Dim VectaVendorAnalysis As String = VectaAppDataPath & "VendorAnalysis.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaVendorAnalysisDataTable As New DataTable("VectaVendorAnalysis")

                        'Add the columns to the data table based on the sent parameters
                        VectaVendorAnalysisDataTable.Columns.Add("VendName", GetType(String))
                        VectaVendorAnalysisDataTable.Columns.Add("VendDesc", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaVendorAnalysisCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaVendorAnalysis]"
                        ' Same shared connection; only strVendName and strVendDesc are read.
                        Dim VectaVendorAnalysisCmd As New SqlCommand(VectaVendorAnalysisCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies.
                        VectaVendorAnalysisCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaVendorAnalysisDataReader As SqlDataReader = VectaVendorAnalysisCmd.ExecuteReader

                            ' Each source row gives one two-column table row; no filter or
                            ' ordering is applied here.
                            While VectaVendorAnalysisDataReader.Read
                                Dim Row As DataRow = VectaVendorAnalysisDataTable.Rows.Add()
                                ' Both values are copied as text; a NULL vendor name is stored as
                                ' DBNull.
                                Row("VendName") = VectaVendorAnalysisDataReader.Item("strVendName")
                                Row("VendDesc") = VectaVendorAnalysisDataReader.Item("strVendDesc")
                            End While
                            VectaVendorAnalysisDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaVendorAnalysisDataTable, VectaVendorAnalysis)
                        WriteLogEntry("Vecta Sync - Vendor Analysis File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try for the delete and upload; Invoice runs next whatever happens
                        ' here.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/VendorAnalysis.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaVendorAnalysis, "/Import/VendorAnalysis.csv")
                            WriteLogEntry("Vecta Sync - Vendor Analysis File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Vendor Analysis File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Vendor Analysis File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Invoice
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Invoice Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Invoice has 85 columns. The local and remote file name is
                        ' SalesInvoice.csv, not Invoice.csv, so anything that reads the remote
                        ' /Import folder must look for that name.
                        Dim VectaInvoiceFile As String = VectaAppDataPath & "SalesInvoice.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaInvoiceDataTable As New DataTable("VectaInvoice")

                        'Add the columns to the data table based on the sent parameters
                        VectaInvoiceDataTable.Columns.Add("InvDocID", GetType(String))
                        ' The columns mix document-level names (InvDocID, CustName, Total) with
                        ' line-level ones (LineNo, PartNumber, LineTotExc). The file keeps one
                        ' flat row per source row, and nothing here groups rows by InvDocID.
                        VectaInvoiceDataTable.Columns.Add("LineNo", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("JourID", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("SystemDate", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("JournalDate", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Required", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("UserName", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("CustName", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("SoldTo", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("ShipTo", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Reference", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PaidBy", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Account", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("SalesName", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("AddInfo", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Term", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Dept", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("StatusTypeCode", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("CNReasonCode", GetType(String))
                        ' Amounts come in two sets: SubTotal, VAT, Total, DiscAmt and
                        ' DeliveryCost, and the same names with an F suffix read from the matching
                        ' decF source columns. Both sets are copied as stored, and no exchange
                        ' rate is applied here even though Exchange is exported alongside them.
                        VectaInvoiceDataTable.Columns.Add("SubTotal", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("VAT", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Total", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DiscPerc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DiscAmt", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DeliveryCost", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Exchange", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("SubTotalF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("VATF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("TotalF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DiscAmtF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DeliveryCostF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field1", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field2", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field3", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field4", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field5", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field6", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field7", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field8", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field9", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field10", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field11", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field12", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field13", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Field14", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PartNumber", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PartDesc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Location", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Type", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("TypeDesc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Qty", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("StockQty", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Unit", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("StockUnit", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("TaxCode", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PriceEaExc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineTotExc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineTaxAmt", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PriceEaInc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineTotInc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineDiscPerc", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("DiscountTax", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineDiscAmt", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("Currency", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("StandardCost", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("IsForeign", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("PriceEaExcF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineTotExcF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineTaxAmtF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("EaIncTaxF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("TotIncTaxF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineDiscAmtF", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LastPPUnit", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField1", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField2", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField3", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField4", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField5", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField6", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField7", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField8", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField9", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField10", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField11", GetType(String))
                        VectaInvoiceDataTable.Columns.Add("LineField12", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaInvoiceCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaInvoice]"
                        ' Same shared connection; the loop reads 85 named columns, and any one of
                        ' them missing from the source throws on the first row.
                        Dim VectaInvoiceCmd As New SqlCommand(VectaInvoiceCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies. Invoice is the second-widest query of the
                        ' run, after Order and Quote.
                        VectaInvoiceCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaInvoiceDataReader As SqlDataReader = VectaInvoiceCmd.ExecuteReader

                            ' One table row per source row, copied in reader order.
                            While VectaInvoiceDataReader.Read
                                Dim Row As DataRow = VectaInvoiceDataTable.Rows.Add()
                                ' strInvDocID, intLineNo and lngJourID fill the identifying
                                ' columns InvDocID, LineNo and JourID. The numeric ones are stored
                                ' as text.
                                Row("InvDocID") = VectaInvoiceDataReader.Item("strInvDocID")
                                Row("LineNo") = VectaInvoiceDataReader.Item("intLineNo")
                                Row("JourID") = VectaInvoiceDataReader.Item("lngJourID")
                                Row("SystemDate") = VectaInvoiceDataReader.Item("dteSystemDate")
                                Row("JournalDate") = VectaInvoiceDataReader.Item("dteJournalDate")
                                Row("Required") = VectaInvoiceDataReader.Item("dteRequired")
                                Row("UserName") = VectaInvoiceDataReader.Item("strUserName")
                                Row("CustName") = VectaInvoiceDataReader.Item("strCustName")
                                Row("SoldTo") = VectaInvoiceDataReader.Item("strSoldTo")
                                Row("ShipTo") = VectaInvoiceDataReader.Item("strShipTo")
                                Row("Reference") = VectaInvoiceDataReader.Item("strReference")
                                Row("PaidBy") = VectaInvoiceDataReader.Item("strPaidBy")
                                Row("Account") = VectaInvoiceDataReader.Item("intAccount")
                                Row("SalesName") = VectaInvoiceDataReader.Item("strSalesName")
                                Row("AddInfo") = VectaInvoiceDataReader.Item("strAddInfo")
                                Row("Term") = VectaInvoiceDataReader.Item("strTerm")
                                Row("Dept") = VectaInvoiceDataReader.Item("intDept")
                                Row("StatusTypeCode") = VectaInvoiceDataReader.Item("strStatusTypeCode")
                                Row("CNReasonCode") = VectaInvoiceDataReader.Item("strCNReasonCode")
                                Row("SubTotal") = VectaInvoiceDataReader.Item("decSubTotal")
                                Row("VAT") = VectaInvoiceDataReader.Item("decVAT")
                                Row("Total") = VectaInvoiceDataReader.Item("decTotal")
                                Row("DiscPerc") = VectaInvoiceDataReader.Item("decDiscPerc")
                                Row("DiscAmt") = VectaInvoiceDataReader.Item("decDiscAmt")
                                Row("DeliveryCost") = VectaInvoiceDataReader.Item("decDeliveryCost")
                                Row("Exchange") = VectaInvoiceDataReader.Item("decExchange")
                                Row("SubTotalF") = VectaInvoiceDataReader.Item("decSubTotalF")
                                Row("VATF") = VectaInvoiceDataReader.Item("decVATF")
                                Row("TotalF") = VectaInvoiceDataReader.Item("decTotalF")
                                Row("DiscAmtF") = VectaInvoiceDataReader.Item("decDiscAmtF")
                                Row("DeliveryCostF") = VectaInvoiceDataReader.Item("decDeliveryCostF")
                                Row("Field1") = VectaInvoiceDataReader.Item("strField1")
                                Row("Field2") = VectaInvoiceDataReader.Item("strField2")
                                Row("Field3") = VectaInvoiceDataReader.Item("strField3")
                                Row("Field4") = VectaInvoiceDataReader.Item("strField4")
                                Row("Field5") = VectaInvoiceDataReader.Item("strField5")
                                Row("Field6") = VectaInvoiceDataReader.Item("strField6")
                                Row("Field7") = VectaInvoiceDataReader.Item("strField7")
                                Row("Field8") = VectaInvoiceDataReader.Item("strField8")
                                Row("Field9") = VectaInvoiceDataReader.Item("strField9")
                                Row("Field10") = VectaInvoiceDataReader.Item("strField10")
                                Row("Field11") = VectaInvoiceDataReader.Item("strField11")
                                Row("Field12") = VectaInvoiceDataReader.Item("strField12")
                                ' Field13 and Field14 read dteField13 and dteField14, which are
                                ' dates in the source, while Field1 to Field12 read str columns.
                                ' All 14 land in String columns.
                                Row("Field13") = VectaInvoiceDataReader.Item("dteField13")
                                Row("Field14") = VectaInvoiceDataReader.Item("dteField14")
                                Row("PartNumber") = VectaInvoiceDataReader.Item("strPartNumber")
                                Row("PartDesc") = VectaInvoiceDataReader.Item("strPartDesc")
                                Row("Location") = VectaInvoiceDataReader.Item("strLocation")
                                Row("Type") = VectaInvoiceDataReader.Item("intType")
                                Row("TypeDesc") = VectaInvoiceDataReader.Item("strTypeDesc")
                                Row("Qty") = VectaInvoiceDataReader.Item("decQty")
                                Row("StockQty") = VectaInvoiceDataReader.Item("decStockQty")
                                Row("Unit") = VectaInvoiceDataReader.Item("strUnit")
                                Row("StockUnit") = VectaInvoiceDataReader.Item("strStockUnit")
                                Row("TaxCode") = VectaInvoiceDataReader.Item("strTaxCode")
                                Row("PriceEaExc") = VectaInvoiceDataReader.Item("decPriceEaExc")
                                Row("LineTotExc") = VectaInvoiceDataReader.Item("decLineTotExc")
                                Row("LineTaxAmt") = VectaInvoiceDataReader.Item("decLineTaxAmt")
                                Row("PriceEaInc") = VectaInvoiceDataReader.Item("decPriceEaInc")
                                Row("LineTotInc") = VectaInvoiceDataReader.Item("decLineTotInc")
                                Row("LineDiscPerc") = VectaInvoiceDataReader.Item("decLineDiscPerc")
                                ' DiscountTax comes from bitDiscountTax and is stored as True or
                                ' False text.
                                Row("DiscountTax") = VectaInvoiceDataReader.Item("bitDiscountTax")
                                Row("LineDiscAmt") = VectaInvoiceDataReader.Item("decLineDiscAmt")
                                Row("Currency") = VectaInvoiceDataReader.Item("strCurrency")
                                Row("StandardCost") = VectaInvoiceDataReader.Item("decStandardCost")
                                ' IsForeign comes from bitIsForeign and is stored as True or False
                                ' text. The F-suffixed line amounts next to it are copied whatever
                                ' its value.
                                Row("IsForeign") = VectaInvoiceDataReader.Item("bitIsForeign")
                                Row("PriceEaExcF") = VectaInvoiceDataReader.Item("decPriceEaExcF")
                                Row("LineTotExcF") = VectaInvoiceDataReader.Item("decLineTotExcF")
                                Row("LineTaxAmtF") = VectaInvoiceDataReader.Item("decLineTaxAmtF")
                                Row("EaIncTaxF") = VectaInvoiceDataReader.Item("decEaIncTaxF")
                                Row("TotIncTaxF") = VectaInvoiceDataReader.Item("decTotIncTaxF")
                                Row("LineDiscAmtF") = VectaInvoiceDataReader.Item("decLineDiscAmtF")
                                Row("LastPPUnit") = VectaInvoiceDataReader.Item("decLastPPUnit")
                                Row("LineField1") = VectaInvoiceDataReader.Item("strLineField1")
                                Row("LineField2") = VectaInvoiceDataReader.Item("strLineField2")
                                Row("LineField3") = VectaInvoiceDataReader.Item("strLineField3")
                                Row("LineField4") = VectaInvoiceDataReader.Item("strLineField4")
                                Row("LineField5") = VectaInvoiceDataReader.Item("strLineField5")
                                Row("LineField6") = VectaInvoiceDataReader.Item("strLineField6")
                                Row("LineField7") = VectaInvoiceDataReader.Item("strLineField7")
                                Row("LineField8") = VectaInvoiceDataReader.Item("strLineField8")
                                Row("LineField9") = VectaInvoiceDataReader.Item("strLineField9")
                                Row("LineField10") = VectaInvoiceDataReader.Item("strLineField10")
                                Row("LineField11") = VectaInvoiceDataReader.Item("strLineField11")
                                Row("LineField12") = VectaInvoiceDataReader.Item("strLineField12")
                            End While
                            ' Closed before the export so the Target query can run.
                            VectaInvoiceDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaInvoiceDataTable, VectaInvoiceFile)
                        WriteLogEntry("Vecta Sync - Invoice File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try, like every upload. The success log uses the Sales Invoice
                        ' wording, matching the remote file name.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/SalesInvoice.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaInvoiceFile, "/Import/SalesInvoice.csv")
                            WriteLogEntry("Vecta Sync - Sales Invoice File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)


                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Sales Invoice File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Sales Invoice File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")

                        End Try

                        '--------------------------------------------------------
                        'Vecta Target
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Target Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Target has three columns. Value is read from decValue and FiscalPeriod
                        ' from dteFiscalPeriod, and both are stored as text.
                        Dim VectaTargetFile As String = VectaAppDataPath & "Target.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaTargetDataTable As New DataTable("VectaTarget")

                        'Add the columns to the data table based on the sent parameters
                        VectaTargetDataTable.Columns.Add("CustName", GetType(String))
                        VectaTargetDataTable.Columns.Add("Value", GetType(String))
                        VectaTargetDataTable.Columns.Add("FiscalPeriod", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaTargetCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaTarget]"
                        ' Same shared connection and SELECT * pattern; only three columns are
                        ' read.
                        Dim VectaTargetCmd As New SqlCommand(VectaTargetCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies.
                        VectaTargetCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaTargetDataReader As SqlDataReader = VectaTargetCmd.ExecuteReader

                            ' Each source row gives one table row with CustName, Value and
                            ' FiscalPeriod.
                            While VectaTargetDataReader.Read
                                Dim Row As DataRow = VectaTargetDataTable.Rows.Add()
                                Row("CustName") = VectaTargetDataReader.Item("strCustName")
                                Row("Value") = VectaTargetDataReader.Item("decValue")
                                Row("FiscalPeriod") = VectaTargetDataReader.Item("dteFiscalPeriod")
                            End While
                            VectaTargetDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaTargetDataTable, VectaTargetFile)
                        WriteLogEntry("Vecta Sync - Target File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try; a Target upload failure does not stop the Order section.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Target.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaTargetFile, "/Import/Target.csv")
                            WriteLogEntry("Vecta Sync - Target File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Target File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Target File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Order
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Order Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Order has 124 columns, the widest table in this method. Unlike the
                        ' earlier sections, six columns are not String: CustomerSignature,
                        ' DocumentSignature and TaxObj are Byte(), and SessionID,
                        ' TransactionFieldID and uidContainerItem are Guid. Those values are
                        ' stored with their own types instead of as text.
                        Dim VectaOrderFile As String = VectaAppDataPath & "Order.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaOrderDataTable As New DataTable("VectaOrder")

                        'Add the columns to the data table based on the sent parameters
                        VectaOrderDataTable.Columns.Add("OrdDocID", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineNo", GetType(String))
                        VectaOrderDataTable.Columns.Add("SystemDate", GetType(String))
                        VectaOrderDataTable.Columns.Add("JournalDate", GetType(String))
                        VectaOrderDataTable.Columns.Add("Required", GetType(String))
                        VectaOrderDataTable.Columns.Add("UserName", GetType(String))
                        VectaOrderDataTable.Columns.Add("CustName", GetType(String))
                        VectaOrderDataTable.Columns.Add("SoldTo", GetType(String))
                        VectaOrderDataTable.Columns.Add("ShipTo", GetType(String))
                        VectaOrderDataTable.Columns.Add("Reference", GetType(String))
                        VectaOrderDataTable.Columns.Add("SubTotal", GetType(String))
                        VectaOrderDataTable.Columns.Add("VAT", GetType(String))
                        VectaOrderDataTable.Columns.Add("Total", GetType(String))
                        VectaOrderDataTable.Columns.Add("Notes", GetType(String))
                        VectaOrderDataTable.Columns.Add("Printed", GetType(String))
                        VectaOrderDataTable.Columns.Add("Emailed", GetType(String))
                        VectaOrderDataTable.Columns.Add("Cleared", GetType(String))
                        VectaOrderDataTable.Columns.Add("AddInfo", GetType(String))
                        VectaOrderDataTable.Columns.Add("SubTotalF", GetType(String))
                        VectaOrderDataTable.Columns.Add("VATF", GetType(String))
                        VectaOrderDataTable.Columns.Add("TotalF", GetType(String))
                        VectaOrderDataTable.Columns.Add("Exchange", GetType(String))
                        VectaOrderDataTable.Columns.Add("Term", GetType(String))
                        VectaOrderDataTable.Columns.Add("Dept", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field1", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field2", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field3", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field4", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field5", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field6", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field7", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field8", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field9", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field10", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field11", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field12", GetType(String))
                        ' The table column SubFormated and the source column strSubFormated are
                        ' matched by exact name. Renaming one side alone breaks the copy, and the
                        ' table name is also what the exported table carries.
                        VectaOrderDataTable.Columns.Add("SubFormated", GetType(String))
                        VectaOrderDataTable.Columns.Add("VATFormatted", GetType(String))
                        VectaOrderDataTable.Columns.Add("TotFormatted", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field13", GetType(String))
                        VectaOrderDataTable.Columns.Add("Field14", GetType(String))
                        VectaOrderDataTable.Columns.Add("DiscPerc", GetType(String))
                        VectaOrderDataTable.Columns.Add("DiscAmt", GetType(String))
                        VectaOrderDataTable.Columns.Add("DiscAmtF", GetType(String))
                        VectaOrderDataTable.Columns.Add("DiscFormatted", GetType(String))
                        VectaOrderDataTable.Columns.Add("OrdFQDocID", GetType(String))
                        VectaOrderDataTable.Columns.Add("StatusTypeCode", GetType(String))
                        VectaOrderDataTable.Columns.Add("Bookmark", GetType(String))
                        VectaOrderDataTable.Columns.Add("CNReasonCode", GetType(String))
                        VectaOrderDataTable.Columns.Add("IsRepair", GetType(String))
                        VectaOrderDataTable.Columns.Add("DelMethodCode", GetType(String))
                        VectaOrderDataTable.Columns.Add("TotalWeight", GetType(String))
                        VectaOrderDataTable.Columns.Add("TotalVolWeight", GetType(String))
                        VectaOrderDataTable.Columns.Add("SOReasonCode", GetType(String))
                        VectaOrderDataTable.Columns.Add("DeliveryCost", GetType(String))
                        VectaOrderDataTable.Columns.Add("DeliveryCostF", GetType(String))
                        VectaOrderDataTable.Columns.Add("DeliveryCostFormatted", GetType(String))
                        VectaOrderDataTable.Columns.Add("ShipmentsAuditTrail", GetType(String))
                        VectaOrderDataTable.Columns.Add("RevisionNumber", GetType(String))
                        VectaOrderDataTable.Columns.Add("IsLayby", GetType(String))
                        VectaOrderDataTable.Columns.Add("StoreNumber", GetType(String))
                        VectaOrderDataTable.Columns.Add("EDI", GetType(String))
                        ' A Byte() column holds binary data as an array, not as text. How that
                        ' array appears in the file depends on ExportDataTableToCSV.
                        VectaOrderDataTable.Columns.Add("CustomerSignature", GetType(Byte()))
                        VectaOrderDataTable.Columns.Add("IsFromWorkshop", GetType(String))
                        VectaOrderDataTable.Columns.Add("NewsSubscribed", GetType(String))
                        VectaOrderDataTable.Columns.Add("Email", GetType(String))
                        VectaOrderDataTable.Columns.Add("DocumentSignature", GetType(Byte()))
                        ' SessionID is typed Guid, so the reader's value is stored as a Guid. A
                        ' NULL is stored as DBNull, which the column accepts because AllowDBNull
                        ' is true by default.
                        VectaOrderDataTable.Columns.Add("SessionID", GetType(Guid))
                        VectaOrderDataTable.Columns.Add("RowUpdated", GetType(String))
                        VectaOrderDataTable.Columns.Add("PartNumber", GetType(String))
                        VectaOrderDataTable.Columns.Add("Location", GetType(String))
                        VectaOrderDataTable.Columns.Add("PartDesc", GetType(String))
                        VectaOrderDataTable.Columns.Add("Qty", GetType(String))
                        VectaOrderDataTable.Columns.Add("QtyRemaining", GetType(String))
                        VectaOrderDataTable.Columns.Add("Unit", GetType(String))
                        VectaOrderDataTable.Columns.Add("Type", GetType(String))
                        VectaOrderDataTable.Columns.Add("PriceEaExc", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineTotExc", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineTaxAmt", GetType(String))
                        VectaOrderDataTable.Columns.Add("PriceEaInc", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineTotInc", GetType(String))
                        VectaOrderDataTable.Columns.Add("TaxCode", GetType(String))
                        VectaOrderDataTable.Columns.Add("TaxObj", GetType(Byte()))
                        VectaOrderDataTable.Columns.Add("Currency", GetType(String))
                        VectaOrderDataTable.Columns.Add("IsForeign", GetType(String))
                        VectaOrderDataTable.Columns.Add("PriceEaExcF", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineTotExcF", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineTaxAmtF", GetType(String))
                        VectaOrderDataTable.Columns.Add("EaIncTaxF", GetType(String))
                        VectaOrderDataTable.Columns.Add("TotIncTaxF", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField1", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField2", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField3", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField4", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField5", GetType(String))
                        VectaOrderDataTable.Columns.Add("InvField6", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField1", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField2", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField3", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField4", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField5", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField6", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField7", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField8", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField9", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField10", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField11", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineField12", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineDiscPerc", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineDiscAmt", GetType(String))
                        VectaOrderDataTable.Columns.Add("LineDiscAmtF", GetType(String))
                        VectaOrderDataTable.Columns.Add("DiscountTax", GetType(String))
                        VectaOrderDataTable.Columns.Add("StockQty", GetType(String))
                        VectaOrderDataTable.Columns.Add("StockUnit", GetType(String))
                        VectaOrderDataTable.Columns.Add("StockQtyRemain", GetType(String))
                        VectaOrderDataTable.Columns.Add("SalesName", GetType(String))
                        VectaOrderDataTable.Columns.Add("BuyoutCost", GetType(String))
                        VectaOrderDataTable.Columns.Add("ItemWeight", GetType(String))
                        VectaOrderDataTable.Columns.Add("VolumetricWeight", GetType(String))
                        VectaOrderDataTable.Columns.Add("bitContainerItem", GetType(String))
                        VectaOrderDataTable.Columns.Add("DelCost", GetType(String))
                        VectaOrderDataTable.Columns.Add("BillingMethod", GetType(String))
                        VectaOrderDataTable.Columns.Add("TransactionFieldID", GetType(Guid))
                        VectaOrderDataTable.Columns.Add("uidContainerItem", GetType(Guid))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaOrderCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaOrder]"
                        ' Same shared connection; the loop reads 124 named columns, including
                        ' three binary ones.
                        Dim VectaOrderCmd As New SqlCommand(VectaOrderCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies. Binary columns can make this result set
                        ' larger than the text-only ones.
                        VectaOrderCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaOrderDataReader As SqlDataReader = VectaOrderCmd.ExecuteReader

                            ' One table row per order line from the source, copied in reader
                            ' order.
                            While VectaOrderDataReader.Read
                                Dim Row As DataRow = VectaOrderDataTable.Rows.Add()
                                Row("OrdDocID") = VectaOrderDataReader.Item("strOrdDocID")
                                Row("LineNo") = VectaOrderDataReader.Item("intLineNo")
                                Row("SystemDate") = VectaOrderDataReader.Item("dteSystemDate")
                                Row("JournalDate") = VectaOrderDataReader.Item("dteJournalDate")
                                Row("Required") = VectaOrderDataReader.Item("dteRequired")
                                Row("UserName") = VectaOrderDataReader.Item("strUserName")
                                Row("CustName") = VectaOrderDataReader.Item("strCustName")
                                Row("SoldTo") = VectaOrderDataReader.Item("strSoldTo")
                                Row("ShipTo") = VectaOrderDataReader.Item("strShipTo")
                                Row("Reference") = VectaOrderDataReader.Item("strReference")
                                Row("SubTotal") = VectaOrderDataReader.Item("decSubTotal")
                                Row("VAT") = VectaOrderDataReader.Item("decVAT")
                                Row("Total") = VectaOrderDataReader.Item("decTotal")
                                Row("Notes") = VectaOrderDataReader.Item("strNotes")
                                Row("Printed") = VectaOrderDataReader.Item("bitPrinted")
                                Row("Emailed") = VectaOrderDataReader.Item("bitEmailed")
                                Row("Cleared") = VectaOrderDataReader.Item("bitCleared")
                                Row("AddInfo") = VectaOrderDataReader.Item("strAddInfo")
                                Row("SubTotalF") = VectaOrderDataReader.Item("decSubTotalF")
                                Row("VATF") = VectaOrderDataReader.Item("decVATF")
                                Row("TotalF") = VectaOrderDataReader.Item("decTotalF")
                                Row("Exchange") = VectaOrderDataReader.Item("decExchange")
                                Row("Term") = VectaOrderDataReader.Item("strTerm")
                                Row("Dept") = VectaOrderDataReader.Item("intDept")
                                Row("Field1") = VectaOrderDataReader.Item("strField1")
                                Row("Field2") = VectaOrderDataReader.Item("strField2")
                                Row("Field3") = VectaOrderDataReader.Item("strField3")
                                Row("Field4") = VectaOrderDataReader.Item("strField4")
                                Row("Field5") = VectaOrderDataReader.Item("strField5")
                                Row("Field6") = VectaOrderDataReader.Item("strField6")
                                Row("Field7") = VectaOrderDataReader.Item("strField7")
                                Row("Field8") = VectaOrderDataReader.Item("strField8")
                                Row("Field9") = VectaOrderDataReader.Item("strField9")
                                Row("Field10") = VectaOrderDataReader.Item("strField10")
                                Row("Field11") = VectaOrderDataReader.Item("strField11")
                                Row("Field12") = VectaOrderDataReader.Item("strField12")
                                Row("SubFormated") = VectaOrderDataReader.Item("strSubFormated")
                                Row("VATFormatted") = VectaOrderDataReader.Item("strVATFormatted")
                                Row("TotFormatted") = VectaOrderDataReader.Item("strTotFormatted")
                                Row("Field13") = VectaOrderDataReader.Item("dteField13")
                                Row("Field14") = VectaOrderDataReader.Item("dteField14")
                                Row("DiscPerc") = VectaOrderDataReader.Item("decDiscPerc")
                                Row("DiscAmt") = VectaOrderDataReader.Item("decDiscAmt")
                                Row("DiscAmtF") = VectaOrderDataReader.Item("decDiscAmtF")
                                Row("DiscFormatted") = VectaOrderDataReader.Item("strDiscFormatted")
                                Row("OrdFQDocID") = VectaOrderDataReader.Item("strOrdFQDocID")
                                Row("StatusTypeCode") = VectaOrderDataReader.Item("strStatusTypeCode")
                                Row("Bookmark") = VectaOrderDataReader.Item("bitBookmark")
                                Row("CNReasonCode") = VectaOrderDataReader.Item("strCNReasonCode")
                                Row("IsRepair") = VectaOrderDataReader.Item("bitIsRepair")
                                Row("DelMethodCode") = VectaOrderDataReader.Item("strDelMethodCode")
                                Row("TotalWeight") = VectaOrderDataReader.Item("decTotalWeight")
                                Row("TotalVolWeight") = VectaOrderDataReader.Item("decTotalVolWeight")
                                Row("SOReasonCode") = VectaOrderDataReader.Item("strSOReasonCode")
                                Row("DeliveryCost") = VectaOrderDataReader.Item("decDeliveryCost")
                                Row("DeliveryCostF") = VectaOrderDataReader.Item("decDeliveryCostF")
                                Row("DeliveryCostFormatted") = VectaOrderDataReader.Item("strDeliveryCostFormatted")
                                Row("ShipmentsAuditTrail") = VectaOrderDataReader.Item("bitShipmentsAuditTrail")
                                Row("RevisionNumber") = VectaOrderDataReader.Item("intRevisionNumber")
                                Row("IsLayby") = VectaOrderDataReader.Item("bitIsLayby")
                                Row("StoreNumber") = VectaOrderDataReader.Item("strStoreNumber")
                                Row("EDI") = VectaOrderDataReader.Item("strEDI")
                                ' The three binary columns are assigned only when the source value
                                ' is not NULL. A skipped assignment leaves the DBNull that
                                ' Rows.Add put there, so a NULL ends up as DBNull either way. The
                                ' source name here is CustomerSignature with no prefix, while
                                ' DocumentSignature reads varDocumentSignature and TaxObj reads
                                ' imgTaxObj.
                                If Not IsDBNull(VectaOrderDataReader.Item("CustomerSignature")) Then Row("CustomerSignature") = VectaOrderDataReader.Item("CustomerSignature")
                                Row("IsFromWorkshop") = VectaOrderDataReader.Item("bitIsFromWorkshop")
                                Row("NewsSubscribed") = VectaOrderDataReader.Item("bitNewsSubscribed")
                                Row("Email") = VectaOrderDataReader.Item("strEmail")
                                If Not IsDBNull(VectaOrderDataReader.Item("varDocumentSignature")) Then Row("DocumentSignature") = VectaOrderDataReader.Item("varDocumentSignature")
                                ' uidSessionID goes into the Guid-typed SessionID column with no
                                ' conversion to text.
                                Row("SessionID") = VectaOrderDataReader.Item("uidSessionID")
                                Row("RowUpdated") = VectaOrderDataReader.Item("dteRowUpdated")
                                Row("PartNumber") = VectaOrderDataReader.Item("strPartNumber")
                                Row("Location") = VectaOrderDataReader.Item("strLocation")
                                Row("PartDesc") = VectaOrderDataReader.Item("strPartDesc")
                                Row("Qty") = VectaOrderDataReader.Item("decQty")
                                Row("QtyRemaining") = VectaOrderDataReader.Item("decQtyRemaining")
                                Row("Unit") = VectaOrderDataReader.Item("strUnit")
                                Row("Type") = VectaOrderDataReader.Item("intType")
                                Row("PriceEaExc") = VectaOrderDataReader.Item("decPriceEaExc")
                                Row("LineTotExc") = VectaOrderDataReader.Item("decLineTotExc")
                                Row("LineTaxAmt") = VectaOrderDataReader.Item("decLineTaxAmt")
                                Row("PriceEaInc") = VectaOrderDataReader.Item("decPriceEaInc")
                                Row("LineTotInc") = VectaOrderDataReader.Item("decLineTotInc")
                                Row("TaxCode") = VectaOrderDataReader.Item("strTaxCode")
                                ' imgTaxObj fills the Byte() column TaxObj under the same NULL
                                ' guard as the two signatures.
                                If Not IsDBNull(VectaOrderDataReader.Item("imgTaxObj")) Then Row("TaxObj") = VectaOrderDataReader.Item("imgTaxObj")
                                Row("Currency") = VectaOrderDataReader.Item("strCurrency")
                                Row("IsForeign") = VectaOrderDataReader.Item("bitIsForeign")
                                Row("PriceEaExcF") = VectaOrderDataReader.Item("decPriceEaExcF")
                                Row("LineTotExcF") = VectaOrderDataReader.Item("decLineTotExcF")
                                Row("LineTaxAmtF") = VectaOrderDataReader.Item("decLineTaxAmtF")
                                Row("EaIncTaxF") = VectaOrderDataReader.Item("decEaIncTaxF")
                                Row("TotIncTaxF") = VectaOrderDataReader.Item("decTotIncTaxF")
                                Row("InvField1") = VectaOrderDataReader.Item("strInvField1")
                                Row("InvField2") = VectaOrderDataReader.Item("strInvField2")
                                Row("InvField3") = VectaOrderDataReader.Item("strInvField3")
                                Row("InvField4") = VectaOrderDataReader.Item("strInvField4")
                                Row("InvField5") = VectaOrderDataReader.Item("strInvField5")
                                Row("InvField6") = VectaOrderDataReader.Item("strInvField6")
                                Row("LineField1") = VectaOrderDataReader.Item("strLineField1")
                                Row("LineField2") = VectaOrderDataReader.Item("strLineField2")
                                Row("LineField3") = VectaOrderDataReader.Item("strLineField3")
                                Row("LineField4") = VectaOrderDataReader.Item("strLineField4")
                                Row("LineField5") = VectaOrderDataReader.Item("strLineField5")
                                Row("LineField6") = VectaOrderDataReader.Item("strLineField6")
                                Row("LineField7") = VectaOrderDataReader.Item("strLineField7")
                                Row("LineField8") = VectaOrderDataReader.Item("strLineField8")
                                Row("LineField9") = VectaOrderDataReader.Item("strLineField9")
                                Row("LineField10") = VectaOrderDataReader.Item("strLineField10")
                                Row("LineField11") = VectaOrderDataReader.Item("strLineField11")
                                Row("LineField12") = VectaOrderDataReader.Item("strLineField12")
                                Row("LineDiscPerc") = VectaOrderDataReader.Item("decLineDiscPerc")
                                Row("LineDiscAmt") = VectaOrderDataReader.Item("decLineDiscAmt")
                                Row("LineDiscAmtF") = VectaOrderDataReader.Item("decLineDiscAmtF")
                                Row("DiscountTax") = VectaOrderDataReader.Item("bitDiscountTax")
                                Row("StockQty") = VectaOrderDataReader.Item("decStockQty")
                                Row("StockUnit") = VectaOrderDataReader.Item("strStockUnit")
                                Row("StockQtyRemain") = VectaOrderDataReader.Item("decStockQtyRemain")
                                Row("SalesName") = VectaOrderDataReader.Item("strSalesName")
                                Row("BuyoutCost") = VectaOrderDataReader.Item("decBuyoutCost")
                                Row("ItemWeight") = VectaOrderDataReader.Item("decItemWeight")
                                Row("VolumetricWeight") = VectaOrderDataReader.Item("decVolumetricWeight")
                                Row("bitContainerItem") = VectaOrderDataReader.Item("bitContainerItem")
                                Row("DelCost") = VectaOrderDataReader.Item("bitDelCost")
                                Row("BillingMethod") = VectaOrderDataReader.Item("intBillingMethod")
                                ' TransactionFieldID and uidContainerItem are the last two Guid
                                ' columns of the table, read from uidTransactionFieldID and
                                ' uidContainerItem.
                                Row("TransactionFieldID") = VectaOrderDataReader.Item("uidTransactionFieldID")
                                Row("uidContainerItem") = VectaOrderDataReader.Item("uidContainerItem")
                            End While
                            ' Closed before the export so the Quote query can run.
                            VectaOrderDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaOrderDataTable, VectaOrderFile)
                        WriteLogEntry("Vecta Sync - Order File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try; an Order upload failure does not stop the Quote section.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Order.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaOrderFile, "/Import/Order.csv")
                            WriteLogEntry("Vecta Sync - Order File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Order File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Order File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Quote
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Quote Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Quote uses the same 124 columns, types and mappings as the Order
                        ' section, read from a separate source object into Quote.csv. The document
                        ' id column is still named OrdDocID and read from strOrdDocID, so quote
                        ' and order files share one layout, and a change to one section's columns
                        ' leaves the two files different unless both are changed.
                        Dim VectaQuoteFile As String = VectaAppDataPath & "Quote.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaQuoteDataTable As New DataTable("VectaQuote")

                        'Add the columns to the data table based on the sent parameters
                        VectaQuoteDataTable.Columns.Add("OrdDocID", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineNo", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SystemDate", GetType(String))
                        VectaQuoteDataTable.Columns.Add("JournalDate", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Required", GetType(String))
                        VectaQuoteDataTable.Columns.Add("UserName", GetType(String))
                        VectaQuoteDataTable.Columns.Add("CustName", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SoldTo", GetType(String))
                        VectaQuoteDataTable.Columns.Add("ShipTo", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Reference", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SubTotal", GetType(String))
                        VectaQuoteDataTable.Columns.Add("VAT", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Total", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Notes", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Printed", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Emailed", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Cleared", GetType(String))
                        VectaQuoteDataTable.Columns.Add("AddInfo", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SubTotalF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("VATF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TotalF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Exchange", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Term", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Dept", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field1", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field2", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field3", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field4", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field5", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field6", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field7", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field8", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field9", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field10", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field11", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field12", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SubFormated", GetType(String))
                        VectaQuoteDataTable.Columns.Add("VATFormatted", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TotFormatted", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field13", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Field14", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DiscPerc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DiscAmt", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DiscAmtF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DiscFormatted", GetType(String))
                        VectaQuoteDataTable.Columns.Add("OrdFQDocID", GetType(String))
                        VectaQuoteDataTable.Columns.Add("StatusTypeCode", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Bookmark", GetType(String))
                        VectaQuoteDataTable.Columns.Add("CNReasonCode", GetType(String))
                        VectaQuoteDataTable.Columns.Add("IsRepair", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DelMethodCode", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TotalWeight", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TotalVolWeight", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SOReasonCode", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DeliveryCost", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DeliveryCostF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DeliveryCostFormatted", GetType(String))
                        VectaQuoteDataTable.Columns.Add("ShipmentsAuditTrail", GetType(String))
                        VectaQuoteDataTable.Columns.Add("RevisionNumber", GetType(String))
                        VectaQuoteDataTable.Columns.Add("IsLayby", GetType(String))
                        VectaQuoteDataTable.Columns.Add("StoreNumber", GetType(String))
                        VectaQuoteDataTable.Columns.Add("EDI", GetType(String))
                        ' CustomerSignature is Byte() here as in Order, so binary data is kept as
                        ' an array in the table.
                        VectaQuoteDataTable.Columns.Add("CustomerSignature", GetType(Byte()))
                        VectaQuoteDataTable.Columns.Add("IsFromWorkshop", GetType(String))
                        VectaQuoteDataTable.Columns.Add("NewsSubscribed", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Email", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DocumentSignature", GetType(Byte()))
                        ' SessionID is Guid-typed, matching the Order table.
                        VectaQuoteDataTable.Columns.Add("SessionID", GetType(Guid))
                        VectaQuoteDataTable.Columns.Add("RowUpdated", GetType(String))
                        VectaQuoteDataTable.Columns.Add("PartNumber", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Location", GetType(String))
                        VectaQuoteDataTable.Columns.Add("PartDesc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Qty", GetType(String))
                        VectaQuoteDataTable.Columns.Add("QtyRemaining", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Unit", GetType(String))
                        VectaQuoteDataTable.Columns.Add("Type", GetType(String))
                        VectaQuoteDataTable.Columns.Add("PriceEaExc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineTotExc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineTaxAmt", GetType(String))
                        VectaQuoteDataTable.Columns.Add("PriceEaInc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineTotInc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TaxCode", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TaxObj", GetType(Byte()))
                        VectaQuoteDataTable.Columns.Add("Currency", GetType(String))
                        VectaQuoteDataTable.Columns.Add("IsForeign", GetType(String))
                        VectaQuoteDataTable.Columns.Add("PriceEaExcF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineTotExcF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineTaxAmtF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("EaIncTaxF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TotIncTaxF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField1", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField2", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField3", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField4", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField5", GetType(String))
                        VectaQuoteDataTable.Columns.Add("InvField6", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField1", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField2", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField3", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField4", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField5", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField6", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField7", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField8", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField9", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField10", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField11", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineField12", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineDiscPerc", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineDiscAmt", GetType(String))
                        VectaQuoteDataTable.Columns.Add("LineDiscAmtF", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DiscountTax", GetType(String))
                        VectaQuoteDataTable.Columns.Add("StockQty", GetType(String))
                        VectaQuoteDataTable.Columns.Add("StockUnit", GetType(String))
                        VectaQuoteDataTable.Columns.Add("StockQtyRemain", GetType(String))
                        VectaQuoteDataTable.Columns.Add("SalesName", GetType(String))
                        VectaQuoteDataTable.Columns.Add("BuyoutCost", GetType(String))
                        VectaQuoteDataTable.Columns.Add("ItemWeight", GetType(String))
                        VectaQuoteDataTable.Columns.Add("VolumetricWeight", GetType(String))
                        VectaQuoteDataTable.Columns.Add("bitContainerItem", GetType(String))
                        VectaQuoteDataTable.Columns.Add("DelCost", GetType(String))
                        VectaQuoteDataTable.Columns.Add("BillingMethod", GetType(String))
                        VectaQuoteDataTable.Columns.Add("TransactionFieldID", GetType(Guid))
                        VectaQuoteDataTable.Columns.Add("uidContainerItem", GetType(Guid))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaQuoteCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaQuote]"
                        ' Same shared connection; the 124 named columns must all exist in the
                        ' quote source, or the first row throws.
                        Dim VectaQuoteCmd As New SqlCommand(VectaQuoteCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies.
                        VectaQuoteCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaQuoteDataReader As SqlDataReader = VectaQuoteCmd.ExecuteReader

                            ' One table row per quote line, copied in reader order.
                            While VectaQuoteDataReader.Read
                                Dim Row As DataRow = VectaQuoteDataTable.Rows.Add()
                                Row("OrdDocID") = VectaQuoteDataReader.Item("strOrdDocID")
                                Row("LineNo") = VectaQuoteDataReader.Item("intLineNo")
                                Row("SystemDate") = VectaQuoteDataReader.Item("dteSystemDate")
                                Row("JournalDate") = VectaQuoteDataReader.Item("dteJournalDate")
                                Row("Required") = VectaQuoteDataReader.Item("dteRequired")
                                Row("UserName") = VectaQuoteDataReader.Item("strUserName")
                                Row("CustName") = VectaQuoteDataReader.Item("strCustName")
                                Row("SoldTo") = VectaQuoteDataReader.Item("strSoldTo")
                                Row("ShipTo") = VectaQuoteDataReader.Item("strShipTo")
                                Row("Reference") = VectaQuoteDataReader.Item("strReference")
                                Row("SubTotal") = VectaQuoteDataReader.Item("decSubTotal")
                                Row("VAT") = VectaQuoteDataReader.Item("decVAT")
                                Row("Total") = VectaQuoteDataReader.Item("decTotal")
                                Row("Notes") = VectaQuoteDataReader.Item("strNotes")
                                Row("Printed") = VectaQuoteDataReader.Item("bitPrinted")
                                Row("Emailed") = VectaQuoteDataReader.Item("bitEmailed")
                                Row("Cleared") = VectaQuoteDataReader.Item("bitCleared")
                                Row("AddInfo") = VectaQuoteDataReader.Item("strAddInfo")
                                Row("SubTotalF") = VectaQuoteDataReader.Item("decSubTotalF")
                                Row("VATF") = VectaQuoteDataReader.Item("decVATF")
                                Row("TotalF") = VectaQuoteDataReader.Item("decTotalF")
                                Row("Exchange") = VectaQuoteDataReader.Item("decExchange")
                                Row("Term") = VectaQuoteDataReader.Item("strTerm")
                                Row("Dept") = VectaQuoteDataReader.Item("intDept")
                                Row("Field1") = VectaQuoteDataReader.Item("strField1")
                                Row("Field2") = VectaQuoteDataReader.Item("strField2")
                                Row("Field3") = VectaQuoteDataReader.Item("strField3")
                                Row("Field4") = VectaQuoteDataReader.Item("strField4")
                                Row("Field5") = VectaQuoteDataReader.Item("strField5")
                                Row("Field6") = VectaQuoteDataReader.Item("strField6")
                                Row("Field7") = VectaQuoteDataReader.Item("strField7")
                                Row("Field8") = VectaQuoteDataReader.Item("strField8")
                                Row("Field9") = VectaQuoteDataReader.Item("strField9")
                                Row("Field10") = VectaQuoteDataReader.Item("strField10")
                                Row("Field11") = VectaQuoteDataReader.Item("strField11")
                                Row("Field12") = VectaQuoteDataReader.Item("strField12")
                                Row("SubFormated") = VectaQuoteDataReader.Item("strSubFormated")
                                Row("VATFormatted") = VectaQuoteDataReader.Item("strVATFormatted")
                                Row("TotFormatted") = VectaQuoteDataReader.Item("strTotFormatted")
                                Row("Field13") = VectaQuoteDataReader.Item("dteField13")
                                Row("Field14") = VectaQuoteDataReader.Item("dteField14")
                                Row("DiscPerc") = VectaQuoteDataReader.Item("decDiscPerc")
                                Row("DiscAmt") = VectaQuoteDataReader.Item("decDiscAmt")
                                Row("DiscAmtF") = VectaQuoteDataReader.Item("decDiscAmtF")
                                Row("DiscFormatted") = VectaQuoteDataReader.Item("strDiscFormatted")
                                Row("OrdFQDocID") = VectaQuoteDataReader.Item("strOrdFQDocID")
                                Row("StatusTypeCode") = VectaQuoteDataReader.Item("strStatusTypeCode")
                                Row("Bookmark") = VectaQuoteDataReader.Item("bitBookmark")
                                Row("CNReasonCode") = VectaQuoteDataReader.Item("strCNReasonCode")
                                Row("IsRepair") = VectaQuoteDataReader.Item("bitIsRepair")
                                Row("DelMethodCode") = VectaQuoteDataReader.Item("strDelMethodCode")
                                Row("TotalWeight") = VectaQuoteDataReader.Item("decTotalWeight")
                                Row("TotalVolWeight") = VectaQuoteDataReader.Item("decTotalVolWeight")
                                Row("SOReasonCode") = VectaQuoteDataReader.Item("strSOReasonCode")
                                Row("DeliveryCost") = VectaQuoteDataReader.Item("decDeliveryCost")
                                Row("DeliveryCostF") = VectaQuoteDataReader.Item("decDeliveryCostF")
                                Row("DeliveryCostFormatted") = VectaQuoteDataReader.Item("strDeliveryCostFormatted")
                                Row("ShipmentsAuditTrail") = VectaQuoteDataReader.Item("bitShipmentsAuditTrail")
                                Row("RevisionNumber") = VectaQuoteDataReader.Item("intRevisionNumber")
                                Row("IsLayby") = VectaQuoteDataReader.Item("bitIsLayby")
                                Row("StoreNumber") = VectaQuoteDataReader.Item("strStoreNumber")
                                Row("EDI") = VectaQuoteDataReader.Item("strEDI")
                                ' Same NULL guard as in Order: a NULL signature leaves the DBNull
                                ' that Rows.Add set. CustomerSignature is read without a prefix,
                                ' DocumentSignature from varDocumentSignature, and TaxObj from
                                ' imgTaxObj.
                                If Not IsDBNull(VectaQuoteDataReader.Item("CustomerSignature")) Then Row("CustomerSignature") = VectaQuoteDataReader.Item("CustomerSignature")
                                Row("IsFromWorkshop") = VectaQuoteDataReader.Item("bitIsFromWorkshop")
                                Row("NewsSubscribed") = VectaQuoteDataReader.Item("bitNewsSubscribed")
                                Row("Email") = VectaQuoteDataReader.Item("strEmail")
                                If Not IsDBNull(VectaQuoteDataReader.Item("varDocumentSignature")) Then Row("DocumentSignature") = VectaQuoteDataReader.Item("varDocumentSignature")
                                Row("SessionID") = VectaQuoteDataReader.Item("uidSessionID")
                                Row("RowUpdated") = VectaQuoteDataReader.Item("dteRowUpdated")
                                Row("PartNumber") = VectaQuoteDataReader.Item("strPartNumber")
                                Row("Location") = VectaQuoteDataReader.Item("strLocation")
                                Row("PartDesc") = VectaQuoteDataReader.Item("strPartDesc")
                                Row("Qty") = VectaQuoteDataReader.Item("decQty")
                                Row("QtyRemaining") = VectaQuoteDataReader.Item("decQtyRemaining")
                                Row("Unit") = VectaQuoteDataReader.Item("strUnit")
                                Row("Type") = VectaQuoteDataReader.Item("intType")
                                Row("PriceEaExc") = VectaQuoteDataReader.Item("decPriceEaExc")
                                Row("LineTotExc") = VectaQuoteDataReader.Item("decLineTotExc")
                                Row("LineTaxAmt") = VectaQuoteDataReader.Item("decLineTaxAmt")
                                Row("PriceEaInc") = VectaQuoteDataReader.Item("decPriceEaInc")
                                Row("LineTotInc") = VectaQuoteDataReader.Item("decLineTotInc")
                                Row("TaxCode") = VectaQuoteDataReader.Item("strTaxCode")
                                ' imgTaxObj fills TaxObj only when it is not NULL.
                                If Not IsDBNull(VectaQuoteDataReader.Item("imgTaxObj")) Then Row("TaxObj") = VectaQuoteDataReader.Item("imgTaxObj")
                                Row("Currency") = VectaQuoteDataReader.Item("strCurrency")
                                Row("IsForeign") = VectaQuoteDataReader.Item("bitIsForeign")
                                Row("PriceEaExcF") = VectaQuoteDataReader.Item("decPriceEaExcF")
                                Row("LineTotExcF") = VectaQuoteDataReader.Item("decLineTotExcF")
                                Row("LineTaxAmtF") = VectaQuoteDataReader.Item("decLineTaxAmtF")
                                Row("EaIncTaxF") = VectaQuoteDataReader.Item("decEaIncTaxF")
                                Row("TotIncTaxF") = VectaQuoteDataReader.Item("decTotIncTaxF")
                                Row("InvField1") = VectaQuoteDataReader.Item("strInvField1")
                                Row("InvField2") = VectaQuoteDataReader.Item("strInvField2")
                                Row("InvField3") = VectaQuoteDataReader.Item("strInvField3")
                                Row("InvField4") = VectaQuoteDataReader.Item("strInvField4")
                                Row("InvField5") = VectaQuoteDataReader.Item("strInvField5")
                                Row("InvField6") = VectaQuoteDataReader.Item("strInvField6")
                                Row("LineField1") = VectaQuoteDataReader.Item("strLineField1")
                                Row("LineField2") = VectaQuoteDataReader.Item("strLineField2")
                                Row("LineField3") = VectaQuoteDataReader.Item("strLineField3")
                                Row("LineField4") = VectaQuoteDataReader.Item("strLineField4")
                                Row("LineField5") = VectaQuoteDataReader.Item("strLineField5")
                                Row("LineField6") = VectaQuoteDataReader.Item("strLineField6")
                                Row("LineField7") = VectaQuoteDataReader.Item("strLineField7")
                                Row("LineField8") = VectaQuoteDataReader.Item("strLineField8")
                                Row("LineField9") = VectaQuoteDataReader.Item("strLineField9")
                                Row("LineField10") = VectaQuoteDataReader.Item("strLineField10")
                                Row("LineField11") = VectaQuoteDataReader.Item("strLineField11")
                                Row("LineField12") = VectaQuoteDataReader.Item("strLineField12")
                                Row("LineDiscPerc") = VectaQuoteDataReader.Item("decLineDiscPerc")
                                Row("LineDiscAmt") = VectaQuoteDataReader.Item("decLineDiscAmt")
                                Row("LineDiscAmtF") = VectaQuoteDataReader.Item("decLineDiscAmtF")
                                Row("DiscountTax") = VectaQuoteDataReader.Item("bitDiscountTax")
                                Row("StockQty") = VectaQuoteDataReader.Item("decStockQty")
                                Row("StockUnit") = VectaQuoteDataReader.Item("strStockUnit")
                                Row("StockQtyRemain") = VectaQuoteDataReader.Item("decStockQtyRemain")
                                Row("SalesName") = VectaQuoteDataReader.Item("strSalesName")
                                Row("BuyoutCost") = VectaQuoteDataReader.Item("decBuyoutCost")
                                Row("ItemWeight") = VectaQuoteDataReader.Item("decItemWeight")
                                Row("VolumetricWeight") = VectaQuoteDataReader.Item("decVolumetricWeight")
                                Row("bitContainerItem") = VectaQuoteDataReader.Item("bitContainerItem")
                                Row("DelCost") = VectaQuoteDataReader.Item("bitDelCost")
                                Row("BillingMethod") = VectaQuoteDataReader.Item("intBillingMethod")
                                Row("TransactionFieldID") = VectaQuoteDataReader.Item("uidTransactionFieldID")
                                Row("uidContainerItem") = VectaQuoteDataReader.Item("uidContainerItem")
                            End While
                            ' Closed before the export so the Supplier query can run.
                            VectaQuoteDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaQuoteDataTable, VectaQuoteFile)
                        WriteLogEntry("Vecta Sync - Quote File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try; a Quote upload failure does not stop the Supplier section.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Quote.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaQuoteFile, "/Import/Quote.csv")
                            WriteLogEntry("Vecta Sync - Quote File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Quote File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Quote File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Supplier
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Supplier Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Supplier has 51 columns. ID is the first column and is typed Guid, read
                        ' from uID, so it stays a Guid in the table while the other 50 columns are
                        ' text.
                        Dim VectaSupplierFile As String = VectaAppDataPath & "Supplier.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaSupplierDataTable As New DataTable("VectaSupplier")

                        'Add the columns to the data table based on the sent parameters
                        VectaSupplierDataTable.Columns.Add("ID", GetType(Guid))
                        VectaSupplierDataTable.Columns.Add("VendName", GetType(String))
                        VectaSupplierDataTable.Columns.Add("VendDesc", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Street1", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Street2", GetType(String))
                        VectaSupplierDataTable.Columns.Add("City", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Province", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Postal", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Phone", GetType(String))
                        VectaSupplierDataTable.Columns.Add("CellPhone", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Fax", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Email", GetType(String))
                        VectaSupplierDataTable.Columns.Add("VAT", GetType(String))
                        VectaSupplierDataTable.Columns.Add("CK", GetType(String))
                        VectaSupplierDataTable.Columns.Add("BalDue", GetType(String))
                        VectaSupplierDataTable.Columns.Add("YTDPurch", GetType(String))
                        VectaSupplierDataTable.Columns.Add("OpenOrders", GetType(String))
                        VectaSupplierDataTable.Columns.Add("DelMethod", GetType(String))
                        VectaSupplierDataTable.Columns.Add("InventoryVendor", GetType(String))
                        VectaSupplierDataTable.Columns.Add("ExpenseVendor", GetType(String))
                        VectaSupplierDataTable.Columns.Add("ExpAcct", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Inactive", GetType(String))
                        VectaSupplierDataTable.Columns.Add("LastUpdated", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Contact", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field1", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field2", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field3", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field4", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field5", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field6", GetType(String))
                        VectaSupplierDataTable.Columns.Add("TaxCode", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Since", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Notes", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Country", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Term", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Dept", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Currency", GetType(String))
                        ' BalDue, YTDPurch and OpenOrders are paired with BalDueF, YTDPurchF and
                        ' OpenOrdersF. Both sets are copied as stored, with no currency conversion
                        ' in this method.
                        VectaSupplierDataTable.Columns.Add("BalDueF", GetType(String))
                        VectaSupplierDataTable.Columns.Add("YTDPurchF", GetType(String))
                        VectaSupplierDataTable.Columns.Add("OpenOrdersF", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field7", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field8", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field9", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field10", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field11", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Field12", GetType(String))
                        VectaSupplierDataTable.Columns.Add("VendCategory", GetType(String))
                        VectaSupplierDataTable.Columns.Add("CountryCode", GetType(String))
                        VectaSupplierDataTable.Columns.Add("TenderType", GetType(String))
                        VectaSupplierDataTable.Columns.Add("TradeDiscPerc", GetType(String))
                        VectaSupplierDataTable.Columns.Add("Website", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaSupplierCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaSupplier]"
                        ' Same shared connection; only the 51 columns named in the loop are read.
                        Dim VectaSupplierCmd As New SqlCommand(VectaSupplierCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies.
                        VectaSupplierCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaSupplierDataReader As SqlDataReader = VectaSupplierCmd.ExecuteReader

                            ' One table row per supplier row in the source.
                            While VectaSupplierDataReader.Read
                                Dim Row As DataRow = VectaSupplierDataTable.Rows.Add()
                                ' uID goes into the Guid-typed ID column with no conversion; a
                                ' NULL is stored as DBNull.
                                Row("ID") = VectaSupplierDataReader.Item("uID")
                                Row("VendName") = VectaSupplierDataReader.Item("strVendName")
                                Row("VendDesc") = VectaSupplierDataReader.Item("strVendDesc")
                                Row("Street1") = VectaSupplierDataReader.Item("strStreet1")
                                Row("Street2") = VectaSupplierDataReader.Item("strStreet2")
                                Row("City") = VectaSupplierDataReader.Item("strCity")
                                Row("Province") = VectaSupplierDataReader.Item("strProvince")
                                Row("Postal") = VectaSupplierDataReader.Item("strPostal")
                                Row("Phone") = VectaSupplierDataReader.Item("strPhone")
                                Row("CellPhone") = VectaSupplierDataReader.Item("strCellPhone")
                                Row("Fax") = VectaSupplierDataReader.Item("strFax")
                                Row("Email") = VectaSupplierDataReader.Item("strEmail")
                                Row("VAT") = VectaSupplierDataReader.Item("strVAT")
                                Row("CK") = VectaSupplierDataReader.Item("strCK")
                                Row("BalDue") = VectaSupplierDataReader.Item("decBalDue")
                                Row("YTDPurch") = VectaSupplierDataReader.Item("decYTDPurch")
                                Row("OpenOrders") = VectaSupplierDataReader.Item("decOpenOrders")
                                Row("DelMethod") = VectaSupplierDataReader.Item("intDelMethod")
                                Row("InventoryVendor") = VectaSupplierDataReader.Item("bitInventoryVendor")
                                Row("ExpenseVendor") = VectaSupplierDataReader.Item("bitExpenseVendor")
                                Row("ExpAcct") = VectaSupplierDataReader.Item("intExpAcct")
                                Row("Inactive") = VectaSupplierDataReader.Item("bitInactive")
                                Row("LastUpdated") = VectaSupplierDataReader.Item("dteLastUpdated")
                                Row("Contact") = VectaSupplierDataReader.Item("strContact")
                                Row("Field1") = VectaSupplierDataReader.Item("strField1")
                                Row("Field2") = VectaSupplierDataReader.Item("strField2")
                                Row("Field3") = VectaSupplierDataReader.Item("strField3")
                                Row("Field4") = VectaSupplierDataReader.Item("strField4")
                                Row("Field5") = VectaSupplierDataReader.Item("strField5")
                                Row("Field6") = VectaSupplierDataReader.Item("strField6")
                                Row("TaxCode") = VectaSupplierDataReader.Item("strTaxCode")
                                Row("Since") = VectaSupplierDataReader.Item("dteSince")
                                Row("Notes") = VectaSupplierDataReader.Item("strNotes")
                                Row("Country") = VectaSupplierDataReader.Item("strCountry")
                                Row("Term") = VectaSupplierDataReader.Item("strTerm")
                                Row("Dept") = VectaSupplierDataReader.Item("intDept")
                                Row("Currency") = VectaSupplierDataReader.Item("strCurrency")
                                Row("BalDueF") = VectaSupplierDataReader.Item("decBalDueF")
                                Row("YTDPurchF") = VectaSupplierDataReader.Item("decYTDPurchF")
                                Row("OpenOrdersF") = VectaSupplierDataReader.Item("decOpenOrdersF")
                                Row("Field7") = VectaSupplierDataReader.Item("strField7")
                                Row("Field8") = VectaSupplierDataReader.Item("strField8")
                                Row("Field9") = VectaSupplierDataReader.Item("strField9")
                                Row("Field10") = VectaSupplierDataReader.Item("strField10")
                                Row("Field11") = VectaSupplierDataReader.Item("strField11")
                                Row("Field12") = VectaSupplierDataReader.Item("strField12")
                                Row("VendCategory") = VectaSupplierDataReader.Item("strVendCategory")
                                Row("CountryCode") = VectaSupplierDataReader.Item("strCountryCode")
                                Row("TenderType") = VectaSupplierDataReader.Item("strTenderType")
                                Row("TradeDiscPerc") = VectaSupplierDataReader.Item("decTradeDiscPerc")
                                Row("Website") = VectaSupplierDataReader.Item("strWebsite")
                            End While
                            ' Closed before the export so the Vendor Transactions query can run.
                            VectaSupplierDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaSupplierDataTable, VectaSupplierFile)
                        WriteLogEntry("Vecta Sync - Supplier File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try; a Supplier upload failure does not stop Vendor Transactions.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/Supplier.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaSupplierFile, "/Import/Supplier.csv")
                            WriteLogEntry("Vecta Sync - Supplier File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Supplier File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Supplier File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Vendor Transactions
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Vendor Transactions Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Vendor Transactions has 14 columns. VendTrID and ID both come from lng
                        ' source columns, lngVendTrID and lngID, and the table keeps them apart
                        ' under different names.
                        Dim VectaVendorTransFile As String = VectaAppDataPath & "VendorTrans.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaVendorTransDataTable As New DataTable("VectaVendorTrans")

                        'Add the columns to the data table based on the sent parameters
                        VectaVendorTransDataTable.Columns.Add("VendTrID", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("VendName", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("SystemDate", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("UserName", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("InvPDocID", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("PoNumber", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("InvAmount", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("Currency", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("ID", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("JournalDate", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("Amount", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("TransType", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("AmtOwingAtTime", GetType(String))
                        VectaVendorTransDataTable.Columns.Add("Reversed", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaVendorTransCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaVendorTrans]"
                        ' Same shared connection and SELECT * pattern.
                        Dim VectaVendorTransCmd As New SqlCommand(VectaVendorTransCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies.
                        VectaVendorTransCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaVendorTransDataReader As SqlDataReader = VectaVendorTransCmd.ExecuteReader

                            ' One table row per transaction row in the source.
                            While VectaVendorTransDataReader.Read
                                Dim Row As DataRow = VectaVendorTransDataTable.Rows.Add()
                                Row("VendTrID") = VectaVendorTransDataReader.Item("lngVendTrID")
                                Row("VendName") = VectaVendorTransDataReader.Item("strVendName")
                                Row("SystemDate") = VectaVendorTransDataReader.Item("dteSystemDate")
                                Row("UserName") = VectaVendorTransDataReader.Item("strUserName")
                                Row("InvPDocID") = VectaVendorTransDataReader.Item("strInvPDocID")
                                Row("PoNumber") = VectaVendorTransDataReader.Item("strPoNumber")
                                Row("InvAmount") = VectaVendorTransDataReader.Item("decInvAmount")
                                Row("Currency") = VectaVendorTransDataReader.Item("strCurrency")
                                Row("ID") = VectaVendorTransDataReader.Item("lngID")
                                Row("JournalDate") = VectaVendorTransDataReader.Item("dteJournalDate")
                                Row("Amount") = VectaVendorTransDataReader.Item("decAmount")
                                ' TransType comes from intTransType, and Reversed on the next line
                                ' comes from bitReversed; both are stored as text, so a reversed
                                ' transaction shows True.
                                Row("TransType") = VectaVendorTransDataReader.Item("intTransType")
                                Row("AmtOwingAtTime") = VectaVendorTransDataReader.Item("decAmtOwingAtTime")
                                Row("Reversed") = VectaVendorTransDataReader.Item("bitReversed")
                            End While
                            ' Closed before the export so the Product Vendor query can run.
                            VectaVendorTransDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaVendorTransDataTable, VectaVendorTransFile)
                        WriteLogEntry("Vecta Sync - Vendor Transactions File Created Successfully.", EventLogEntryType.Information)

                        ' Own Try; a failure here does not stop Product Vendor.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/VendorTrans.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaVendorTransFile, "/Import/VendorTrans.csv")
                            WriteLogEntry("Vecta Sync - Vendor Transactions File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Vendor Transactions File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Vendor Transactions File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try

                        '--------------------------------------------------------
                        'Vecta Product Vendor
                        '--------------------------------------------------------
                        WriteLogEntry("Vecta Sync - Product Vendor Fetch And Upload Started.", EventLogEntryType.Information)
                        ' Product Vendor has ten columns and is the last export for this database.
                        ' After its upload Try, control leaves the If block and reaches the
                        ' Finally, which closes the connection.
                        Dim VectaProductVendorFile As String = VectaAppDataPath & "ProductVendor.csv"

                        'Create an instance of the data table object from DataTable class
                        Dim VectaProductVendorDataTable As New DataTable("VectaProductVendor")

                        'Add the columns to the data table based on the sent parameters
                        VectaProductVendorDataTable.Columns.Add("PartNumber", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("VendName", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("ItemCode", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("ItemDesc", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("WarrantyDays", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("Price", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("Preferred", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("DiscPerc", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("LocalPrice", GetType(String))
                        VectaProductVendorDataTable.Columns.Add("LandedCostFactor", GetType(String))

                        'Setup SQL command to fetch data from the given table
                        Dim VectaProductVendorCmdText As String = "SELECT * FROM [dbo].[Vecta.VectaProductVendor]"
                        ' Same shared connection; only the ten named columns are read.
                        Dim VectaProductVendorCmd As New SqlCommand(VectaProductVendorCmdText, VectaDBConn)
                        ' The same VectaTimeOut applies to this last query as to the other 13.
                        VectaProductVendorCmd.CommandTimeout = objSettings.VectaTimeOut

                        'Fetch the data from the data reader object into the data table object
                        Using VectaProductVendorDataReader As SqlDataReader = VectaProductVendorCmd.ExecuteReader

                            ' One table row per part-and-vendor row in the source.
                            While VectaProductVendorDataReader.Read
                                Dim Row As DataRow = VectaProductVendorDataTable.Rows.Add()
                                Row("PartNumber") = VectaProductVendorDataReader.Item("strPartNumber")
                                Row("VendName") = VectaProductVendorDataReader.Item("strVendName")
                                Row("ItemCode") = VectaProductVendorDataReader.Item("strItemCode")
                                Row("ItemDesc") = VectaProductVendorDataReader.Item("strItemDesc")
                                Row("WarrantyDays") = VectaProductVendorDataReader.Item("intWarrantyDays")
                                ' decPrice, decDiscPerc, decLocalPrice and decLandedCostFactor are
                                ' copied as stored. Nothing here derives LocalPrice from Price or
                                ' applies the discount.
                                Row("Price") = VectaProductVendorDataReader.Item("decPrice")
                                Row("Preferred") = VectaProductVendorDataReader.Item("bitPreferred")
                                Row("DiscPerc") = VectaProductVendorDataReader.Item("decDiscPerc")
                                Row("LocalPrice") = VectaProductVendorDataReader.Item("decLocalPrice")
                                Row("LandedCostFactor") = VectaProductVendorDataReader.Item("decLandedCostFactor")
                            End While
                            ' Closed before the export; after this no further command runs on this
                            ' connection.
                            VectaProductVendorDataReader.Close()
                        End Using

                        'Export Data from the Data Table to a .csv file
                        ExportDataTableToCSV(VectaProductVendorDataTable, VectaProductVendorFile)
                        WriteLogEntry("Vecta Sync - Product Vendor File Created Successfully.", EventLogEntryType.Information)

                        ' A failure here is the last report for this database; the inner loop then
                        ' moves on to the next settings entry.
                        Try
                            'Delete any previous versions of the file on the FTP site
                            VectaFtpClient.FtpDelete("/Import/ProductVendor.csv")

                            'Upload The File to the FTP site
                            VectaFtpClient.Upload(VectaProductVendorFile, "/Import/ProductVendor.csv")
                            WriteLogEntry("Vecta Sync - Product Vendor File Uploaded to Vecta FTP Site Successfully.", EventLogEntryType.Information)
                        Catch ex As Exception
                            WriteLogEntry("Error uploading Vecta Sync Product Vendor File to Vecta FTP site. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading Vecta Sync Product Vendor File to Vecta FTP site. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        End Try
                    End If

                Catch ex As Exception
                    ' Any exception not caught further in lands here, for example a failed
                    ' connection, the tblCoOpts read, a query, a column lookup, the local folder
                    ' or file write, or building the FTP client. It is logged and emailed with
                    ' ErrSubject and the exception message.
                    WriteLogEntry("Unable to synchronize to Vecta FTP Site by using Vecta Sync Settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to synchronize to Vecta FTP Site by using Vecta Sync Settings. Error: " & ex.Message, ErrSubject)
                    ' Exit Sub ends the method, not just this database. Remaining entries for this
                    ' server, and all later servers, are skipped until the next call. The Finally
                    ' below still runs before the method returns.
                    Exit Sub
                Finally
                    Try
                        ' The State test skips Close when the connection never opened, for example
                        ' when Open itself threw. The empty Catch keeps an exception from Close
                        ' from replacing the one being handled or stopping the loop.
                        If VectaDBConn.State <> ConnectionState.Closed Then VectaDBConn.Close()
                    Catch
                    End Try
                End Try
            Next
        Next
    End Sub

End Class
