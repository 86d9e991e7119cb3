' Client for a remote currency-exchange service. Each operation passes its arguments unchanged to
' the channel that ClientBase opens for the IProcessing contract and returns the reply. The
' constructors only decide how the endpoint is found: from configuration by default, from a named
' endpoint entry with an optional replacement address, or from an explicit binding and address.
' Each operation has a blocking form and a Task-returning form that call the same service
' operation.
Option Strict On
Option Explicit On


Namespace ObberenCurrencyExchangeService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ProcessingClient
        Inherits System.ServiceModel.ClientBase(Of NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing)
        Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing
        
        ''' <summary>
        ''' Reads the endpoint for IProcessing from application configuration, so exactly one
        ''' matching endpoint must be configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the address stored in the named endpoint entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function Test() As String Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.Test
            ' ClientBase opens the channel on the first call, and a service fault surfaces here as
            ' an exception.
            Return MyBase.Channel.Test
        End Function
        
        Public Function TestAsync() As System.Threading.Tasks.Task(Of String) Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.TestAsync
            Return MyBase.Channel.TestAsync
        End Function
        
        ''' <summary>
        ''' From and To are in brackets because To and Date are Visual Basic keywords.
        ''' </summary>
        Public Function GetExchangeRateByDate(ByVal From As String, ByVal [To] As String, ByVal [Date] As Date) As Double Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.GetExchangeRateByDate
            Return MyBase.Channel.GetExchangeRateByDate(From, [To], [Date])
        End Function
        
        Public Function GetExchangeRateByDateAsync(ByVal From As String, ByVal [To] As String, ByVal [Date] As Date) As System.Threading.Tasks.Task(Of Double) Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.GetExchangeRateByDateAsync
            ' Errors from the call appear when the returned task is awaited.
            Return MyBase.Channel.GetExchangeRateByDateAsync(From, [To], [Date])
        End Function
        
        Public Function GetExchangeRate(ByVal From As String, ByVal [To] As String) As Double Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.GetExchangeRate
            Return MyBase.Channel.GetExchangeRate(From, [To])
        End Function
        
        Public Function GetExchangeRateAsync(ByVal From As String, ByVal [To] As String) As System.Threading.Tasks.Task(Of Double) Implements NorreLio.QuataRo.ObberenCurrencyExchangeService.IProcessing.GetExchangeRateAsync
            Return MyBase.Channel.GetExchangeRateAsync(From, [To])
        End Function
    End Class
End Namespace
