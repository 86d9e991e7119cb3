Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports System.Xml
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRo.Common.frmMain

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits Form


#Region " Premium : PRODUCTION CONTROL FUNCTIONS "


#End Region


#Region " Premium : eCommerce Functions "

    ''' <summary>
    ''' Runs one export of pending invoices to a remote web endpoint and records the outcome in
    ''' tblInvoiceDoc. Invoices go through intSentDoc values 0 (pending), 2 (claimed by this run)
    ''' and 1 (sent). Everything from the claim to the final status update shares one
    ''' SqlTransaction, so any exception rolls the claim back and leaves the invoices pending for
    ''' the next call. The XML payload is first written to a file, then read back, posted, and the
    ''' file is deleted.
    ''' </summary>
    Private Sub ECommerceSync(ByVal strInstanceName As String, ByVal strDatabaseName As String)
        ' This function is called by the scheduler to invoke the e-commerce functions.

        Dim strLocatorEmailSub As String = "Obberen eCommerce Synchronization Notification"
        ' Get eCommerce Connection String
        ' ---------------------------------------------------------------------------------------------------------------------
        Try
            ' A Nothing argument also counts as empty here, because Visual Basic string equality
            ' treats Nothing and "" as equal; either missing value stops the run before any
            ' database work.
            If strInstanceName = "" Or strDatabaseName = "" Then Throw New Exception("eCommerce Settings have not been setup properly.")
        Catch ex As Exception
            ' Configuration failures are both logged and mailed under the same subject, since the
            ' run is unattended and there is no caller to report to.
            WriteLogEntry("eCommerce Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("eCommerce Settings Access Error: " & ex.Message, strLocatorEmailSub)
            Exit Sub
        End Try
        ' ---------------------------------------------------------------------------------------------------------------------
        Dim oSettings As New clSettings()
        ' Stays empty when no configured server matches, which the second check below turns into
        ' the same settings error.
        Dim strConnectString As String = ""
        ' The loop does not stop at the first match, so if several servers match the instance
        ' name, the last one's connection string is used.
        For Each MyServer As clSettingsServers In oSettings
            ' CompareMethod.Text makes the match case-insensitive, so "SERVER\SQL" and
            ' "server\sql" select the same entry.
            If StrComp(strInstanceName, MyServer.InstanceNameFormatted, CompareMethod.Text) = 0 Then
                ' The database name is passed in so the configured server can build the connection
                ' string for that specific database.
                strConnectString = MyServer.ReturnEComConnectString(strDatabaseName)
            End If
        Next
        ' ---------------------------------------------------------------------------------------------------------------------
        Try
            ' Reached when no server in the settings matched the instance name, or when the match
            ' returned an empty string.
            If strConnectString = "" Then Throw New Exception("eCommerce Settings have not been setup properly.")
        Catch ex As Exception
            WriteLogEntry("eCommerce Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("eCommerce Settings Access Error: " & ex.Message, strLocatorEmailSub)
            Exit Sub
        End Try
        ' ---------------------------------------------------------------------------------------------------------------------

        Dim oSQLTransaction As SqlTransaction = Nothing
        ' Created outside the Try so that the Finally block can always see it and close it.
        Dim oSQLConnection As New SqlConnection(strConnectString)
        Try
            If oSQLConnection.State = ConnectionState.Closed Then oSQLConnection.Open()
            ' Every later command must be given this transaction; SqlClient refuses to run a
            ' command on a connection with a pending transaction unless that command is enlisted
            ' in it.
            oSQLTransaction = oSQLConnection.BeginTransaction
            Dim NoCommandAccess As Boolean = False
            Dim ECommerceARSyncEnabled As Boolean = False
            Dim ECommerceAccountMateBaseURL As String = ""
            Dim dbUsername As String = ""
            Dim dbPassword As String = ""
            Dim HDDInformation As New clHDDInfo
            ' Called after BeginTransaction and handed the transaction for the same enlistment
            ' reason; the result decides whether the URL and password read below need decrypting.
            Dim blnFieldEncrypted As Boolean = CheckFieldEncrypted(oSQLConnection, oSQLTransaction)
            ' The key sent to the endpoint is the value from clHDDInfo with the literal suffix
            ' "ECOM" appended.
            Dim AccessLicenseKey As String = HDDInformation.GetSerialOrName & "ECOM"

            ' Only the first row of tblVendECom is used; its four columns are read by position
            ' below (0 URL, 1 account, 2 password, 3 sync flag).
            Dim SQLCheckCommand As New SqlCommand("SELECT TOP 1 strURL, strERPAccountNo, strERPPassword, bitSyncAR FROM tblVendECom", oSQLConnection, oSQLTransaction)
            Using oSQLDataReader As SqlDataReader = SQLCheckCommand.ExecuteReader()
                ' An empty tblVendECom is treated as the feature being switched off rather than as
                ' an error.
                NoCommandAccess = Not oSQLDataReader.HasRows
                If oSQLDataReader.HasRows Then
                    oSQLDataReader.Read()

                    ' Only the URL and the password are stored encrypted when the flag is set; the
                    ' account number (column 1) is always read as plain text.
                    If blnFieldEncrypted Then
                        ECommerceAccountMateBaseURL = oEnc.uDecryptString(CStr(oSQLDataReader(0)), Ownership2017)
                        dbPassword = oEnc.uDecryptString(CStr(oSQLDataReader(2)), Ownership2017)
                    Else
                        ECommerceAccountMateBaseURL = CStr(oSQLDataReader(0))
                        dbPassword = CStr(oSQLDataReader(2))
                    End If

                    dbUsername = CStr(oSQLDataReader(1))
                    ' A NULL in bitSyncAR would make CBool throw, which sends the run to the outer
                    ' Catch and its error report.
                    ECommerceARSyncEnabled = CBool(oSQLDataReader(3))
                    ' The reader is closed before any other command runs, because this connection
                    ' allows only one open data reader at a time.
                    oSQLDataReader.Close()
                End If
            End Using
            ' Both early exits happen before anything is written. The Finally block closes the
            ' connection, and closing it discards the still-open transaction.
            If NoCommandAccess = True Then
                WriteLogEntry("Obberen Premium - The eCommerce section is not enabled.", EventLogEntryType.Warning)
                SendEmail("Obberen Premium - The eCommerce section is not enabled.", strLocatorEmailSub)
                Exit Sub
            ElseIf Not ECommerceARSyncEnabled Then
                WriteLogEntry("Obberen Premium - The eCommerce AR Synchronize is not enabled.", EventLogEntryType.Warning)
                SendEmail("Obberen Premium - The eCommerce AR Synchronize is not enabled.", strLocatorEmailSub)
                Exit Sub
            End If

            ' Three separate commands are used so that each export section keeps its own SQL text
            ' and timeout; all three share the connection and transaction.
            Dim sqlCommand1 As New SqlCommand
            Dim sqlCommand2 As New SqlCommand
            Dim sqlCommand3 As New SqlCommand
            sqlCommand1.Connection = oSQLConnection
            sqlCommand2.Connection = oSQLConnection
            sqlCommand3.Connection = oSQLConnection

            sqlCommand1.Transaction = oSQLTransaction
            sqlCommand2.Transaction = oSQLTransaction
            sqlCommand3.Transaction = oSQLTransaction

            Dim rowsAffected As Integer = 0

            ' Claims the batch by moving every non-history pending invoice from 0 to 2. For
            ' example, three pending invoices give rowsAffected = 3. All later queries select by
            ' intSentDoc = 2, so invoices saved during the export stay at 0 and wait for the next
            ' run.
            rowsAffected = New SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 2 WHERE bitHistoryTrans = 0 AND intSentDoc = 0", oSQLConnection, oSQLTransaction).ExecuteNonQuery

            ' When nothing was claimed, no file is written and no request is sent. Control still
            ' reaches the commit below, and lstDuplicateInvoices is still emptied.
            If rowsAffected <> 0 Then
                ' Now retrieve all the data we need.
                sqlCommand1.CommandText = "SELECT tblInvoiceDoc.strInvDocID, SUBSTRING(tblInvoiceDoc.strInvDocID, 1, 2) AS Type, tblInvoiceDoc.dteSystemDate, tblCustomers.strCustName, tblCustomers.strStreet1, tblCustomers.strStreet2, tblCustomers.strCity, tblCustomers.strProvince, tblCustomers.strPostal, tblCustomers.strCountry, tblCustomers.strPhone, tblCustomers.strContact, tblInvoiceDoc.strReference, " & _
                                          "ISNULL((SELECT COUNT(strInvDocID) FROM tblInvoiceDocDT WHERE strInvDocID = tblInvoiceDoc.strInvDocID),0) AS LineCnt, ISNULL(tblInvoiceDoc.strSalesName,''), " & _
                                          "tblInvoiceDoc.decSubTotal, tblInvoiceDoc.decVAT, tblInvoiceDoc.decTotal, tblInvoiceDoc.dteJournalDate, tblInvoiceDoc.strUserName " & _
                                          "FROM tblInvoiceDoc INNER JOIN tblCustomers ON tblInvoiceDoc.strCustName = tblCustomers.strCustName WHERE tblInvoiceDoc.bitHistoryTrans = 0 AND tblInvoiceDoc.intSentDoc = 2 ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDoc.strInvDocID"
                ' The inner join to tblInv leaves out any detail line whose part number has no
                ' tblInv row. The LineCnt sent as nlines counts tblInvoiceDocDT rows directly,
                ' without that join.
                sqlCommand2.CommandText = "SELECT tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo, tblInv.strPartNumber, tblInv.strDesc, tblInvoiceDocDT.decQty, tblInvoiceDocDT.strUnit, tblInvoiceDocDT.decPriceEaExc, tblInvoiceDocDT.decLineTotExc, tblInvoiceDocDT.decLineTaxAmt, tblInvoiceDocDT.decPriceEaInc, tblInvoiceDocDT.strTaxCode, tblInvoiceDocDT.decLineDiscPerc, tblInvoiceDocDT.decLineDiscAmt FROM tblInvoiceDocDT INNER JOIN tblInv ON tblInvoiceDocDT.strPartNumber = tblInv.strPartNumber INNER JOIN tblInvoiceDoc ON tblInvoiceDoc.strInvDocID = tblInvoiceDocDT.strInvDocID WHERE tblInvoiceDocDT.strInvDocID IN (SELECT strInvDocID FROM tblInvoiceDoc WHERE intSentDoc = 2) ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo"
                ' Serial numbers are matched to their line by document ID plus line number and are
                ' ordered the same way as the lines, with the serial number added as the last sort
                ' key.
                sqlCommand3.CommandText = "SELECT tblInvoiceDocDTSerial.strInvDocID, tblInvoiceDocDTSerial.intLineNo, tblInvoiceDocDT.strPartNumber, tblInvoiceDocDTSerial.strSerialNumber FROM tblInvoiceDocDT INNER JOIN tblInvoiceDocDTSerial ON tblInvoiceDocDT.strInvDocID = tblInvoiceDocDTSerial.strInvDocID AND tblInvoiceDocDT.intLineNo = tblInvoiceDocDTSerial.intLineNo INNER JOIN tblInvoiceDoc ON tblInvoiceDoc.strInvDocID = tblInvoiceDocDT.strInvDocID WHERE tblInvoiceDocDT.strInvDocID IN (SELECT strInvDocID FROM tblInvoiceDoc WHERE intSentDoc = 2) ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo, tblInvoiceDocDTSerial.strSerialNumber"
                ' Only these three export queries use the configurable timeout; the claim and
                ' status updates keep the default command timeout.
                sqlCommand1.CommandTimeout = oSettings.ECommerceTimeOut
                sqlCommand2.CommandTimeout = oSettings.ECommerceTimeOut
                sqlCommand3.CommandTimeout = oSettings.ECommerceTimeOut

                ' Create file to hold the XML data (not really necessary, but good for debugging)
                Dim strXMLFilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

                ' The folder sits under the user's application-data path and is created on demand,
                ' so the first run on a machine does not fail for lack of a directory.
                strXMLFilePath = strXMLFilePath & "\Obberen\XML\"
                ' The timestamp pattern gives a 14-digit stamp, so each run normally writes a
                ' separate file.
                Dim strXMLFileName As String = strXMLFilePath & "ARSync_" & Format(Now, "yyyyMMddhhmmss") & ".xml"
                If Not (System.IO.Directory.Exists(strXMLFilePath)) Then
                    System.IO.Directory.CreateDirectory(strXMLFilePath)
                End If

                Dim xWriter As XmlTextWriter = Nothing
                ' A Nothing encoding makes XmlTextWriter write UTF-8 and leave the encoding
                ' attribute out of the XML declaration.
                xWriter = New XmlTextWriter(strXMLFileName, Nothing)
                Try
                xWriter.Formatting = Formatting.Indented
                xWriter.Indentation = 4
                xWriter.IndentChar = " "c
                ' False writes standalone="no" into the declaration.
                xWriter.WriteStartDocument(False)

                ' The document has one root with three sibling sections, in this order: invoices,
                ' invoicelines and invoiceserialno. Each section is filled by its own reader in
                ' turn.
                xWriter.WriteStartElement("xdoc") ' <xdoc>
                xWriter.WriteStartElement("invoices") ' <invoices>

                ' Columns are read by position, so the order here must match the SELECT list of
                ' sqlCommand1.
                Using MyReader As SqlDataReader = sqlCommand1.ExecuteReader()
                    While MyReader.Read()
                        xWriter.WriteStartElement("invoice") ' <invoice>
                        xWriter.WriteStartElement("docno") ' <docno>
                        ' CStr throws on a database NULL. Apart from the ISNULL-wrapped salesman
                        ' column, a NULL in any customer or header field here aborts the run
                        ' through the Catch below.
                        xWriter.WriteValue(CStr(MyReader(0)))
                        xWriter.WriteEndElement() ' </docno>

                        xWriter.WriteStartElement("type") ' <type>
                        xWriter.WriteValue(CStr(MyReader(1)))
                        xWriter.WriteEndElement() ' </type>

                        ' Written as an empty element on every invoice, so the element is always
                        ' present even though no value is sent.
                        xWriter.WriteStartElement("originvno") ' <originvno>
                        xWriter.WriteEndElement() ' </originvno>

                        xWriter.WriteStartElement("docdate") ' <docdate>
                        ' Passing a Date to WriteValue writes it in XML Schema date-time format,
                        ' not the machine's regional date format.
                        xWriter.WriteValue(CDate(MyReader(2)))
                        xWriter.WriteEndElement() ' </docdate>

                        xWriter.WriteStartElement("custname") ' <custname>
                        xWriter.WriteValue(CStr(MyReader(3)))
                        xWriter.WriteEndElement() ' </custname>

                        xWriter.WriteStartElement("addr1") ' <addr1>
                        xWriter.WriteValue(CStr(MyReader(4)))
                        xWriter.WriteEndElement() ' </addr1>

                        xWriter.WriteStartElement("addr2") ' <addr2>
                        xWriter.WriteValue(CStr(MyReader(5)))
                        xWriter.WriteEndElement() ' </addr2>

                        xWriter.WriteStartElement("city") ' <city>
                        xWriter.WriteValue(CStr(MyReader(6)))
                        xWriter.WriteEndElement() ' </city>

                        xWriter.WriteStartElement("state") ' <state>
                        xWriter.WriteValue(CStr(MyReader(7)))
                        xWriter.WriteEndElement() ' </state>

                        xWriter.WriteStartElement("zip") ' <zip>
                        xWriter.WriteValue(CStr(MyReader(8)))
                        xWriter.WriteEndElement() ' </zip>

                        xWriter.WriteStartElement("country") ' <country>
                        xWriter.WriteValue(CStr(MyReader(9)))
                        xWriter.WriteEndElement() ' </country>

                        xWriter.WriteStartElement("phone") ' <phone>
                        xWriter.WriteValue(CStr(MyReader(10)))
                        xWriter.WriteEndElement() ' </phone>

                        xWriter.WriteStartElement("contact") ' <contact>
                        xWriter.WriteValue(CStr(MyReader(11)))
                        xWriter.WriteEndElement() ' </contact>

                        xWriter.WriteStartElement("reference") ' <reference>
                        xWriter.WriteValue(CStr(MyReader(12)))
                        xWriter.WriteEndElement() ' </reference>

                        xWriter.WriteStartElement("taxcode") ' <taxcode>
                        xWriter.WriteEndElement() ' </taxcode>

                        xWriter.WriteStartElement("nlines") ' <nlines>
                        ' The per-invoice detail count comes from the LineCnt subquery; ISNULL
                        ' makes it 0 when an invoice has no detail rows.
                        xWriter.WriteValue(CInt(MyReader(13)))
                        xWriter.WriteEndElement() ' </nlines>

                        xWriter.WriteStartElement("salesman") ' <salesman>
                        xWriter.WriteValue(CStr(MyReader(14)))
                        xWriter.WriteEndElement() ' </salesman>

                        xWriter.WriteStartElement("subtotal") ' <subtotal>
                        ' Decimals passed to WriteValue are written with invariant formatting, so
                        ' the decimal separator is always a period.
                        xWriter.WriteValue(CDec(MyReader(15)))
                        xWriter.WriteEndElement() ' </subtotal>

                        xWriter.WriteStartElement("vat") ' <vat>
                        xWriter.WriteValue(CDec(MyReader(16)))
                        xWriter.WriteEndElement() ' </vat>

                        xWriter.WriteStartElement("total") ' <total>
                        xWriter.WriteValue(CDec(MyReader(17)))
                        xWriter.WriteEndElement() ' </total>

                        xWriter.WriteStartElement("journalDate") ' <journalDate>
                        xWriter.WriteValue(CDate(MyReader(18)))
                        xWriter.WriteEndElement() ' </journalDate>

                        xWriter.WriteStartElement("enterby") ' <enterby>
                        xWriter.WriteValue(CStr(MyReader(19)))
                        xWriter.WriteEndElement() ' </enterby>

                        xWriter.WriteEndElement() ' </invoice>
                    End While
                    ' Closing the reader frees the connection for sqlCommand2's reader.
                    MyReader.Close()
                End Using
                ' Invoice headers and lines are kept in separate sections and linked only by the
                ' docno element each line repeats.
                xWriter.WriteEndElement() ' </invoices>

                xWriter.WriteStartElement("invoicelines") ' <invoicelines>
                ' Retrieve all other data.
                Using MyReader As SqlDataReader = sqlCommand2.ExecuteReader()
                    ' Positions 0 to 12 must stay in step with the SELECT list of sqlCommand2.
                    While MyReader.Read()
                        xWriter.WriteStartElement("line") ' <line>

                        xWriter.WriteStartElement("docno") ' <docno>
                        xWriter.WriteValue(CStr(MyReader(0)))
                        xWriter.WriteEndElement() ' </docno>

                        xWriter.WriteStartElement("lineno") ' <lineno>
                        xWriter.WriteValue(CInt(MyReader(1)))
                        xWriter.WriteEndElement() ' </lineno>

                        xWriter.WriteStartElement("partnumber") ' <partnumber>
                        xWriter.WriteValue(CStr(MyReader(2)))
                        xWriter.WriteEndElement() ' </partnumber>

                        xWriter.WriteStartElement("partdesc") ' <partdesc>
                        xWriter.WriteValue(CStr(MyReader(3)))
                        xWriter.WriteEndElement() ' </partdesc>

                        xWriter.WriteStartElement("qty") ' <qty>
                        xWriter.WriteValue(CDec(MyReader(4)))
                        xWriter.WriteEndElement() ' </qty>

                        xWriter.WriteStartElement("unit") ' <unit>
                        xWriter.WriteValue(CStr(MyReader(5)))
                        xWriter.WriteEndElement() ' </unit>

                        xWriter.WriteStartElement("priceeaexc") ' <priceeaexc>
                        xWriter.WriteValue(CDec(MyReader(6)))
                        xWriter.WriteEndElement() ' </priceeaexc>

                        xWriter.WriteStartElement("linetotexc") ' <linetotexc>
                        xWriter.WriteValue(CDec(MyReader(7)))
                        xWriter.WriteEndElement() ' </linetotexc>

                        xWriter.WriteStartElement("linetaxamt") ' <linetaxamt>
                        xWriter.WriteValue(CDec(MyReader(8)))
                        xWriter.WriteEndElement() ' </linetaxamt>

                        xWriter.WriteStartElement("priceeainc") ' <priceeainc>
                        xWriter.WriteValue(CDec(MyReader(9)))
                        xWriter.WriteEndElement() ' </priceeainc>

                        xWriter.WriteStartElement("taxcode") ' <taxcode>
                        xWriter.WriteValue(CStr(MyReader(10)))
                        xWriter.WriteEndElement() ' </taxcode>

                        xWriter.WriteStartElement("linediscperc") ' <linediscperc>
                        xWriter.WriteValue(CDec(MyReader(11)))
                        xWriter.WriteEndElement() ' </linediscperc>

                        xWriter.WriteStartElement("linediscamt") ' <linediscamt>
                        xWriter.WriteValue(CDec(MyReader(12)))
                        xWriter.WriteEndElement() ' </linediscamt>

                        ' Like originvno and the header taxcode, Weight is always written empty.
                        xWriter.WriteStartElement("Weight") ' <Weight>
                        xWriter.WriteEndElement() ' </Weight>

                        xWriter.WriteEndElement() ' </line>
                    End While
                    ' The connection must be free again before sqlCommand3 opens its reader.
                    MyReader.Close()
                End Using
                xWriter.WriteEndElement() ' </invoicelines>

                xWriter.WriteStartElement("invoiceserialno") ' <invoiceserialno>
                ' Retrieve all other data.
                Using MyReader As SqlDataReader = sqlCommand3.ExecuteReader()
                    ' Each serial number becomes its own line element, keyed by docno and lineno.
                    ' A line with several serials therefore shows up several times in this
                    ' section.
                    While MyReader.Read()
                        xWriter.WriteStartElement("line") ' <line>

                        xWriter.WriteStartElement("docno") ' <docno>
                        xWriter.WriteValue(CStr(MyReader(0)))
                        xWriter.WriteEndElement() ' </docno>

                        xWriter.WriteStartElement("lineno") ' <lineno>
                        xWriter.WriteValue(CInt(MyReader(1)))
                        xWriter.WriteEndElement() ' </lineno>

                        xWriter.WriteStartElement("partnumber") ' <partnumber>
                        xWriter.WriteValue(CStr(MyReader(2)))
                        xWriter.WriteEndElement() ' </partnumber>

                        xWriter.WriteStartElement("serialno") ' <serialno>
                        xWriter.WriteValue(CStr(MyReader(3)))
                        xWriter.WriteEndElement() ' </serialno>

                        xWriter.WriteEndElement() ' </line>
                    End While
                    MyReader.Close()
                End Using
                xWriter.WriteEndElement() ' </invoiceserialno>

                ' Closes the root element; the document is flushed to disk only by Close below.
                xWriter.WriteEndElement() ' </xdoc>
                Catch
                    xWriter.Close()
                    File.Delete(strXMLFileName)
                    Throw
                End Try

                ' The writer must be closed before the file is read back, or the reader could see
                ' unflushed content.
                xWriter.Close()

                ' Now, send to AccountMate Service and get the response back.
                Dim strWeB As String = ""
                ' Only the account name and password are percent-escaped. The base URL (possibly
                ' decrypted above) and the license key are inserted into the query string exactly
                ' as they are.
                strWeB = "http://" & ECommerceAccountMateBaseURL & "/AM_Process_Invoice.Am?key=" & AccessLicenseKey & "&AmUser=" & Uri.EscapeDataString(dbUsername) & "&AmPw=" & Uri.EscapeDataString(dbPassword)

                Dim fileReader As String
                fileReader = ""

                ' The whole XML file is read back into memory and becomes the request body.
                Dim oString As StreamReader = File.OpenText(strXMLFileName)
                fileReader = oString.ReadToEnd()
                oString.Close()

                ' The body is a single form field named Invoice whose value is the XML text.
                Dim myInvoice As Object = "Invoice=" & fileReader
                Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
                ' The byte array is built first because ContentLength must equal the number of
                ' UTF-8 bytes, which is larger than the character count whenever the XML contains
                ' non-ASCII characters.
                Dim myByteArray As Byte() = encoding.GetBytes(myInvoice)

                Dim oWebRequest As HttpWebRequest = WebRequest.Create(strWeB)
                oWebRequest.ContentType = "application/x-www-form-urlencoded"
                oWebRequest.ContentLength = myByteArray.Length
                oWebRequest.Method = "POST"
                ' With auto-redirect off, a redirect comes back as the response itself. Its body
                ' will not start with a known code, so it falls into Case Else.
                oWebRequest.AllowAutoRedirect = False
                ' The 10000 ms limit covers obtaining the request stream and the response. A
                ' timeout throws, which goes to the outer Catch and rolls back the claim.
                oWebRequest.Timeout = 10000

                Using dataStream As Stream = oWebRequest.GetRequestStream()
                    dataStream.Write(myByteArray, 0, myByteArray.Length)
                    dataStream.Close()
                End Using

                ' A 4xx or 5xx status makes GetResponse throw a WebException rather than return,
                ' so those cases also end in the outer Catch.
                Dim oWebResponse As HttpWebResponse = oWebRequest.GetResponse()
                Dim sr As New StreamReader(oWebResponse.GetResponseStream())
                Dim strResponseCode As String = ""
                ' If reading the body fails, the stream and the response are released before the
                ' exception is rethrown to the outer handler.
                Try
                    strResponseCode = sr.ReadToEnd
                Catch
                    sr.Close()
                    oWebResponse.Close()
                    Throw
                End Try

                Dim blnAPIRejectedResult As Boolean = False

                ' Only the first three characters decide the outcome. The trailing space keeps "-1
                ' " apart from "-10": a reply starting "-10 upload" matches "-10", and "-1 bad
                ' key" matches "-1 ". An empty reply or a bare "1" matches no case and goes to
                ' Case Else.
                Select Case Mid(strResponseCode, 1, 3)

                    ' Success is the only outcome that does not send an email.
                    Case "1 I"
                        ' Successful
                        WriteLogEntry("ECommerce Synchronizing Completed Successfully.", EventLogEntryType.Information)

                    ' Every rejection case sets blnAPIRejectedResult, which puts the batch back to
                    ' pending below.
                    Case "-1 "
                        ' Error. Invalid Key
                        WriteLogEntry("ECommerce Synchronizing - Invalid Obberen Key.", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - Invalid Obberen Key.", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-2 "
                        ' Error. Invalid ERP Account Number
                        WriteLogEntry("ECommerce Synchronizing - Invalid ERP Account Number", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - Invalid ERP Account Number", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-3 "
                        ' Error. Invalid ERP Account Password
                        WriteLogEntry("ECommerce Synchronizing - Invalid ERP Account Password", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - Invalid ERP Account Password", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-4 "
                        ' Error. AccountMate SQL Error
                        WriteLogEntry("ECommerce Synchronizing - Accountmate SQL Error", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - Accountmate SQL Error", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-5 "
                        ' Error. ERP Account No. could not be found on ERP 
                        WriteLogEntry("ECommerce Synchronizing - No Such ERP Account Number on Accountmate", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - No Such ERP Account Number on Accountmate", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-6 "
                        ' Error. Key not registered.
                        WriteLogEntry("ECommerce Synchronizing - Authentication Failure (Key Not Registered)", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - Authentication Failure (Key Not Registered)", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-7 "
                        ' Error. Record not found.
                        WriteLogEntry("ECommerce Synchronizing - No Record Found", EventLogEntryType.Warning)
                        SendEmail("ECommerce Synchronizing - No Record Found", strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-8 "
                        ' Error. Invalid XML.
                        WriteLogEntry("ECommerce Synchronizing - Invalid XML", EventLogEntryType.Warning)
                        ' For the -8, -9, -10 and unmatched outcomes, the email is built by
                        ' GetEmailMessage from both the summary and the full response text.
                        SendEmail(GetEmailMessage("ECommerce Synchronizing - Invalid XML", strResponseCode), strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-9 "
                        ' Error. Duplicate Invoice NO
                        WriteLogEntry("ECommerce Synchronizing - Invoice Already Processed", EventLogEntryType.Warning)
                        SendEmail(GetEmailMessage("ECommerce Synchronizing - Invoice Already Processed", strResponseCode), strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    Case "-10"
                        ' Error. Invoice upload errors.
                        WriteLogEntry("ECommerce Synchronizing - Invoice Upload Errors", EventLogEntryType.Warning)
                        SendEmail(GetEmailMessage("ECommerce Synchronizing - Invoice Upload Errors", strResponseCode), strLocatorEmailSub)
                        blnAPIRejectedResult = True

                    ' Any response that is not a recognised code counts as a rejection, so the
                    ' batch will be retried on the next run.
                    Case Else
                        WriteLogEntry("ECommerce Synchronizing - Unsuccessful - No File Returned From URL", EventLogEntryType.Warning)
                        SendEmail(GetEmailMessage("ECommerce Synchronizing - Unsuccessful - No File Returned From URL", strResponseCode), strLocatorEmailSub)
                        blnAPIRejectedResult = True

                End Select

                xWriter.Close() : xWriter = Nothing
                sr.Close() : sr = Nothing : myByteArray = Nothing
                ' On the normal path the temporary XML file is deleted once the response has been
                ' read.
                oWebResponse.Close() : File.Delete(strXMLFileName)

                ' Rejected batches go from 2 back to 0 to be sent again; accepted ones go from 2
                ' to 1 and are not picked up again.
                If blnAPIRejectedResult Then
                    Call New SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 0 WHERE intSentDoc = 2", oSQLConnection, oSQLTransaction).ExecuteNonQuery()
                Else
                    Call New SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 1 WHERE intSentDoc = 2", oSQLConnection, oSQLTransaction).ExecuteNonQuery()
                End If

                ' This runs after the reset above. Any document listed in lstDuplicateInvoices
                ' ends up at 1 even when the batch was rejected, so it is not sent again.
                If lstDuplicateInvoices.Count > 0 Then
                    ' 20171228 - Duplicate connected to another sale invoice, should - -8 error and set the intSentDoc = 1 else it will get stuck
                    Dim SQLSetDupValueCommand As New SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 1 WHERE strInvDocID = @SQDocNumber", oSQLConnection, oSQLTransaction)

                    For Each strInvDocNo As String In lstDuplicateInvoices
                        ' The parameter collection is cleared on each pass so the single reused
                        ' command carries exactly one @SQDocNumber value.
                        SQLSetDupValueCommand.Parameters.Clear()
                        SQLSetDupValueCommand.Parameters.AddWithValue("@SQDocNumber", strInvDocNo)
                        SQLSetDupValueCommand.ExecuteNonQuery()
                    Next
                End If

            End If

            ' The list is emptied only on this success path; an exception skips this line and
            ' leaves its contents for the next call. The commit then makes the claim, the status
            ' change and the duplicate updates permanent together.
            lstDuplicateInvoices.Clear()
            oSQLTransaction.Commit()
        Catch oException As Exception
            Try
                ' The rollback has its own Try so that a failed rollback, for example on a
                ' connection that has already dropped, does not stop the error from being logged
                ' and mailed.
                If oSQLTransaction IsNot Nothing Then oSQLTransaction.Rollback()
            Catch
            End Try
            ' ----------------------------------------------------------------------------------------------------------------------------------------------------
            ' 20100719 - Log Errors to event viewer and mail notifications
            ' ----------------------------------------------------------------------------------------------------------------------------------------------------
            WriteLogEntry("Unable to synchronize to API by using ECommerce Settings. Error: " & oException.Message, EventLogEntryType.Error)
            ' Exceptions are not rethrown; the scheduler that calls this Sub only learns of a
            ' failure through the log and the email.
            SendEmail("Unable to synchronize to API by using ECommerce Settings. Error: " & oException.Message, strLocatorEmailSub)
            ' ----------------------------------------------------------------------------------------------------------------------------------------------------
        Finally
            Try
                ' Runs on every exit path, including the early Exit Sub returns inside the Try.
                ' Its own Try stops a failure while closing from escaping the Sub.
                If oSQLConnection.State <> ConnectionState.Closed Then oSQLConnection.Close()
            Catch
            End Try
        End Try
    End Sub

#End Region

End Class
End Namespace
