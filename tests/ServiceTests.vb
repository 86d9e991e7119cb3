Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' The service started and stopped as its host does (OnStart/OnStop), with its event-log entries
''' read back from the local event log the test run points MONO_EVENTLOG_TYPE at.
''' </summary>
Public Class ServiceTests

    Private Shared Function EntriesSince(ByVal dteFrom As Date) As List(Of EventLogEntry)
        Dim lstEntries As New List(Of EventLogEntry)
        Using oLog As New EventLog("Application")
            For Each oEntry As EventLogEntry In oLog.Entries
                If oEntry.Source = "PalladSERV" AndAlso oEntry.TimeWritten >= dteFrom Then lstEntries.Add(oEntry)
            Next
        End Using
        Return lstEntries
    End Function

    <Fact>
    Public Sub Service_StartsTakesACommandAndStops_LoggingAsTheCodeSays()
        ' Settings with no server: setup is not complete, so no database is reached.
        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.SaveSettings()

        Dim dteFrom As Date = Date.Now.AddSeconds(-1)
        Dim oService As New NorreLio.QuataRo.QuataRo
        Assert.Equal("PalladSERV", oService.ServiceName)
        Host(oService, "OnStart", New Object() {New String() {}})
        Host(oService, "OnCustomCommand", 222)
        Host(oService, "OnStop")

        Dim lstMessages As List(Of String) = EntriesSince(dteFrom).ConvertAll(Function(e) e.Message)
        Assert.DoesNotContain(lstMessages, Function(m) m.StartsWith("On Start Error") OrElse m.StartsWith("On Stop Error"))
        Assert.Contains("QuataRo Sent a Backup Now (Local) Command. Processing...", lstMessages)
        Assert.Contains(lstMessages, Function(m) m.Contains("Server Settings have not been setup properly."))
    End Sub
End Class
