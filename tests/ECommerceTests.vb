Imports System.IO
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerECommerce's invoice sync from a company database to the e-commerce endpoint's stand-in
''' (stubs/ECommerce), started here on localhost:8098 for the account ACC100, whose password
''' holds an ampersand that the query must escape, with mail received by the loopback SMTP server
''' into TEST_MAILDIR.
''' </summary>
Public Class ECommerceTests
    Private Const Url As String = "http://localhost:8098/"

    ''' <summary>Adds a new invoice (intSentDoc 0) for Acme with one line of the part.</summary>
    Private Shared Sub NewInvoice(ByVal strDatabase As String, ByVal strDocNo As String, ByVal strPart As String)
        Sql(strDatabase, "INSERT INTO tblInvoiceDoc VALUES ('" & strDocNo & "', 'Acme', '2026-12-14 00:00:00.000', GETDATE(), '2026-12-14 00:00:00.000', 'admin', 'Web order', NULL, 10, 1.5, 11.5, 0, 0);" &
            "INSERT INTO tblInvoiceDocDT VALUES ('" & strDocNo & "', 1, '" & strPart & "', 2, 'EA', 5, 10, 1.5, 5.75, 'VAT', 0, 0)")
    End Sub

    ''' <summary>
    ''' A company database with e-commerce on for the stand-in (the account's URL and password as
    ''' given, or encrypted with clEncryption where tblPOPIDetails marks the encrypting schema), the
    ''' settings that name it for the sync, and two new invoices, IN-0001 with a serial number.
    ''' </summary>
    Private Shared Sub MakeCompany(ByVal strDatabase As String, Optional ByVal bEncrypted As Boolean = False)
        Dim oEnc As New NorreLio.Obberen.Common.Settings.clEncryption
        Sql("master", "CREATE DATABASE " & strDatabase)
        Sql(strDatabase, "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0);" &
            If(bEncrypted, "CREATE TABLE tblPOPIDetails (intID int);", "") &
            "CREATE TABLE tblVendECom (strURL nvarchar(255), strERPAccountNo nvarchar(50), strERPPassword nvarchar(255), bitSyncAR bit); INSERT INTO tblVendECom VALUES ('" &
            If(bEncrypted, oEnc.uEncryptString("localhost:8098", Key), "localhost:8098") & "', 'ACC100', '" & If(bEncrypted, oEnc.uEncryptString("Ecom&1", Key), "Ecom&1") & "', 1);" &
            "CREATE TABLE tblCustomers (strCustName nvarchar(50), strStreet1 nvarchar(255), strStreet2 nvarchar(255), strCity nvarchar(50), strProvince nvarchar(50), strPostal nvarchar(50), strCountry nvarchar(50), strPhone nvarchar(50), strContact nvarchar(50));" &
            "INSERT INTO tblCustomers VALUES ('Acme', '12 Main Road', 'Suite 4', 'Cape Town', 'Western Cape', '8001', 'South Africa', '021 555 0100', 'Jane Smith');" &
            "CREATE TABLE tblInv (strPartNumber nvarchar(50), strDesc nvarchar(255)); INSERT INTO tblInv VALUES ('BOLT-10', 'Bolt 10mm'), ('NUT-10', 'Nut 10mm');" &
            "CREATE TABLE tblInvoiceDoc (strInvDocID nvarchar(50), strCustName nvarchar(50), dteSystemDate datetime, dteSystemDateTime datetime, dteJournalDate datetime, strUserName nvarchar(50), strReference nvarchar(255), strSalesName nvarchar(50), decSubTotal decimal(18,4), decVAT decimal(18,4), decTotal decimal(18,4), bitHistoryTrans bit, intSentDoc int);" &
            "CREATE TABLE tblInvoiceDocDT (strInvDocID nvarchar(50), intLineNo int, strPartNumber nvarchar(50), decQty decimal(18,4), strUnit nvarchar(50), decPriceEaExc decimal(18,4), decLineTotExc decimal(18,4), decLineTaxAmt decimal(18,4), decPriceEaInc decimal(18,4), strTaxCode nvarchar(50), decLineDiscPerc decimal(18,4), decLineDiscAmt decimal(18,4));" &
            "CREATE TABLE tblInvoiceDocDTSerial (strInvDocID nvarchar(50), intLineNo int, strSerialNumber nvarchar(50)); INSERT INTO tblInvoiceDocDTSerial VALUES ('IN-0001', 1, 'SN-77')")
        NewInvoice(strDatabase, "IN-0001", "BOLT-10")
        NewInvoice(strDatabase, "IN-0002", "NUT-10")
        Dim oSettings As clSettings = NewSettings(True)
        oSettings.ECommerceOn = True
        oSettings.ECommerceInstance = clSettingsServers.InstanceNamePlaceholder
        oSettings.ECommerceDatabase = strDatabase
        oSettings.SaveSettings()
    End Sub

    Private Shared Function SentDoc(ByVal strDatabase As String, ByVal strDocNo As String) As Integer
        Return CInt(Sql(strDatabase, "SELECT intSentDoc FROM tblInvoiceDoc WHERE strInvDocID = '" & strDocNo & "'"))
    End Function

    <Fact>
    Public Sub Tick_PostsTheNewInvoices_AndMarksThemSent()
        MakeCompany("paldbecom", True)
        Dim strHeld As String = Path.Combine(Path.GetTempPath(), "ecom" & Guid.NewGuid.ToString("N"))
        Dim oEndpoint As Net.HttpListener = ECommerceStandIn.ECommerce.Start(Url, strHeld, "ACC100", "Ecom&1")
        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Host(oService, "TimerECommerce_Elapsed", Nothing, Nothing)
            Assert.Equal(1, SentDoc("paldbecom", "IN-0001"))
            Assert.Equal(1, SentDoc("paldbecom", "IN-0002"))
            Dim xHeld As XElement = XElement.Load(Path.Combine(strHeld, "IN-0001.xml"))
            Assert.Equal("Acme", xHeld.Element("custname").Value)
            Assert.Equal("BOLT-10", xHeld.Element("lines").Element("line").Element("partnumber").Value)
            Assert.Equal("SN-77", xHeld.Element("serialnos").Element("line").Element("serialno").Value)
            Assert.True(File.Exists(Path.Combine(strHeld, "IN-0002.xml")))
        Finally
            Host(oService, "OnStop")
            oEndpoint.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Tick_WithADuplicateOrAWrongPassword_LeavesTheNewInvoiceUnsent_AndMailsTheError()
        MakeCompany("paldbecomerr")
        Dim oEndpoint As Net.HttpListener = ECommerceStandIn.ECommerce.Start(Url, Path.Combine(Path.GetTempPath(), "ecom" & Guid.NewGuid.ToString("N")), "ACC100", "Ecom&1")
        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Host(oService, "TimerECommerce_Elapsed", Nothing, Nothing)
            ' IN-0001 posted again beside the new IN-0003: the endpoint takes neither, the mail lists
            ' the duplicate in its table, and the code marks the duplicate sent as the endpoint has it.
            Sql("paldbecomerr", "UPDATE tblInvoiceDoc SET intSentDoc = 0 WHERE strInvDocID = 'IN-0001'")
            NewInvoice("paldbecomerr", "IN-0003", "BOLT-10")
            Host(oService, "TimerECommerce_Elapsed", Nothing, Nothing)
            Assert.Equal(0, SentDoc("paldbecomerr", "IN-0003"))
            Assert.Equal(1, SentDoc("paldbecomerr", "IN-0001"))
            Assert.Contains(Mails("Invoice Already Processed"), Function(m) m.Contains("<td>I0001</td>"))

            Sql("paldbecomerr", "UPDATE tblVendECom SET strERPPassword = 'wrong'")
            Host(oService, "TimerECommerce_Elapsed", Nothing, Nothing)
            Assert.Equal(0, SentDoc("paldbecomerr", "IN-0003"))
            Assert.NotEmpty(Mails("ECommerce Synchronizing - Invalid ERP Account Password"))
        Finally
            Host(oService, "OnStop")
            oEndpoint.Stop()
        End Try
    End Sub
End Class
