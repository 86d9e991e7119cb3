Imports System.Data.SqlClient
Imports System.IO
Imports NorreLio.Obberen.Common.Database
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.QuataRo.Common
Imports Xunit

' The settings tests and the service test share the settings file: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The settings stores of 001 and 007. They write under the application-data folder, which the
''' test run points at a folder of its own.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Every file check below reads from this folder, so it must match where the settings classes
    ''' write.
    ''' </summary>
    Private Shared ReadOnly SettingsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"

    <Fact>
    Public Sub clSettings_SavesServersAndSettings_NewInstanceReadsThemBack()
        Dim oSettings As New clSettings
        ' The servers are copied into an ArrayList first, because removing them while enumerating
        ' the collection itself would change it mid-loop. Starting from no servers makes the count
        ' of 2 below exact.
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        Dim oServer As New clSettingsServers With {.InstanceName = "SQL1", .UserName = "sa", .Password = "Pa55-Server", .PortNumber = 1500}
        oSettings.Add(oServer)
        ' This server, saved with no instance name, is read back below through
        ' InstanceNamePlaceholder.
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Other-Pwd"})
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = "/tmp/bak"
        oSettings.RemotePassword = "Remote-Secret"
        oSettings.PromtekSMTPUserPassword = "Promtek-Secret"
        oSettings.PromtekSMTPServer = "smtp.local"
        oSettings.ERTimeDelay = "7"
        oSettings.SaveSettings()

        ' None of the three passwords may appear as written in the file. The reads below prove
        ' that each one still comes back unchanged.
        Dim strFile As String = File.ReadAllText(SettingsFolder & "ServerProdSet14.xml")
        Assert.DoesNotContain("Pa55-Server", strFile)
        Assert.DoesNotContain("Remote-Secret", strFile)
        Assert.DoesNotContain("Promtek-Secret", strFile)

        Dim oRead As New clSettings
        Assert.True(oRead.IsEncrypted)
        Assert.True(oRead.IsSetupCompleted)
        Assert.Equal(2, oRead.Count)
        ' The lookup by "sql1" finds the server added as "SQL1", so server lookup ignores case.
        Assert.Equal("Pa55-Server", oRead.Server("sql1").Password)
        Assert.Equal(1500, oRead.Server("SQL1").PortNumber)
        Assert.Equal("Other-Pwd", oRead.Server(clSettingsServers.InstanceNamePlaceholder).Password)
        Assert.True(oRead.LocalBakOn)
        Assert.Equal("/tmp/bak", oRead.BackupLocation)
        Assert.Equal("Remote-Secret", oRead.RemotePassword)
        Assert.Equal("Promtek-Secret", oRead.PromtekSMTPUserPassword)
        Assert.Equal("smtp.local", oRead.PromtekSMTPServer)
        ' ERTimeDelay was stored from the string "7" and comes back as a value that converts to
        ' 7L.
        Assert.Equal(7L, CLng(oRead.ERTimeDelay))

        ' With every server removed, setup counts as not complete. RemotePassword survives, so
        ' general settings are saved apart from the server entries.
        oRead.Remove("SQL1")
        oRead.Remove(clSettingsServers.InstanceNamePlaceholder)
        oRead.SaveSettings()
        Dim oEmpty As New clSettings
        Assert.False(oEmpty.IsSetupCompleted)
        Assert.Equal("Remote-Secret", oEmpty.RemotePassword)
    End Sub

    <Fact>
    Public Sub clSettings_FileWithOnlySomeValues_LoadsDefaultsAndPlainPasswords()
        ' The folder may not exist yet if this test runs first.
        Directory.CreateDirectory(SettingsFolder)
        ' A hand-written file with one server, a password in plain text and no other settings.
        File.WriteAllText(SettingsFolder & "ServerProdSet14.xml", "<dsServSettings><tblSettings><InstanceName>SQL2</InstanceName><UserName>sa</UserName><Password>plain</Password></tblSettings></dsServSettings>")
        Dim oSettings As New clSettings
        ' Plain text means IsEncrypted is False, yet the password is still read as written. Every
        ' setting missing from the file takes a default: port 1433, ERTimeDelay 1, timeout 120,
        ' switches off and an empty location.
        Assert.False(oSettings.IsEncrypted)
        Assert.Equal("plain", oSettings.Server("SQL2").Password)
        Assert.Equal(1433, oSettings.Server("SQL2").PortNumber)
        Assert.Equal(1L, CLng(oSettings.ERTimeDelay))
        Assert.Equal(120L, oSettings.ECommerceTimeOut)
        Assert.False(CBool(oSettings.PromtekMailAuthenticate))
        Assert.False(oSettings.LocalBakOn)
        Assert.Equal("", oSettings.BackupLocation)
    End Sub

    <Fact>
    Public Sub clSettingsServers_GivesItsFourConnectionForms()
        Dim strMachine As String = Environment.MachineName
        Dim oServer As New clSettingsServers With {.InstanceName = "SQL1", .UserName = "sa", .Password = "pw", .PortNumber = 1500}
        ' Worked example: instance SQL1 on port 1500 gives "Server=<machine>\SQL1,1500;". Port
        ' 1433 drops the ",port" part, and the default instance drops the "\name" part.
        Assert.Contains("Server=" & strMachine & "\SQL1,1500;", oServer.ReturnConnectString)
        oServer.PortNumber = 1433
        Assert.Contains("Server=" & strMachine & "\SQL1;", oServer.ReturnConnectString)
        oServer.InstanceName = clSettingsServers.InstanceNamePlaceholder
        Assert.True(oServer.IsDefaultInstance)
        Assert.Contains("Server=" & strMachine & ";", oServer.ReturnConnectString)
        oServer.PortNumber = 1500
        Assert.Contains("Server=" & strMachine & ",1500;", oServer.ReturnConnectString)
        ' ReturnConnectString always targets Master. ReturnEComConnectString puts the given
        ' database in its place, and ReturnROEConnectString carries the user and password.
        Assert.Contains("Database=Master;", oServer.ReturnConnectString)
        Assert.Contains("Database=paldbX;", oServer.ReturnEComConnectString("paldbX"))
        Assert.Contains("User ID=sa;Password=pw;", oServer.ReturnROEConnectString("paldbX"))
    End Sub

    <Fact>
    Public Sub clGlobalSet_And_clServerSet_SaveAndLoad()
        ' Each store is keyed by its application edition, so the reader must pass the same value
        ' to find the saved file.
        Dim oGlobal As New clGlobalSet(clGlobalSet.ObberenApplication.Business2023)
        oGlobal.LastUsedDatabase = "paldbDemo"
        oGlobal.MainWidth = 1300
        oGlobal.SaveSettings()
        Dim oGlobalRead As New clGlobalSet(clGlobalSet.ObberenApplication.Business2023)
        Assert.Equal("paldbDemo", oGlobalRead.LastUsedDatabase)
        Assert.Equal(1300, oGlobalRead.MainWidth)

        Dim oServers As New clServerSet(clServerSet.ObberenApplication.Enterprise2023)
        ' Removing "Main" first keeps reruns from adding a second entry under the same name.
        If oServers.Contains("Main") Then oServers.Remove("Main")
        oServers.Add(New clServerSetDT With {.ServerName = "Main", .ServerLocation = "HOST\SQL1", .UserName = "sa", .Password = "Srv-Secret", .Port = 1500, .ActiveServer = True})
        oServers.SaveSettings()
        Assert.DoesNotContain("Srv-Secret", File.ReadAllText(SettingsFolder & "EntServSet23.xml"))
        Dim oServersRead As New clServerSet(clServerSet.ObberenApplication.Enterprise2023)
        Assert.Equal("Srv-Secret", oServersRead("Main").Password)
        Assert.Equal("HOST\SQL1", oServersRead.ActiveServer.ServerLocation)
        ' PortString is the port with a leading comma, in the same form that ends the "Server="
        ' part of the connection strings above.
        Assert.Equal(",1500", oServersRead("Main").PortString)
    End Sub

    <Fact>
    Public Sub clUserSet_KeepsTheDefaultAndANamedUsersSettingsApart_InTheCompany()
        ' MakeSample reports whether it created the sample, and only in that case is it dropped. A
        ' sample that already existed, which RelatedCompanyTests also copies, is left in place.
        Dim blnMade As Boolean = MakeSample(clDBOpts.ObberenApplication.Business)
        Try
            Using cnCompany As New SqlConnection(Master.Replace("Database=master", "Database=paldbSampleBusiness"))
                Dim oDefault As New clUserSet(cnCompany, True) With {.DaysCustStat = 45, .PickTicketLoc = "MAIN"}
                oDefault.SaveSettingsOnAppClose()
                Dim oJane As New clUserSet(cnCompany, False, "jane") With {.DaysCustStat = 60, .PickTicketLoc = "WAREHOUSE"}
                oJane.SaveSettingsOnAppClose()

                oDefault = New clUserSet(cnCompany, True)
                oJane = New clUserSet(cnCompany, False, "jane")
                Assert.Equal({45, 60}, {oDefault.DaysCustStat, oJane.DaysCustStat})
                Assert.Equal({"MAIN", "WAREHOUSE"}, {oDefault.PickTicketLoc, oJane.PickTicketLoc})
                ' A user with no saved row reads 30, not the default row's 45, so named users do
                ' not inherit the default user's values.
                Assert.Equal(30, New clUserSet(cnCompany, False, "bob").DaysCustStat)
            End Using
        Finally
            If blnMade Then DropDatabase("paldbSampleBusiness")
        End Try
    End Sub
End Class
