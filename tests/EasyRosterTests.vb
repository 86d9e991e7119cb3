Imports System.Data.SqlClient
Imports System.IO
Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerEasyRoster's sync: Personnel on a second server (the stand-in's instance EASYROSTER) into
''' a company database's tblEmployees.
''' </summary>
Public Class EasyRosterTests
    ''' <summary>Runs the statement on the EASYROSTER instance as the login roster.</summary>
    Private Shared Function Roster(ByVal strDatabase As String, ByVal strSql As String) As Object
        Using cnSql As New SqlConnection("Database=" & strDatabase & ";Server=" & Environment.MachineName & "\EASYROSTER;User ID=roster;Password=Roster1;Pooling=FALSE")
            cnSql.Open()
            Return New SqlCommand(strSql, cnSql).ExecuteScalar
        End Using
    End Function

    Private Shared Sub Tick(ByVal oService As NorreLio.QuataRo.QuataRo)
        Host(oService, "TimerEasyRoster_Elapsed", Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub Tick_AddsTheNewPeopleOnce_MarksTheInactive_AndReportsAWrongPassword()
        Dim strRoster As String = Environment.MachineName & "\EASYROSTER"
        File.WriteAllText(Path.Combine(Environment.GetEnvironmentVariable("TEST_SQLDATA"), "EASYROSTER", "logins"), "roster=Roster1")
        Roster("master", "CREATE DATABASE EasyRoster")
        Roster("EasyRoster", "CREATE TABLE Personnel (PersNo nvarchar(20), FirstName nvarchar(50), Surname nvarchar(50), ContactTelNo nvarchar(20), EmailAddress nvarchar(80), ActiveInd nvarchar(1), TS datetime, DateStarted datetime, DateTerminated datetime);" &
            "INSERT INTO Personnel VALUES ('E1', 'Ann', 'Able', '011', 'ann@example.test', 'Y', '2026-01-02 00:00:00.000', '2020-01-01 00:00:00.000', NULL)," &
            "('E2', 'Ben', 'Baker', '012', 'ben@example.test', 'Y', '2026-01-02 00:00:00.000', '2021-03-01 00:00:00.000', NULL)," &
            "('E3', 'Cat', 'Cole', '013', NULL, 'N', '2026-01-02 00:00:00.000', '2019-05-01 00:00:00.000', '2026-06-30 00:00:00.000')")
        Sql("master", "CREATE DATABASE paldbroster")
        Sql("paldbroster", "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0);" &
            "CREATE TABLE tblCoOpts (bitEasyRosterDatabaseUpdate bit, strEasyRosterServerName nvarchar(100), strEasyRosterUsername nvarchar(50), strEasyRosterPassword nvarchar(50), strEasyRosterDatabase nvarchar(50));" &
            "INSERT INTO tblCoOpts VALUES (1, '" & strRoster & "', 'roster', 'Roster1', 'EasyRoster');" &
            "CREATE TABLE tblEmployees (strEmpNumber nvarchar(20), strEmpName nvarchar(50), strTitle nvarchar(10), strSurname nvarchar(50), strTagNo nvarchar(20), strTelNo nvarchar(20), strEmail nvarchar(80), intDept int, strDefaultApprover nvarchar(20), bitInactive bit, dteLastUpdated datetime, dteSince datetime, [uID] uniqueidentifier, dteInactiveDate datetime," &
            " strField1 nvarchar(50), strField2 nvarchar(50), strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50), strField7 nvarchar(50), strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50), strField11 nvarchar(50), strField12 nvarchar(50), strCustNumber nvarchar(20), imgEmpPhoto varbinary(max), lngProfileId int, dteBudgetDate datetime, bitNonBudgetRefNo bit, strPinNo nvarchar(10));" &
            "INSERT INTO tblEmployees (strEmpNumber, strEmpName, strSurname, bitInactive) VALUES ('E1', 'Ann', 'Able', 0)")
        Dim oSettings As clSettings = NewSettings()
        oSettings.ERSyncOn = True
        oSettings.ERInstance = clSettingsServers.InstanceNamePlaceholder
        oSettings.ERDatabase = "paldbroster"
        oSettings.SaveSettings()

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "OnStart", New Object() {New String() {}})
        Try
            Tick(oService)
            Tick(oService)
            Assert.Equal(3, CInt(Sql("paldbroster", "SELECT COUNT(*) FROM tblEmployees")))
            Assert.Equal("Baker", CStr(Sql("paldbroster", "SELECT strSurname FROM tblEmployees WHERE strEmpNumber = 'E2'")))
            Assert.True(CBool(Sql("paldbroster", "SELECT bitInactive FROM tblEmployees WHERE strEmpNumber = 'E3'")))
            Assert.Equal(New Date(2026, 6, 30), CDate(Sql("paldbroster", "SELECT dteInactiveDate FROM tblEmployees WHERE strEmpNumber = 'E3'")))

            Sql("paldbroster", "UPDATE tblCoOpts SET strEasyRosterPassword = 'wrong'")
            Dim dteFrom As Date = Date.Now.AddSeconds(-1)
            Tick(oService)
            Using oLog As New EventLog("Application")
                Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message.StartsWith("Easy Roster Settings Access Error: Login failed for user 'roster'."))
            End Using
        Finally
            Host(oService, "OnStop")
        End Try
    End Sub
End Class
