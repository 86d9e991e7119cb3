Imports System.IO
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerRelatedCompany's sync from member companies into their group company on the SQL Server
''' stand-in (started by tests/run-in-loopback.sh with the login sa / Secret1). Member and group are
''' copies of clDBOpts' Business sample.
''' </summary>
Public Class RelatedCompanyTests
    ''' <summary>A copy of the Business sample (restored through clDBOpts when missing) under another name.</summary>
    Private Shared Sub MakeCompany(ByVal strDatabase As String)
        MakeSample(clDBOpts.ObberenApplication.Business)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), strDatabase & Guid.NewGuid.ToString("N") & ".palbk")
        Sql("master", "BACKUP DATABASE [paldbSampleBusiness] TO DISK = @p0", strFile)
        Sql("master", "RESTORE DATABASE [" & strDatabase & "] FROM DISK = @p0 WITH REPLACE", strFile)
    End Sub

    <Fact>
    Public Sub Tick_CopiesTheMembersItemsStockCustomersCreditAndPrices_SecondTickUpdatesWithoutDoubling_MissingMemberOnlyLogged()
        MakeCompany("paldbRelMember")
        MakeCompany("paldbRelGroup")
        ' The member: a fourth item without a price, credit control on one customer.
        Sql("paldbRelMember", "INSERT INTO tblInv (strPartNumber, strDesc, strCategory, intType, bitInvSerialType, strInvSerialType, strBarcode, bitInactive, bitOtherCmp, strUnitOfMeasure) VALUES ('PIPE-20', 'Pipe 20mm', 'General', 1, 0, '', 'BC0004', 0, 0, 'EA');" &
            "INSERT INTO tblInvExt (strPartNumber, strLocName, strAcctSet, bitDefault, bitInactive, decOnHand, decAvail, decValue) VALUES ('PIPE-20', 'MAIN', 'Default', 1, 0, 7, 7, 0);" &
            "UPDATE tblCustomers SET bitCreditCtrl = 1, decCreditLimit = 5000, decIntRate = 2 WHERE strCustName = 'Acme Traders'")
        ' The group: no items, stock, customers or prices yet; a second supplier for the missing member.
        Sql("paldbRelGroup", "DELETE FROM tblInv; DELETE FROM tblInvExt; DELETE FROM tblInvVend; DELETE FROM tblCustomers; DELETE FROM tblInvPrice; DELETE FROM tblPricelists; DELETE FROM tblPriceListsByDate;" &
            "INSERT INTO tblVendors (strVendName) VALUES ('Gone Supplies')")

        Dim oSettings As clSettings = NewSettings()
        oSettings.RelatedCmpSyncOn = True
        oSettings.RelatedCompanyInstance = clSettingsServers.InstanceNamePlaceholder
        ' As the Related Company tab writes it: the group, then its members, the first of them gone.
        oSettings.RelatedCompanyDatabase = "<Default Instance>,paldbRelGroup $$ <Default Instance>,paldbRelGone,MAIN,MAIN,Gone Supplies,False,True,False,False,False,, || " &
            "<Default Instance>,paldbRelMember,MAIN,MAIN,Steel Supplies,True,True,True,True,True,Retail,Retail"
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Dim dteFrom As Date = Date.Now.AddSeconds(-1)
            Host(oService, "TimerRelatedCompany_Elapsed", Nothing, Nothing)
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message = "No Records to sync on Company for Item On Hand")
            End Using
            Const Group As String = "paldbRelGroup"
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInv INNER JOIN tblInvExt ON tblInv.strPartNumber = tblInvExt.strPartNumber AND tblInvExt.bitDefault = 1 WHERE bitOtherCmp = 1")))
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInvVend WHERE strVendName = 'Steel Supplies' AND strLocName = 'MAIN' AND bitOtherCmp = 1")))
            Assert.Equal(7D, CDec(Sql(Group, "SELECT decOnHand FROM tblInvVend WHERE strPartNumber = 'PIPE-20'")))
            ' Each part carries its own selling price on the session date.
            Assert.Equal(5D, CDec(Sql(Group, "SELECT decPrice FROM tblInvVend WHERE strPartNumber = 'BOLT-10'")))
            Assert.Equal(2.4D, CDec(Sql(Group, "SELECT decPrice FROM tblInvVend WHERE strPartNumber = 'NUT-10'")))
            Assert.Equal(3, CInt(Sql(Group, "SELECT COUNT(*) FROM tblCustomers")))
            Assert.Equal(5000D, CDec(Sql(Group, "SELECT decCreditLimit FROM tblCustomers WHERE strCustName = 'Acme Traders' AND bitCreditCtrl = 1 AND decIntRate = 2")))
            Assert.Equal(5D, CDec(Sql(Group, "SELECT decSelling FROM tblInvPrice WHERE strPartNumber = 'BOLT-10' AND strPricelist = 'Retail'")))
            Assert.Equal(0D, CDec(Sql(Group, "SELECT decSelling FROM tblInvPrice WHERE strPartNumber = 'PIPE-20' AND strPricelist = 'Retail'")))

            ' Changes in the member reach the group on the next tick; nothing is doubled.
            Sql("paldbRelMember", "UPDATE tblInv SET strDesc = 'Bolt 10mm zinc' WHERE strPartNumber = 'BOLT-10'; UPDATE tblInvExt SET decOnHand = 80.5 WHERE strPartNumber = 'BOLT-10';" &
                "UPDATE tblCustomers SET decCreditLimit = 6000 WHERE strCustName = 'Acme Traders'; UPDATE tblInvPrice SET decSelling = 5.5 WHERE strPartNumber = 'BOLT-10'")
            Host(oService, "TimerRelatedCompany_Elapsed", Nothing, Nothing)
            Assert.Equal("Bolt 10mm zinc", CStr(Sql(Group, "SELECT strDesc FROM tblInv WHERE strPartNumber = 'BOLT-10'")))
            Assert.Equal(80.5D, CDec(Sql(Group, "SELECT decOnHand FROM tblInvVend WHERE strPartNumber = 'BOLT-10'")))
            Assert.Equal(6000D, CDec(Sql(Group, "SELECT decCreditLimit FROM tblCustomers WHERE strCustName = 'Acme Traders'")))
            Assert.Equal(5.5D, CDec(Sql(Group, "SELECT decSelling FROM tblInvPrice WHERE strPartNumber = 'BOLT-10'")))
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInv")))
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInvVend")))
            Assert.Equal(3, CInt(Sql(Group, "SELECT COUNT(*) FROM tblCustomers")))
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInvPrice")))
            Assert.Equal(1, CInt(Sql(Group, "SELECT COUNT(*) FROM tblPricelists")))

            ' A second entry takes the member's MAIN stock into the group's WH2: each location keeps
            ' its own rows, on every tick.
            oSettings.RelatedCompanyDatabase &= " || <Default Instance>,paldbRelMember,MAIN,WH2,Steel Supplies,False,True,False,False,False,,"
            oSettings.SaveSettings()
            Host(oService, "TimerRelatedCompany_Elapsed", Nothing, Nothing)
            Host(oService, "TimerRelatedCompany_Elapsed", Nothing, Nothing)
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInvVend WHERE strLocName = 'MAIN'")))
            Assert.Equal(4, CInt(Sql(Group, "SELECT COUNT(*) FROM tblInvVend WHERE strLocName = 'WH2'")))
            Assert.Equal(80.5D, CDec(Sql(Group, "SELECT decOnHand FROM tblInvVend WHERE strPartNumber = 'BOLT-10' AND strLocName = 'MAIN'")))
            Assert.Equal(80.5D, CDec(Sql(Group, "SELECT decOnHand FROM tblInvVend WHERE strPartNumber = 'BOLT-10' AND strLocName = 'WH2'")))
        Finally
            Host(oService, "OnStop")
        End Try
    End Sub
End Class
