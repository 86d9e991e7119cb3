Imports System.IO
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerAcumatica's customer sync into a company database, against the ERP stand-in
''' (stubs/Acumatica) started here with stubs/Acumatica/customers.txt: C001 and C002 with
''' AccountRef MEALS, C003 without.
''' </summary>
Public Class AcumaticaTests
    Private Const Url As String = "http://localhost:8096/"
    ''' <summary>tblCustomers' columns in the order of the job's INSERT … VALUES.</summary>
    Private Const Columns As String = "strCustName,strStreet1,strStreet2,strCity,strProvince,strPostal,strPhone,strCellPhone,strFax,strEmail,strVAT,strCK," &
        "decBalDue,decYTDPurch,decOpenOrders,intDelMethod,bitCreditCtrl,decCreditLimit,bitCreditHold,bitInactive,dteUpdated,strContact,strField1,strField2,strField3,strField4,strField5,strField6,strTaxCode,dteSince," &
        "strNotes,strPricelist,uID,decIntRate,strCustDesc,strCountry,strTerm,intDept,strCurrency,decBalDueF,decYTDPurchF,decOpenOrdersF," &
        "strField7,strField8,strField9,strField10,strField11,strField12,strEmailInv,strEmailStat,strCustCategory,strCountryCode,strTenderType,decTradeDiscPerc,decCreditLimitOverride,dteCreditLimitExpiryDate,intPartialBackorders,bitWithholdTax,strWithholdTaxCode," &
        "strINVFormDocName,strORDFormDocName,bitMatrixType,strMatrixType,strParentCust,strValueBased,bitInvWorkflowNew,bitInvWorkflowDA,bitInvWorkflowSO,strWebsite,strRSTTerminalSync,strContact2,strSuburb,strEmailOso,intNAPrintMethod,strDelMethodCode,strField13,strField14,strField15,strField16,strFacebook,strLinkedIn,strField17,strField18,bitExclCommission,streComPassword,dteRowUpdated,geoCoord,intGLNumberAR,intGLNumberDeposit,imgPicture"

    <Fact>
    Public Sub Tick_BringsTheMealsCustomersWhenIntegrationIsOn_AndLogsAWrongPassword()
        Dim dicTypes As New Dictionary(Of String, String) From {{"dec", "decimal(18,2)"}, {"bit", "bit"}, {"int", "int"}, {"dte", "datetime"}, {"uID", "uniqueidentifier"}, {"img", "varbinary(max)"}}
        Dim strTable As String = String.Join(", ", Columns.Split(","c).Select(Function(c) c & " " & If(dicTypes.ContainsKey(c.Substring(0, 3)), dicTypes(c.Substring(0, 3)), "nvarchar(100)")))
        Sql("master", "CREATE DATABASE paldberp")
        Sql("paldberp", "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0); CREATE TABLE tblPOPIDetails (intID int);" &
            "CREATE TABLE tblPOSOpts (bitActivateERPIntegration bit, bitERPAR bit, strERPSystem nvarchar(20), strERPURL nvarchar(200), strERPUser nvarchar(50), strERPPassword nvarchar(200), dteLastUpdatedSynchTime datetime);" &
            "CREATE TABLE tblCurrency (strCurrency nvarchar(3), bitHome bit); INSERT INTO tblCurrency VALUES ('USD', 0), ('ZAR', 1);" &
            "CREATE TABLE tblCompany (strCountry nvarchar(50), strCountryCode nvarchar(5), dteYearEnds datetime); INSERT INTO tblCompany VALUES ('South Africa', 'ZA', '2027-02-28 00:00:00.000');" &
            "CREATE TABLE tblCustomers (" & strTable & "); INSERT INTO tblCustomers (strCustName, strCustDesc, decCreditLimit, decBalDue, bitInactive) VALUES ('C001', 'Old canteen', 0, 0, 1)")
        Sql("paldberp", "INSERT INTO tblPOSOpts VALUES (1, 1, 'Acumatica', @p0, 'admin', @p1, NULL)", Url & "Soap/Screen.asmx", New clEncryption().uEncryptString("Erp1", Key))
        NewSettings().SaveSettings()

        Dim oErp As Net.HttpListener = AcumaticaStandIn.Acumatica.Start(Url, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "customers.txt"), "admin", "Erp1")
        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Dim dteFrom As Date = Date.Now.AddSeconds(-1)
            Host(oService, "TimerAcumatica_Elapsed", Nothing, Nothing)
            Assert.Equal(2, CInt(Sql("paldberp", "SELECT COUNT(*) FROM tblCustomers")))
            Assert.Equal(1500.46D, CDec(Sql("paldberp", "SELECT decCreditLimit FROM tblCustomers WHERE strCustName = 'C001'")))
            Assert.Equal(250.5D, CDec(Sql("paldberp", "SELECT decBalDue FROM tblCustomers WHERE strCustName = 'C001'")))
            Assert.False(CBool(Sql("paldberp", "SELECT bitInactive FROM tblCustomers WHERE strCustName = 'C001'")))
            Assert.Equal("Old canteen", Sql("paldberp", "SELECT strCustDesc FROM tblCustomers WHERE strCustName = 'C001'"))
            Assert.Equal("Canteen Two", Sql("paldberp", "SELECT strCustDesc FROM tblCustomers WHERE strCustName = 'C002' AND strCurrency = 'ZAR' AND strCountry = 'South Africa' AND bitInactive = 1 AND decBalDue = -10"))
            Assert.True(CDate(Sql("paldberp", "SELECT dteLastUpdatedSynchTime FROM tblPOSOpts")) >= dteFrom)

            ' Integration off: the customers and the stamp stay as they are.
            Sql("paldberp", "UPDATE tblPOSOpts SET bitActivateERPIntegration = 0, dteLastUpdatedSynchTime = NULL; UPDATE tblCustomers SET decBalDue = 7")
            Host(oService, "TimerAcumatica_Elapsed", Nothing, Nothing)
            Assert.Equal(2, CInt(Sql("paldberp", "SELECT COUNT(*) FROM tblCustomers WHERE decBalDue = 7")))
            Assert.IsType(Of DBNull)(Sql("paldberp", "SELECT dteLastUpdatedSynchTime FROM tblPOSOpts"))

            ' Integration on with a wrong ERP password: the ERP's refusal is logged.
            Sql("paldberp", "UPDATE tblPOSOpts SET bitActivateERPIntegration = 1, strERPPassword = @p0", New clEncryption().uEncryptString("wrong", Key))
            dteFrom = Date.Now.AddSeconds(-1)
            Host(oService, "TimerAcumatica_Elapsed", Nothing, Nothing)
            Assert.IsType(Of DBNull)(Sql("paldberp", "SELECT dteLastUpdatedSynchTime FROM tblPOSOpts"))
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message.StartsWith("ERP Integration Failed - Invalid credentials."))
            End Using
        Finally
            Host(oService, "OnStop")
            oErp.Stop()
        End Try
    End Sub
End Class
