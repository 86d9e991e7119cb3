Imports Xunit
Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("NorreLio.Tests.TestOrder", "NorreLio.Tests")>

''' <summary>
''' Runs the exchange-rate test before the others. Under Mono the first SOAP client call
''' (SoapHttpClientProtocol: the updater's and the ERP sync's proxies) in the tests' AppDomain puts
''' System.Web's configuration system in place, which no longer reads the tests' App.config, so a WCF
''' client made after it finds no endpoint ("Client endpoint configuration '*' was not found in 0
''' endpoints"). The order xunit picks otherwise varies from run to run.
''' </summary>
Public Class TestOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal colCollections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return colCollections.OrderBy(Function(c) If(c.DisplayName.EndsWith(".ExchangeRateTests"), 0, 1))
    End Function
End Class
