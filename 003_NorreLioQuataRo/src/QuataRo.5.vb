Imports System.ServiceProcess
Imports System.Threading
Imports System.Xml
Imports NorreLio.QuataRo.ObberenCom
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRo.cmnFunctions
Imports System.Management
Imports System.Data.SqlClient
Imports System.IO
Imports Ionic.Zip
Imports System.ServiceModel
Imports NorreLio.QuataRo.vendAccountMate
Imports System.Xml.Serialization
Imports NorreLio.QuataRo.PalComServForAm
Imports NorreLio.QuataRo.vendSTClass
Imports System.Web.Services.Protocols
Imports System.Configuration.Install

Partial Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase


#Region "e-commerce AR"
    ''' <summary>
    ''' Sends pending AR invoices for one database to the eCommerce endpoint in a single run. It
    ''' finds a connection string in the server settings, then marks unsent invoices as in-flight
    ''' inside one transaction. It writes header, line and serial data to a temporary XML file and
    ''' posts that file's text over HTTP. The first three characters of the reply decide whether the
    ''' in-flight rows become sent or go back to unsent, and then the transaction is committed.
    ''' Every failure is logged and emailed rather than thrown to the caller.
    ''' </summary>
    Private Sub ECommerceSync(ByVal strInstanceName As String, ByVal strDatabaseName As String)
        ' Subject line shared by every notification email this method sends, so all outcomes of a
        ' run carry the same subject.
        Dim strErrSubject As String = "Obberen eCommerce Synchronization Notification"

        'check the eCommerce setting first
        Try
            ' A blank instance or database name stops the run before any settings are loaded; the
            ' Throw only routes the message through the same log-and-email Catch used below.
            If (strInstanceName = "" Or strDatabaseName = "") Then
                Throw New Exception("eCommerce Settings have not been setup properly.")
            End If
        Catch ex As Exception
            WriteLogEntry("eCommerce Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("eCommerce Settings Access Error: " + ex.Message, strErrSubject)
            Exit Sub
        End Try

        ' Enumerating clSettings yields clSettingsServers entries. The loop has no Exit For, so
        ' when several entries match the instance name the last one's connection string wins.
        Dim oSetting As clSettings = New Common.clSettings()
        Dim strConnectString As String = ""

        For Each oServer As clSettingsServers In oSetting
            ' StrComp with CompareMethod.Text makes the match case-insensitive, e.g. "sql01\main"
            ' matches "SQL01\MAIN".
            If (StrComp(strInstanceName, oServer.InstanceNameFormatted, CompareMethod.Text) = 0) Then
                strConnectString = oServer.ReturnEComConnectString(strDatabaseName)
            End If
        Next

        Try
            ' An empty string here means no server entry matched, or the matching entry returned
            ' an empty connection string.
            If (strConnectString = "") Then
                Throw New Exception("eCommerce Settings have not been setup properly.")
            End If
        Catch ex As Exception
            WriteLogEntry("eCommerce Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("eCommerce Settings Access Error: " + ex.Message, strErrSubject)
            Exit Sub
        End Try

        ' Declared outside the Try so the Catch can roll back and the Finally can close whatever
        ' was opened before a failure.
        Dim oTrans As SqlTransaction = Nothing
        Dim oCn As New SqlClient.SqlConnection(strConnectString)
        Dim oXMLWriter As XmlTextWriter = Nothing

        Try
            If oCn.State = ConnectionState.Closed Then oCn.Open()
            ' All reads and status updates below share this one transaction. The early Exit Sub
            ' paths return without Commit, and the Finally then closes the connection, which
            ' discards the still-open transaction.
            oTrans = oCn.BeginTransaction

            Dim bUndefinedEComUrl As Boolean = False    'check if the e-commerce url is defined
            Dim bUndefinedEComAR As Boolean = False     'check if the AR section is enabled
            Dim strURL As String = ""
            Dim strERPNo As String = ""
            Dim strERPPassword As String = ""
            Dim ci As clHDDInfo = New clHDDInfo()
            ' Decides whether the stored URL and password are decrypted or used as stored; it runs
            ' on the same connection and transaction so it sees the same database.
            Dim bResult As Boolean = CheckFieldEncrypted(oCn, oTrans)

            ' Machine-specific value sent as the key query parameter, built from clHDDInfo's
            ' result with the ECOM suffix.
            Dim strinstance As String = ci.GetSerialOrName() + "ECOM"


            'check if eCommmerceurl is set up
            Dim oECommUrlCmd As New SqlClient.SqlCommand("SELECT TOP 1 strURL, strERPAccountNo, strERPPassword, bitSyncAR FROM tblVendECom", oCn, oTrans)
            ' Only the first row of tblVendECom is read; ordinals 0 to 3 map to URL, account
            ' number, password and AR sync flag, in the order of the SELECT.
            Using oECommUrlReader As SqlClient.SqlDataReader = oECommUrlCmd.ExecuteReader
                ' No row at all means the eCommerce section counts as not set up, and that is
                ' reported before the AR flag check.
                bUndefinedEComUrl = (oECommUrlReader.HasRows = False)
                If (oECommUrlReader.HasRows) Then
                    oECommUrlReader.Read()
                    If (bResult = True) Then
                        ' Decryption applies only to URL and password; the account number at
                        ' ordinal 1 is always read as stored.
                        strURL = oEnc.uDecryptString(oECommUrlReader(0), Ownership2017)
                        strERPPassword = oEnc.uDecryptString(oECommUrlReader(2), Ownership2017)
                    Else
                        strURL = oECommUrlReader(0)
                        strERPPassword = oECommUrlReader(2)
                    End If
                    strERPNo = oECommUrlReader(1)
                    ' Holds the bitSyncAR value as read, so False here means AR sync is switched
                    ' off.
                    bUndefinedEComAR = oECommUrlReader(3)
                    ' The reader is closed before the next command runs, since SqlClient allows
                    ' one open reader per connection unless multiple active result sets are
                    ' enabled.
                    oECommUrlReader.Close()
                End If
            End Using

            If bUndefinedEComUrl Then 'Return an error if eCommerce url is not defined
                WriteLogEntry("Obberen Premium - The eCommerce section is not enabled.", EventLogEntryType.Warning)
                SendEmail("Obberen Premium - The eCommerce section is not enabled.", strErrSubject)
                Exit Sub
            End If

            If bUndefinedEComAR = False Then 'return an error if eCommerce AR is not enabled
                WriteLogEntry("Obberen Premium - The eCommerce AR Synchronize is not enabled.", EventLogEntryType.Warning)
                SendEmail("Obberen Premium - The eCommerce AR Synchronize is not enabled.", strErrSubject)
                Exit Sub
            End If

            'load the invoice data.
            Dim oInvoiceCmd As New SqlClient.SqlCommand()         'commmand for getting the sales history header
            Dim oInvoiceDTCmd As New SqlClient.SqlCommand()         'commmand for getting the sales history detail
            Dim oInvoiceSerialDTCmd As New SqlClient.SqlCommand()    'commmand for getting the sales history detail serial

            ' All three commands use the same connection and transaction, so they see the rows
            ' flagged by the update below before anything is committed.
            oInvoiceCmd.Connection = oCn
            oInvoiceDTCmd.Connection = oCn
            oInvoiceSerialDTCmd.Connection = oCn

            oInvoiceCmd.Transaction = oTrans
            oInvoiceDTCmd.Transaction = oTrans
            oInvoiceSerialDTCmd.Transaction = oTrans

            ' Claims the batch. Every unsent, non-history invoice moves from 0 to 2, and the three
            ' SELECTs pick rows by intSentDoc = 2, so invoices created after this update wait for
            ' the next run. After the post, 2 becomes 1 on success or 0 on failure.
            Dim oUpadteSend As New SqlClient.SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 2 WHERE bitHistoryTrans = 0 AND intSentDoc = 0", oCn, oTrans)
            Dim iNoRowAffect As Integer = oUpadteSend.ExecuteNonQuery()

            ' Nothing to send: jumps to label 99, skipping the file and HTTP steps, and still
            ' clears the duplicate list and commits.
            If iNoRowAffect = 0 Then GoTo 99

            ' The writer loop reads by ordinal 0 to 19, so column order matters. Type is the first
            ' two characters of the document ID, e.g. "IN00042" gives "IN". A NULL in any column
            ' passed to CStr, CDate or CDec raises an exception that rolls back the claim; only
            ' the line count and salesman are wrapped in ISNULL.
            oInvoiceCmd.CommandText = "SELECT tblInvoiceDoc.strInvDocID, SUBSTRING(tblInvoiceDoc.strInvDocID, 1, 2) AS Type, " &
                            "tblInvoiceDoc.dteSystemDate, tblCustomers.strCustName, tblCustomers.strStreet1, tblCustomers.strStreet2, " &
                            "tblCustomers.strCity, tblCustomers.strProvince, tblCustomers.strPostal, " &
                            "tblCustomers.strCountry, tblCustomers.strPhone, tblCustomers.strContact, " &
                            "tblInvoiceDoc.strReference, ISNULL((SELECT COUNT(strInvDocID) FROM tblInvoiceDocDT WHERE strInvDocID = tblInvoiceDoc.strInvDocID),0) AS LineCnt, " &
                            "ISNULL(tblInvoiceDoc.strSalesName,''), tblInvoiceDoc.decSubTotal, tblInvoiceDoc.decVAT, " &
                            "tblInvoiceDoc.decTotal, tblInvoiceDoc.dteJournalDate, tblInvoiceDoc.strUserName " &
                            "FROM tblInvoiceDoc INNER JOIN tblCustomers ON tblInvoiceDoc.strCustName = tblCustomers.strCustName " &
                            "WHERE tblInvoiceDoc.bitHistoryTrans = 0 AND tblInvoiceDoc.intSentDoc = 2 " &
                            "ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDoc.strInvDocID"

            ' Lines are read for every invoice flagged 2, ordered like the headers so a consumer
            ' can walk both lists in step. The join to tblInv leaves out lines whose part number
            ' has no inventory row.
            oInvoiceDTCmd.CommandText = "SELECT tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo, tblInv.strPartNumber, tblInv.strDesc, " &
                            "tblInvoiceDocDT.decQty, tblInvoiceDocDT.strUnit, tblInvoiceDocDT.decPriceEaExc, " &
                            "tblInvoiceDocDT.decLineTotExc, tblInvoiceDocDT.decLineTaxAmt, tblInvoiceDocDT.decPriceEaInc, " &
                            "tblInvoiceDocDT.strTaxCode, tblInvoiceDocDT.decLineDiscPerc, tblInvoiceDocDT.decLineDiscAmt " &
                            "FROM tblInvoiceDocDT INNER JOIN tblInv ON tblInvoiceDocDT.strPartNumber = tblInv.strPartNumber " &
                            "INNER JOIN tblInvoiceDoc ON tblInvoiceDoc.strInvDocID = tblInvoiceDocDT.strInvDocID " &
                            "WHERE tblInvoiceDocDT.strInvDocID IN (SELECT strInvDocID FROM tblInvoiceDoc WHERE intSentDoc = 2) " &
                            "ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo"


            ' Serial rows join on both document ID and line number, so each serial ties to exactly
            ' one invoice line. Ordering by serial number gives a fixed output order.
            oInvoiceSerialDTCmd.CommandText = "SELECT tblInvoiceDocDTSerial.strInvDocID, tblInvoiceDocDTSerial.intLineNo, " &
                            "tblInvoiceDocDT.strPartNumber, tblInvoiceDocDTSerial.strSerialNumber " &
                            "FROM tblInvoiceDocDT INNER JOIN tblInvoiceDocDTSerial " &
                            "ON tblInvoiceDocDT.strInvDocID = tblInvoiceDocDTSerial.strInvDocID AND tblInvoiceDocDT.intLineNo = tblInvoiceDocDTSerial.intLineNo " &
                            "INNER JOIN tblInvoiceDoc ON tblInvoiceDoc.strInvDocID = tblInvoiceDocDT.strInvDocID " &
                            "WHERE tblInvoiceDocDT.strInvDocID IN (SELECT strInvDocID FROM tblInvoiceDoc WHERE intSentDoc = 2) " &
                            "ORDER BY tblInvoiceDoc.dteSystemDateTime, tblInvoiceDocDT.strInvDocID, tblInvoiceDocDT.intLineNo, tblInvoiceDocDTSerial.strSerialNumber"

            ' One configured timeout applies to all three reads, so a large backlog may need a
            ' higher setting.
            oInvoiceCmd.CommandTimeout = oSetting.ECommerceTimeOut
            oInvoiceDTCmd.CommandTimeout = oSetting.ECommerceTimeOut
            oInvoiceSerialDTCmd.CommandTimeout = oSetting.ECommerceTimeOut
            ' The work file lives under the application data folder of the account the service
            ' runs under. The timestamp in the name keeps runs apart, and the folder is created on
            ' first use.
            Dim strFPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Obberen\XML\"
            Dim strFile As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Obberen\XML\ARSync_" + Format(Now(), "yyyyMMddhhmmss") + ".xml"

            If Not Directory.Exists(strFPath) Then Directory.CreateDirectory(strFPath)
            oXMLWriter = Nothing
            ' Passing Nothing as the encoding makes XmlTextWriter write UTF-8 and leave the
            ' encoding attribute out of the declaration.
            oXMLWriter = New XmlTextWriter(strFile, Nothing)
            oXMLWriter.Formatting = Formatting.Indented
            oXMLWriter.Indentation = 4
            oXMLWriter.IndentChar = CChar(" ")
            oXMLWriter.WriteStartDocument(False)
            ' Document shape: xdoc holds three sibling lists, invoices, invoicelines and
            ' invoiceserialno, each closed by its own WriteEndElement below.
            oXMLWriter.WriteStartElement("xdoc")
            oXMLWriter.WriteStartElement("invoices")
            Using oReader As SqlDataReader = oInvoiceCmd.ExecuteReader
                Do While oReader.Read
                    ' One invoice element per header row. Child order follows the query columns,
                    ' apart from the placeholders originvno and taxcode, which are written with no
                    ' value.
                    oXMLWriter.WriteStartElement("invoice")
                    oXMLWriter.WriteStartElement("docno")
                    oXMLWriter.WriteValue(CStr(oReader(0)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("type")
                    oXMLWriter.WriteValue(CStr(oReader(1)))
                    oXMLWriter.WriteEndElement()

                    ' An empty element is written so every invoice carries the same set of child
                    ' tags.
                    oXMLWriter.WriteStartElement("originvno")
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("docdate")
                    ' WriteValue with a Date writes an XML Schema dateTime string, not the local
                    ' display format.
                    oXMLWriter.WriteValue(CDate(oReader(2)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("custname")
                    oXMLWriter.WriteValue(CStr(oReader(3)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("addr1")
                    oXMLWriter.WriteValue(CStr(oReader(4)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("addr2")
                    oXMLWriter.WriteValue(CStr(oReader(5)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("city")
                    oXMLWriter.WriteValue(CStr(oReader(6)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("state")
                    oXMLWriter.WriteValue(CStr(oReader(7)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("zip")
                    oXMLWriter.WriteValue(CStr(oReader(8)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("country")
                    oXMLWriter.WriteValue(CStr(oReader(9)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("phone")
                    oXMLWriter.WriteValue(CStr(oReader(10)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("contact")
                    oXMLWriter.WriteValue(CStr(oReader(11)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("reference")
                    oXMLWriter.WriteValue(CStr(oReader(12)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("taxcode")
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("nlines")
                    ' nlines is the count of tblInvoiceDocDT rows for the document. The number of
                    ' line elements written later can be smaller when a part is missing from
                    ' tblInv.
                    oXMLWriter.WriteValue(CInt(oReader(13)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("salesman")
                    oXMLWriter.WriteValue(CStr(oReader(14)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("subtotal")
                    oXMLWriter.WriteValue(CDec(oReader(15)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("vat")
                    oXMLWriter.WriteValue(CDec(oReader(16)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("total")
                    oXMLWriter.WriteValue(CDec(oReader(17)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("journalDate")
                    oXMLWriter.WriteValue(CDate(oReader(18)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("enterby")
                    oXMLWriter.WriteValue(CStr(oReader(19)))
                    oXMLWriter.WriteEndElement()

                    ' Closes the invoice element; the close for the invoices list follows the
                    ' reader block.
                    oXMLWriter.WriteEndElement()
                Loop
                oReader.Close()
            End Using

            oXMLWriter.WriteEndElement()

            'Write the detail lines
            oXMLWriter.WriteStartElement("invoicelines")
            Using oReaderDT As SqlDataReader = oInvoiceDTCmd.ExecuteReader
                Do While oReaderDT.Read
                    ' Each line repeats docno, so lines link to their invoice by value rather than
                    ' by nesting.
                    oXMLWriter.WriteStartElement("line")
                    oXMLWriter.WriteStartElement("docno")
                    oXMLWriter.WriteValue(CStr(oReaderDT(0)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("lineno")
                    oXMLWriter.WriteValue(CInt(oReaderDT(1)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("partnumber")
                    oXMLWriter.WriteValue(CStr(oReaderDT(2)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("partdesc")
                    oXMLWriter.WriteValue(CStr(oReaderDT(3)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("qty")
                    oXMLWriter.WriteValue(CDec(oReaderDT(4)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("unit")
                    oXMLWriter.WriteValue(CStr(oReaderDT(5)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("priceeaexc")
                    oXMLWriter.WriteValue(CDec(oReaderDT(6)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("linetotexc")
                    oXMLWriter.WriteValue(CDec(oReaderDT(7)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("linetaxamt")
                    oXMLWriter.WriteValue(CDec(oReaderDT(8)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("priceeainc")
                    oXMLWriter.WriteValue(CDec(oReaderDT(9)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("taxcode")
                    oXMLWriter.WriteValue(CStr(oReaderDT(10)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("linediscperc")
                    oXMLWriter.WriteValue(CDec(oReaderDT(11)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("linediscamt")
                    oXMLWriter.WriteValue(CDec(oReaderDT(12)))
                    oXMLWriter.WriteEndElement()

                    ' Empty Weight placeholder; the second WriteEndElement closes the line.
                    oXMLWriter.WriteStartElement("Weight")
                    oXMLWriter.WriteEndElement()
                    oXMLWriter.WriteEndElement()
                Loop
                oReaderDT.Close()
            End Using
            oXMLWriter.WriteEndElement()

            'Write the serial no lines
            oXMLWriter.WriteStartElement("invoiceserialno")
            ' Serial rows form a third flat list. An invoice line with several serials produces
            ' one element per serial, each linked by docno and lineno.
            Using oReaderSN As SqlDataReader = oInvoiceSerialDTCmd.ExecuteReader
                Do While oReaderSN.Read
                    oXMLWriter.WriteStartElement("line")
                    oXMLWriter.WriteStartElement("docno")
                    oXMLWriter.WriteValue(CStr(oReaderSN(0)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("lineno")
                    oXMLWriter.WriteValue(CInt(oReaderSN(1)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("partnumber")
                    oXMLWriter.WriteValue(CStr(oReaderSN(2)))
                    oXMLWriter.WriteEndElement()

                    oXMLWriter.WriteStartElement("serialno")
                    oXMLWriter.WriteValue(CStr(oReaderSN(3)))
                    oXMLWriter.WriteEndElement()
                    oXMLWriter.WriteEndElement()
                Loop
                oReaderSN.Close()
            End Using
            oXMLWriter.WriteEndElement()

            ' Closes xdoc. Close flushes the file so it can be read back in full below.
            oXMLWriter.WriteEndElement()
            oXMLWriter.Close()

            Dim strNAVArURL As String = ""
            ' The stored URL supplies the host part. Account number and password go through
            ' Uri.EscapeDataString so characters such as & or = cannot split the query string; the
            ' instance key is appended unchanged.
            strNAVArURL = "http://" & strURL & "/AM_Process_Invoice.Am?" + "key=" + strinstance + "&AmUser=" + Uri.EscapeDataString(strERPNo) +
                "&AmPw=" + Uri.EscapeDataString(strERPPassword)

            ' The file is read back whole into memory, so the post carries exactly what was
            ' written.
            Dim strReaderXML As StreamReader = File.OpenText(strFile)
            Dim strXML As String = strReaderXML.ReadToEnd
            strReaderXML.Close()

            ' The body is one form field named Invoice, with the XML text placed after the equals
            ' sign without form encoding.
            Dim strMessage As Object = "Invoice=" + strXML
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            ' ContentLength below is the UTF-8 byte count, not the character count, so non-ASCII
            ' text still yields a matching length.
            Dim postBytes As Byte() = encoding.GetBytes(strMessage)

            Dim oRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(strNAVArURL)
            oRequest.ContentType = "application/x-www-form-urlencoded"
            oRequest.ContentLength = postBytes.Length
            oRequest.Method = "POST"
            ' Redirects are not followed, so the body of a redirect reply is what gets classified
            ' below. 10000 is milliseconds for getting the request stream and the response.
            oRequest.AllowAutoRedirect = False
            oRequest.Timeout = 10000

            Using oRequestStr = oRequest.GetRequestStream
                oRequestStr.Write(postBytes, 0, postBytes.Length)
                oRequestStr.Close()
            End Using
            ' An HTTP error status raises WebException here. The outer Catch then rolls back the
            ' claim, which leaves the invoices unsent for the next run.
            Dim oResponse As System.Net.HttpWebResponse = oRequest.GetResponse
            Dim streamReader As StreamReader = New StreamReader(oResponse.GetResponseStream)
            Dim responseText As String = ""
            ' This inner Catch only releases the response before rethrowing; the outer Catch does
            ' the rollback.
            Try
                responseText = streamReader.ReadToEnd
            Catch
                streamReader.Close()
                oResponse.Close()
                Throw
            End Try

            Dim bSynFailed As Boolean = False

            ' Only the first three characters decide the outcome, and codes are padded to three
            ' characters with a trailing space. For example, "-2 Bad account" gives "-2 " and "-10
            ' errors" gives "-10". A bare "-1" gives "-1" and falls to Case Else, and any reply
            ' not starting with "1 I" counts as failed.
            Select Case Mid(responseText, 1, 3)
                Case "1 I"
                    WriteLogEntry("ECommerce Synchronizing Completed Successfully.", EventLogEntryType.Information)
                Case "-1 " ' Invalid Obberen Key
                    WriteLogEntry("ECommerce Synchronizing - Invalid Obberen Key.", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - Invalid Obberen Key.", strErrSubject)
                    bSynFailed = True
                Case "-2 " ' Invalid Account number
                    WriteLogEntry("ECommerce Synchronizing - Invalid ERP Account Number", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - Invalid ERP Account Number", strErrSubject)
                    bSynFailed = True
                Case "-3 " ' Invalid Account password 
                    WriteLogEntry("ECommerce Synchronizing - Invalid ERP Account Password", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - Invalid ERP Account Password", strErrSubject)
                    bSynFailed = True
                Case "-4 " ' Accountmate SQL error
                    WriteLogEntry("ECommerce Synchronizing - Accountmate SQL Error", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - Accountmate SQL Error", strErrSubject)
                    bSynFailed = True
                Case "-5 " ' No Such ERP Account Number on Accountmate
                    WriteLogEntry("ECommerce Synchronizing - No Such ERP Account Number on Accountmate", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - No Such ERP Account Number on Accountmate", strErrSubject)
                    bSynFailed = True
                Case "-6 " ' Authentication Failure
                    WriteLogEntry("ECommerce Synchronizing - Authentication Failure (Key Not Registered)", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - Authentication Failure (Key Not Registered)", strErrSubject)
                    bSynFailed = True
                Case "-7 " ' Not found any record
                    WriteLogEntry("ECommerce Synchronizing - No Record Found", EventLogEntryType.Warning)
                    SendEmail("ECommerce Synchronizing - No Record Found", strErrSubject)
                    bSynFailed = True
                Case "-8 " 'Invalid xml
                    WriteLogEntry("ECommerce Synchronizing - Invalid XML", EventLogEntryType.Warning)
                    ' For the invalid XML, already processed, upload error and unknown cases, the
                    ' raw reply goes into the email through GetEmailMessage; the other codes send
                    ' only the fixed message.
                    SendEmail(GetEmailMessage("ECommerce Synchronizing - Invalid XML", responseText), strErrSubject)
                    bSynFailed = True
                Case "-9 " ' Record has already been processed
                    WriteLogEntry("ECommerce Synchronizing - Invoice Already Processed", EventLogEntryType.Warning)
                    SendEmail(GetEmailMessage("ECommerce Synchronizing - Invoice Already Processed", responseText), strErrSubject)
                    bSynFailed = True
                Case "-10" ' Invoice Upload Errors
                    WriteLogEntry("ECommerce Synchronizing - Invoice Upload Errors", EventLogEntryType.Warning)
                    SendEmail(GetEmailMessage("ECommerce Synchronizing - Invoice Upload Errors", responseText), strErrSubject)
                    bSynFailed = True
                Case Else
                    WriteLogEntry("ECommerce Synchronizing - Unsuccessful - No File Returned From URL", EventLogEntryType.Warning)
                    SendEmail(GetEmailMessage("ECommerce Synchronizing - Unsuccessful - No File Returned From URL", responseText), strErrSubject)
                    bSynFailed = True
            End Select

            oXMLWriter.Close()
            oXMLWriter = Nothing
            streamReader.Close()
            streamReader = Nothing
            postBytes = Nothing
            oResponse.Close()

            ' The temporary XML is deleted after any classified reply. If an exception occurs
            ' before this point, the file stays in the folder.
            File.Delete(strFile)

            'update sent invoice
            If bSynFailed Then
                ' Failure returns the claimed batch to 0 so the next run retries it in full.
                ' Success marks it 1 so it is not selected again.
                Dim oUpdateSent As New SqlClient.SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 0 WHERE intSentDoc = 2", oCn, oTrans)
                oUpdateSent.ExecuteNonQuery()

            Else
                Dim oUpdateSent As New SqlClient.SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 1 WHERE intSentDoc = 2", oCn, oTrans)
                oUpdateSent.ExecuteNonQuery()
            End If

            ' lstDuplicateInvoices is class-level state not filled in this method. Any document
            ' IDs it holds are marked sent even when this batch failed, because this step runs
            ' after the status update in both cases.
            If lstDuplicateInvoices.Count > 0 Then
                Dim oDuplicateSentCmd As New SqlClient.SqlCommand("UPDATE tblInvoiceDoc SET intSentDoc = 1 WHERE strInvDocID = @SQDocNumber", oCn, oTrans)
                For Each Des As String In lstDuplicateInvoices
                    ' The command is reused for each document, so its single parameter is cleared
                    ' and added again on each pass.
                    oDuplicateSentCmd.Parameters.Clear()
                    oDuplicateSentCmd.Parameters.AddWithValue("@SQDocNumber", Des)
                    oDuplicateSentCmd.ExecuteNonQuery()
                Next
            End If

99:
            ' Reached at the end of a normal run and through the GoTo when nothing was claimed.
            ' Clearing the shared list keeps IDs from carrying into the next run, and Commit makes
            ' the status changes permanent.
            lstDuplicateInvoices.Clear()
            oTrans.Commit()
        Catch ex As Exception
            Try
                ' Rollback restores every claimed invoice to its earlier status. It has its own
                ' Try so that a failed rollback, e.g. on a broken connection, cannot replace the
                ' original error being logged.
                If oTrans IsNot Nothing Then oTrans.Rollback()
            Catch
            End Try
            Try
                ' Closing the writer releases the file handle if the failure happened mid-write;
                ' the partial file stays in place.
                If oXMLWriter IsNot Nothing Then oXMLWriter.Close()
            Catch
            End Try
            WriteLogEntry("Unable to synchronize to API by using ECommerce Settings. Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Unable to synchronize to API by using ECommerce Settings. Error: " + ex.Message, strErrSubject)
        Finally
            Try
                ' Runs on every exit path, including the early Exit Sub returns inside the Try.
                If oCn.State <> ConnectionState.Closed Then oCn.Close()
            Catch
            End Try
        End Try

    End Sub


    ''' <summary>
    ''' Reports whether the stored eCommerce URL and password are encrypted, judged only by whether
    ''' a table named tblPOPIDetails exists. The caller passes its open transaction so this query
    ''' joins it.
    ''' </summary>
    Private Function CheckFieldEncrypted(ByVal _cn As SqlClient.SqlConnection,
                               ByVal _trans As SqlClient.SqlTransaction) As Boolean
        Try

            Dim oCmd As New SqlClient.SqlCommand()
            oCmd.Connection = _cn
            ' SqlClient requires a command on a connection with a pending transaction to carry
            ' that transaction, so it is attached whenever one is given.
            If _trans IsNot Nothing Then oCmd.Transaction = _trans
            oCmd.CommandText = "Select Count(*) As [Count] from sys.tables where name ='tblPOPIDetails'"

            Dim intReturn As Integer = 0
            ' ExecuteScalar returns an Object holding the count, which VB converts to text for
            ' TryParse. If parsing fails, intReturn stays 0 and the result is False.
            Integer.TryParse(oCmd.ExecuteScalar, intReturn)
            ' A count of 1 gives True and 0 gives False.
            Return IIf(intReturn > 0, True, False)

        Catch ex As Exception
            ' Any failure is logged at Information level and treated as not encrypted, so the
            ' caller then uses the stored values as they are.
            WriteLogEntry("Encryption Error: " + ex.Message, EventLogEntryType.Information)
            Return False
        End Try
    End Function

#End Region

End Class
