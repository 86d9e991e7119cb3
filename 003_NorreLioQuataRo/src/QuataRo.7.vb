' Runs inside a Windows service class. It turns an XML error report into an HTML email body,
' deletes temporary backup files, writes to the service event log, and sends failure or success
' notifications by SMTP using settings read fresh from clSettings. Two database routines walk each
' configured server, list its databases whose names start with paldb, and only touch a database
' once a sys.columns query shows tblVersion has a bitServerRunning column. The exchange-rate
' routine also fetches rates from a remote service client and upserts them into tblCurrencyExc.
' GetEmailMessage also adds to the class-level lstDuplicateInvoices list as a side effect.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Security.Cryptography

Imports System.ServiceModel
Imports System.Net
Imports System.Net.Mail

Imports System.ServiceProcess
Imports System.Configuration.Install


Imports NorreLio.Common
Imports NorreLio.QuataRo.Common

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase


#Region "Processing Procedures"

    ''' <summary>
    ''' Builds the body as Message in a heading paragraph, then a table with one row per erroritem
    ''' element and one cell per child node, in document order. The headers assume four children:
    ''' time stamp, code, section and message. If ErrorXML has no &lt;errorinfo&gt; tag, or parsing
    ''' or any row throws, the partial table is discarded and Message is returned unchanged.
    ''' </summary>
    Private Function GetEmailMessage(ByVal Message As String, ByVal ErrorXML As String) As String
        Try

            ' A Nothing ErrorXML throws here, and the catch returns Message.
            If Not ErrorXML.Contains("<errorinfo>") Then
                Return Message
            End If

            ' Drops any text before the first <errorinfo> tag and prepends an XML declaration so
            ' LoadXml gets a document rooted at errorinfo. For example, "Result: <errorinfo>…"
            ' becomes the declaration followed by "<errorinfo>…".
            ErrorXML = String.Format("<?xml version=""1.0"" encoding=""UTF-8""?>{0}", ErrorXML.Substring(ErrorXML.IndexOf("<errorinfo>")))

            Dim myErrormsg As String = String.Format("<Font face=""Calibri"" size=""3"" /><p>{0}</p><p>Please correct the following error(s) for the sales documents to be synchronized successfully</p><table border=""0"" width=""1500""><tr><th align=""left"">Error Time Stamp</th><th align=""left"">Error Code</th><th align=""left"">Error Section</th><th align=""left"">Error Message</th></tr>", Message)

            Dim document As New XmlDocument()
            document.LoadXml(ErrorXML)

            Dim xeErrorItems As XmlElement
            Dim erroritems = document.GetElementsByTagName("erroritem")

            ' GetElementsByTagName matches erroritem elements at any depth under the root, not
            ' only direct children.
            For Each xeErrorItems In erroritems
                myErrormsg += "<tr>"

                ' Every child becomes a cell, so an item with more than four children gets cells
                ' beyond the four headers.
                For intIndex As Integer = 0 To xeErrorItems.ChildNodes.Count - 1
                    myErrormsg += String.Format("<td>{0}</td>", xeErrorItems.ChildNodes.Item(intIndex).InnerText)
                Next

                ' Index 3 is the message column, checked case-insensitively; index 1 is the code
                ' column that gets recorded. An item with fewer than four children throws here and
                ' the method falls back to Message. Entries already added to lstDuplicateInvoices
                ' remain.
                If xeErrorItems.ChildNodes.Item(3).InnerText.ToUpper.Contains("DUPLICATE") Then
                    ' Insert(1, "N-") places "N-" after the first character, so "X123" becomes
                    ' "XN-123". An empty code throws and triggers the Message fallback.
                    lstDuplicateInvoices.Add(xeErrorItems.ChildNodes.Item(1).InnerText.Insert(1, "N-"))
                End If

                myErrormsg += "</tr>"

            Next
            ' Closes the table opened in the header string and appends the sign-off.
            myErrormsg += "</table><p>Kind Regards</p>"

            Return myErrormsg

        Catch ex As Exception
            Return Message
        End Try
    End Function

    ''' <summary>
    ''' For each backup entry it removes up to three temp files: the plain backup, the zipped copy
    ''' and the encrypted copy. Each delete has its own Try, so one locked file is logged as a
    ''' warning without stopping the rest. The outer catch covers failures while enumerating the
    ''' collection.
    ''' </summary>
    Private Sub DeleteFiles(ByRef oBackups As clBackups)

        Try
            For Each oBackup As clBackup In oBackups

                ' The Exists check means files already gone produce no warning, so repeat calls
                ' only log real delete failures.
                If File.Exists(oBackup.BackupFileName) Then
                    Try
                        File.Delete(oBackup.BackupFileName)
                    Catch ex As Exception
                        Call WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.BackupFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If

                If File.Exists(oBackup.ZippedFileName) Then
                    Try
                        File.Delete(oBackup.ZippedFileName)
                    Catch ex As Exception
                        Call WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.ZippedFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If

                If File.Exists(oBackup.EncryptedFileName) Then
                    Try
                        File.Delete(oBackup.EncryptedFileName)
                    Catch ex As Exception
                        Call WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.EncryptedFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If

            Next
        Catch ex As Exception
            Call WriteLogEntry("Unable to remove temp backup file(s). Error: " & ex.Message, EventLogEntryType.Warning)
        End Try


    End Sub

