Imports NorreLio.QuataRo.Common
Imports Xunit

''' <summary>
''' TimerROE's exchange-rate update on the SQL Server stand-in, against the currency-exchange
''' stand-in that tests/run-in-loopback.sh starts with stubs/CurrencyExchange/rates.txt
''' (USD 1, ZAR 18.5, EUR 0.925, GBP 0.8).
''' </summary>
Public Class ExchangeRateTests
    <Fact>
    Public Sub Tick_RatesTheCurrenciesDueToday_LeavesTheRest_AndLogsAnUnknownCurrency()
        Dim strDay As String = Date.Today.DayOfWeek.ToString.Substring(0, 3)
        Sql("master", "CREATE DATABASE paldbrates")
        Sql("paldbrates", "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0);" &
            "CREATE TABLE tblCurrency (strCurrency nvarchar(3), bitHome bit, dteUpdateTime time, bitUpdate" & strDay & " bit);" &
            "CREATE TABLE tblCurrencyExc (strCurrency nvarchar(3), dteDate datetime, decRate decimal(18,6), decMinRate decimal(18,6), decMaxRate decimal(18,6));" &
            "INSERT INTO tblCurrency VALUES ('ZAR', 1, '00:00', 0), ('USD', 0, '00:00', 1), ('EUR', 0, '00:00', 1), ('GBP', 0, '00:00', 1), ('XXX', 0, '00:00', 1);" &
            "INSERT INTO tblCurrencyExc VALUES ('GBP', '" & Date.Today.ToString("yyyy-MM-dd") & " 00:00:00.000', 22, 21.5, 22.5)")
        NewSettings().SaveSettings()
        Dim dteFrom As Date = Date.Now.AddSeconds(-1)

        Dim oService As New NorreLio.QuataRo.QuataRo
        Host(oService, "TimerROE_Elapsed", Nothing, Nothing)

        Assert.Equal(18.5D, CDec(Sql("paldbrates", "SELECT decRate FROM tblCurrencyExc WHERE strCurrency = 'USD'")))
        Assert.Equal(18D, CDec(Sql("paldbrates", "SELECT decMinRate FROM tblCurrencyExc WHERE strCurrency = 'USD'")))
        Assert.Equal(20D, CDec(Sql("paldbrates", "SELECT decRate FROM tblCurrencyExc WHERE strCurrency = 'EUR'")))
        Assert.Equal(22D, CDec(Sql("paldbrates", "SELECT decRate FROM tblCurrencyExc WHERE strCurrency = 'GBP'")))
        Assert.Equal(0, CInt(Sql("paldbrates", "SELECT COUNT(*) FROM tblCurrencyExc WHERE strCurrency IN ('ZAR', 'XXX')")))
        Using oLog As New EventLog("Application")
            Assert.Contains(oLog.Entries.Cast(Of EventLogEntry), Function(e) e.TimeWritten >= dteFrom AndAlso e.Message.StartsWith("Error Updating Currencies:") AndAlso e.Message.Contains("XXX"))
        End Using
    End Sub
End Class