#End Region

#Region "General Procedures "

    ''' <summary>
    ''' Writes to the service's EventLog and swallows any failure. This matters because every catch
    ''' block in this class calls it, and a logging error must not escape from inside them.
    ''' </summary>
    Private Sub WriteLogEntry(ByVal EntryString As String, ByVal EntryType As EventLogEntryType)

        Try
            EventLog.WriteEntry(EntryString, EntryType)
        Catch ex As Exception
            'Supress any errors
        End Try

    End Sub

    ''' <summary>
    ''' Sends a high-priority HTML mail only when setup is completed and error reporting is on.
    ''' Settings are re-read on every call, so changes take effect without restarting. Any send
    ''' failure is logged as an Error and not rethrown to the caller.
    ''' </summary>
    Private Sub SendEmail(ByVal MessageToSend As String, Optional ByVal MessageSubject As String = "Obberen Backup Failure Notification")

        Try
            Dim oSettings As New clSettings

            'if the user has decided not to setup their server then exit here
            If Not oSettings.IsSetupCompleted Then Exit Sub

            If Not oSettings.ErrorReportOn Then Exit Sub

            ' The Using blocks dispose the message and the SMTP client once Send returns or
            ' throws.
            Using oMessage As New MailMessage
                oMessage.From = New MailAddress(oSettings.ErrorFrom, "QuataRo")
                ' MailAddressCollection.Add accepts a comma-separated list, so ErrorTo may name
                ' several recipients.
                oMessage.To.Add(oSettings.ErrorTo)
                oMessage.IsBodyHtml = True
                oMessage.Subject = MessageSubject
                oMessage.Body = MessageToSend
                oMessage.Priority = MailPriority.High

                ' The SmtpClient(host) constructor uses the default SMTP port, since no port is
                ' set here.
                Using oSMTP As New SmtpClient(oSettings.ErrorSMTP)

                    ' Credentials are attached only when authentication is enabled; otherwise the
                    ' client sends without them.
                    If oSettings.ErrorAuthenticationOn Then
                        oSMTP.Credentials = New NetworkCredential(oSettings.ErrorSMTPUser, oSettings.ErrorSMTPPassword)
                    End If

                    '----(note) an exception here almost certainly means that authentication is required AKA the user name and password and/pr portnumber wrong :)
                    oSMTP.Send(oMessage)
                End Using
            End Using

        Catch ex As Exception
            Call WriteLogEntry("Error sending email. Error: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same as SendEmail but with low priority and a fixed subject. It needs SuccessReportOn in
    ''' addition to IsSetupCompleted and ErrorReportOn, so success mail goes out only when both
    ''' report flags are on.
    ''' </summary>
    Private Sub SendSuccessEmail(ByVal MessageToSend As String)

        Try
            Dim oSettings As New clSettings

            'if the user has decided not to setup their server then exit here
            If Not oSettings.IsSetupCompleted Then Exit Sub
            If Not oSettings.ErrorReportOn Then Exit Sub
            If Not oSettings.SuccessReportOn Then Exit Sub

            Dim oMessage As New MailMessage
            oMessage.From = New MailAddress(oSettings.ErrorFrom, "QuataRo")
            oMessage.To.Add(oSettings.ErrorTo)
            oMessage.IsBodyHtml = True
            oMessage.Subject = "Obberen Backup - Successful"
            oMessage.Body = MessageToSend
            oMessage.Priority = MailPriority.Low

            Dim oSMTP As New SmtpClient(oSettings.ErrorSMTP)

            If oSettings.ErrorAuthenticationOn Then
                oSMTP.Credentials = New NetworkCredential(oSettings.ErrorSMTPUser, oSettings.ErrorSMTPPassword)
            End If

            '----(note) an exception here almost certainly means that authentication is required AKA the user name and password and/pr portnumber wrong :)
            oSMTP.Send(oMessage)

        Catch ex As Exception
            Call WriteLogEntry("Error sending email. Error: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

#End Region

#Region "About - Backup Info Tab"

    ''' <summary>
    ''' Writes IsRunning into tblVersion.bitServerRunning of every paldb% database on each
    ''' configured server. The master connection stays open while each database gets its own
    ''' connection. Per-database errors are logged and the loop moves on to the next database.
    ''' </summary>
    Private Sub UpdateServerVariableInDatabases(ByVal IsRunning As Boolean)

        Dim clsSettings As New clSettings

        For Each oServerSettings As clSettingsServers In clsSettings
            Dim strConnect As String = oServerSettings.ReturnConnectString
            Using SQServerConnect As New SqlClient.SqlConnection(strConnect)
            If (SQServerConnect.State <> ConnectionState.Open) Then SQServerConnect.Open()
            Dim PaladiumDBName As New List(Of String)
            ' Database names are read into a list first, and the reader is closed, before any
            ' per-database connection is opened.
            Dim commandDB As New SqlClient.SqlCommand("SELECT name from master.dbo.sysdatabases WHERE name Like 'paldb%'", SQServerConnect)

            Using readerDB As SqlClient.SqlDataReader = commandDB.ExecuteReader()
                While readerDB.Read()
                    PaladiumDBName.Add(readerDB.Item(0))
                End While
            End Using

            For Each paldbName As String In PaladiumDBName
                ' ReturnEComConnectString builds the connection string for that one database name.
                Dim strEComConnect As String = oServerSettings.ReturnEComConnectString(paldbName)
                Dim SQEComConnect As New SqlClient.SqlConnection(strEComConnect)
                Try
                    If (SQEComConnect.State <> ConnectionState.Open) Then SQEComConnect.Open()

                    ' blnColumnExists is a class-level field shared with AutoUpdateExchangeRates.
                    ' It is reset for each database so the previous database's result is never
                    ' reused.
                    blnColumnExists = False
                    ' Object_ID returns NULL when tblVersion is absent, so the query yields no
                    ' rows and the update is skipped. The same happens when the table exists
                    ' without the column.
                    Dim SQVerRowCmd As New SqlClient.SqlCommand("SELECT * FROM sys.columns WHERE(Name = N'bitServerRunning' AND Object_ID = Object_ID(N'tblVersion'))", SQEComConnect)
                    Using readerColumn As SqlClient.SqlDataReader = SQVerRowCmd.ExecuteReader
                        If readerColumn.HasRows = True Then
                            blnColumnExists = True
                        End If
                    End Using

                    If blnColumnExists = True Then
                        ' The UPDATE has no WHERE clause, so every row in tblVersion gets the
                        ' flag.
                        Dim UpdateCmd As New SqlClient.SqlCommand("UPDATE tblVersion SET bitServerRunning = @SQServerRunning", SQEComConnect)
                        UpdateCmd.Parameters.AddWithValue("@SQServerRunning", IsRunning)
                        UpdateCmd.ExecuteNonQuery()
                    End If

                Catch ex As Exception
                    Call WriteLogEntry("Error Setting IsRunning Variable: " & ex.Message, EventLogEntryType.Error)
                Finally
                    Try
                        ' Runs after success or failure; close errors are ignored so the loop
                        ' still reaches the next database.
                        If SQEComConnect.State <> ConnectionState.Closed Then SQEComConnect.Close()
                    Catch oErr As Exception
                    End Try
                End Try
            Next

            Try
                ' Closed explicitly before the Using block disposes it; any error from Close is
                ' ignored.
                If SQServerConnect.State <> ConnectionState.Closed Then SQServerConnect.Close()
            Catch oErr As Exception
            End Try
            End Using

        Next
    End Sub

    ''' <summary>
    ''' For each paldb% database whose tblVersion has bitServerRunning, it first sets the flag to
    ''' True and reads the home currency. It then selects currencies flagged for today's weekday
    ''' that have no tblCurrencyExc row dated today or later. For each one whose update time has
    ''' passed, it fetches a rate and stores it with a ±0.5 band.
    ''' </summary>
    Private Sub AutoUpdateExchangeRates()
        Try

            Dim clsSettings As New clSettings
            For Each oServerSettings As clSettingsServers In clsSettings
                ' Declared outside the Try so the Finally can reach it. If it is still Nothing
                ' there, the Finally's own Try absorbs the resulting error.
                Dim SQServerConnect As SqlClient.SqlConnection = Nothing
                Try
                    Dim strConnect As String = oServerSettings.ReturnConnectString
                    SQServerConnect = New SqlClient.SqlConnection(strConnect)
                    If (SQServerConnect.State <> ConnectionState.Open) Then SQServerConnect.Open()
                    Dim PaladiumDBName As New List(Of String)
                    Dim commandDB As New SqlClient.SqlCommand("SELECT name from master.dbo.sysdatabases WHERE name LIKE 'paldb%'", SQServerConnect)

                    Using readerDB As SqlClient.SqlDataReader = commandDB.ExecuteReader()
                        While readerDB.Read()
                            PaladiumDBName.Add(readerDB.Item(0))
                        End While
                    End Using

                    For Each paldbName As String In PaladiumDBName
                        ' ReturnROEConnectString builds the connection string for that one
                        ' database.
                        Dim strROEConnect As String = oServerSettings.ReturnROEConnectString(paldbName)
                        Dim SQROEConnect As New SqlClient.SqlConnection(strROEConnect)
                        Try
                            If (SQROEConnect.State <> ConnectionState.Open) Then SQROEConnect.Open()

                            ' This is the same shared flag as in UpdateServerVariableInDatabases,
                            ' reset before each check.
                            blnColumnExists = False
                            Dim SQVerRowCmd As New SqlClient.SqlCommand("SELECT * FROM sys.columns WHERE(Name = N'bitServerRunning' AND Object_ID = Object_ID(N'tblVersion'))", SQROEConnect)
                            Using readerColumn As SqlClient.SqlDataReader = SQVerRowCmd.ExecuteReader
                                If readerColumn.HasRows = True Then
                                    blnColumnExists = True
                                End If
                            End Using

                            If blnColumnExists = True Then
                                Dim UpdateCmd As New SqlClient.SqlCommand("UPDATE tblVersion SET bitServerRunning = @SQServerRunning", SQROEConnect)
                                ' The flag is always set to True here, whatever value the service
                                ' passes elsewhere.
                                UpdateCmd.Parameters.AddWithValue("@SQServerRunning", True)
                                UpdateCmd.ExecuteNonQuery()

                                Dim strBaseCurrency As String = String.Empty
                                Dim BaseCurrencyCommand As New SqlClient.SqlCommand("SELECT strCurrency FROM tblCurrency WHERE bitHome = 1", SQROEConnect)

                                ' ExecuteScalar returns the first column of the first row, so only
                                ' the first home currency is used if several rows have bitHome =
                                ' 1.
                                strBaseCurrency = BaseCurrencyCommand.ExecuteScalar

                                ' Get all the currencies that user has currently set for auto-update.
                                Dim strSQLText As String
                                ' Buffering the rows lets the reader close before the update and
                                ' insert commands run on the same connection.
                                Dim dtUpdate As New DataTable
                                Dim drUpdate As DataRow

                                dtUpdate.Columns.Add("Currency")
                                dtUpdate.Columns.Add("UpdateTime")

                                ' Only the column for today's weekday is appended; on a Wednesday
                                ' the query ends "AND bitUpdateWed = 1". @SQToday is today at
                                ' midnight, so currencies already rated today are excluded.
                                strSQLText = "SELECT strCurrency, dteUpdateTime FROM tblCurrency WHERE strCurrency NOT IN (SELECT strCurrency FROM tblCurrencyExc WHERE dteDate >= @SQToday) AND "
                                If DateTime.Today.DayOfWeek = DayOfWeek.Monday Then
                                    strSQLText = strSQLText + "bitUpdateMon = 1 "
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Tuesday Then
                                    strSQLText = strSQLText + "bitUpdateTue = 1 "
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Wednesday Then
                                    strSQLText = strSQLText + "bitUpdateWed = 1"
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Thursday Then
                                    strSQLText = strSQLText + "bitUpdateThu = 1"
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Friday Then
                                    strSQLText = strSQLText + "bitUpdateFri = 1"
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Saturday Then
                                    strSQLText = strSQLText + "bitUpdateSat = 1"
                                ElseIf DateTime.Today.DayOfWeek = DayOfWeek.Sunday Then
                                    strSQLText = strSQLText + "bitUpdateSun = 1"
                                End If

                                Dim cmdCheckExchange As New SqlClient.SqlCommand(strSQLText, SQROEConnect)
                                cmdCheckExchange.Parameters.AddWithValue("@SQToday", DateTime.Today)

                                Using readerCheckExchange As SqlClient.SqlDataReader = cmdCheckExchange.ExecuteReader
                                    While readerCheckExchange.Read
                                        drUpdate = dtUpdate.NewRow
                                        drUpdate(0) = CStr(readerCheckExchange(0))
                                        ' The update time is kept as text; a DBNull becomes an
                                        ' empty string.
                                        drUpdate(1) = readerCheckExchange(1).ToString
                                        dtUpdate.Rows.Add(drUpdate)
                                    End While
                                End Using

                                ' Step through each of the currencies auto-updating the currencies that the user has chosen to update and that the time has passed.
                                For Each drUpdate In dtUpdate.Rows
                                    ' Convert Today's date (+ Update Time) into a variable so that it can be compared. 
                                    Dim dteUpdateDate As DateTime = DateTime.Parse(DateTime.Today.ToShortDateString + " " + drUpdate(1))

                                    ' Once the update date has arrived then run the update and update the currency in the tblCurrencyExc table.
                                    Dim comparison As Integer = DateTime.Compare(DateTime.Now, dteUpdateDate)
                                    ' The time text is joined to today's short date and parsed, so
                                    ' "14:30" becomes today at 14:30. A comparison of 0 or more
                                    ' means that time has been reached. Earlier runs skip the
                                    ' currency, and a later run picks it up because no rate row
                                    ' for today exists yet.
                                    If comparison >= 0 Then
                                        Dim strCurrencyUpdate As String = drUpdate(0)

                                        'Check the Exchange Rate
                                        Dim oExchangeService As New ObberenCurrencyExchangeService.ProcessingClient
                                        ' Asks for the rate of this currency against the home
                                        ' currency as of now; the client is closed straight after
                                        ' the call.
                                        Dim decExchangeRate As Decimal = oExchangeService.GetExchangeRateByDate(strCurrencyUpdate, strBaseCurrency, DateTime.Now)
                                        oExchangeService.Close()
                                        Dim decMinRate As Decimal
                                        decMinRate = New Decimal(0)
                                        Dim decMaxRate As Decimal
                                        decMaxRate = New Decimal(0)

                                        ' A non-positive rate gets a placeholder of 0.000001 and a
                                        ' band of 0.000001 to 0.5. For a positive rate, 1.2 gives
                                        ' 0.7 to 1.7, while 0.3 gives 0.000001 to 0.8 because 0.3
                                        ' − 0.5 ≤ 0. The band goes through Double, so binary
                                        ' rounding can show in the last digits.
                                        If decExchangeRate <= 0 Then
                                            'The currency is no longer available
                                            decExchangeRate = 0.000001D
                                            decMinRate = 0.000001D
                                            decMaxRate = 0.5D
                                        Else
                                            If CType(decExchangeRate, Double) - 0.5 <= 0 Then
                                                decMinRate = 0.000001D
                                            Else
                                                decMinRate = New Decimal(CType(decExchangeRate, Double) - 0.5)
                                            End If
                                            decMaxRate = New Decimal(CType(decExchangeRate, Double) + 0.5)
                                        End If

                                        ' The comparison is strictly greater, so placeholder
                                        ' rates, and a real rate of exactly 0.000001, are never
                                        ' written.
                                        If decExchangeRate > 0.000001D Then
                                            ' Today at midnight, matching the @SQToday cut-off so
                                            ' the next run's query excludes this currency.
                                            Dim dteNow As DateTime = DateTime.Today

                                            ' Reopens the master connection if it is closed; the
                                            ' commands below use the database connection.
                                            If SQServerConnect.State <> ConnectionState.Open Then SQServerConnect.Open()

                                            Dim cmdUpdateCurrencyExc As SqlClient.SqlCommand
                                            cmdUpdateCurrencyExc = New SqlClient.SqlCommand("UPDATE tblCurrencyExc SET decRate = @SQdecRate, decMinRate = @SQdecMinRate, decMaxRate = @SQdecMaxRate WHERE strCurrency = @SQstrCurrency AND dteDate = @SQdteDate", SQROEConnect)
                                            cmdUpdateCurrencyExc.Parameters.AddWithValue("@SQdecRate", decExchangeRate)
                                            cmdUpdateCurrencyExc.Parameters.AddWithValue("@SQdecMinRate", decMinRate)
                                            cmdUpdateCurrencyExc.Parameters.AddWithValue("@SQdecMaxRate", decMaxRate)
                                            cmdUpdateCurrencyExc.Parameters.AddWithValue("@SQstrCurrency", strCurrencyUpdate)
                                            cmdUpdateCurrencyExc.Parameters.AddWithValue("@SQdteDate", dteNow)

                                            ' Update first, then insert when no row matched,
                                            ' giving one row per currency per day. The positional
                                            ' VALUES list relies on tblCurrencyExc columns being
                                            ' ordered currency, date, rate, min, max.
                                            If cmdUpdateCurrencyExc.ExecuteNonQuery() = 0 Then
                                                Dim cmdInsertNewCurrencyExc As New SqlClient.SqlCommand("INSERT INTO tblCurrencyExc VALUES (@SQstrCurrency,@SQdteDate,@SQdecRate,@SQdecMinRate,@SQdecMaxRate)", SQROEConnect)
                                                cmdInsertNewCurrencyExc.Parameters.AddWithValue("@SQstrCurrency", strCurrencyUpdate)
                                                cmdInsertNewCurrencyExc.Parameters.AddWithValue("@SQdteDate", dteNow)
                                                cmdInsertNewCurrencyExc.Parameters.AddWithValue("@SQdecRate", decExchangeRate)
                                                cmdInsertNewCurrencyExc.Parameters.AddWithValue("@SQdecMinRate", decMinRate)
                                                cmdInsertNewCurrencyExc.Parameters.AddWithValue("@SQdecMaxRate", decMaxRate)
                                                cmdInsertNewCurrencyExc.ExecuteNonQuery()
                                            End If

                                        End If

                                    End If

                                Next
                            End If
                        Catch ex As Exception
                            Call WriteLogEntry("Error Updating Currencies: " & ex.Message, EventLogEntryType.Error)
                        Finally
                            Try
                                ' Always closes the per-database connection so the next database
                                ' starts fresh; close errors are ignored.
                                If SQROEConnect.State <> ConnectionState.Closed Then SQROEConnect.Close()
                            Catch oErr As Exception
                            End Try
                        End Try
                    Next

                    Try
                        ' Closed on the success path as well; the state check makes the second
                        ' close in the Finally a no-op.
                        If SQServerConnect.State <> ConnectionState.Closed Then SQServerConnect.Close()
                    Catch oErr As Exception
                    End Try

                Catch ex As Exception
                    Call WriteLogEntry("Error Updating Currencies: " & ex.Message, EventLogEntryType.Error)
                Finally
                    Try
                        ' Reached after a failure to open the master connection or to list its
                        ' databases, as well as after success.
                        If SQServerConnect.State <> ConnectionState.Closed Then SQServerConnect.Close()
                    Catch oErr As Exception
                    End Try
                End Try
            Next

        Catch ex As Exception
            ' Catches failures from constructing or enumerating clSettings, which lie outside the
            ' per-server Try.
            Call WriteLogEntry("Error Updating Currencies: " & ex.Message, EventLogEntryType.Error)
        End Try


    End Sub


#End Region

End Class
