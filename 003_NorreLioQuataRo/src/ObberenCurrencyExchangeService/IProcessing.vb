Option Strict On
Option Explicit On

Namespace ObberenCurrencyExchangeService

    ''' <summary>
    ''' The exchange-rate service's contract, as ProcessingClient calls it. The endpoint comes from
    ''' the client section of the service's app.config.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ObberenCurrencyExchangeService.IProcessing")>
    Public Interface IProcessing

        ''' <summary>
        ''' Each synchronous operation and its Async twin carry the same Action and ReplyAction, so
        ''' both send the same request message and expect the same reply. Callers can switch between
        ''' the two forms without any change on the service side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/Test", ReplyAction:="http://tempuri.org/IProcessing/TestResponse")>
        Function Test() As String

        ''' <summary>
        ''' The Task-returning form of Test; its string is available once the task completes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/Test", ReplyAction:="http://tempuri.org/IProcessing/TestResponse")>
        Function TestAsync() As System.Threading.Tasks.Task(Of String)

        ''' <summary>
        ''' The two currency arguments go as strings and the date as a Date. The rate comes back as
        ''' a Double, so any decimal rounding is left to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/GetExchangeRateByDate", ReplyAction:="http://tempuri.org/IProcessing/GetExchangeRateByDateResponse")>
        Function GetExchangeRateByDate(ByVal From As String, ByVal [To] As String, ByVal [Date] As Date) As Double

        ''' <summary>
        ''' Sends the same message as GetExchangeRateByDate and yields its Double through a Task.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/GetExchangeRateByDate", ReplyAction:="http://tempuri.org/IProcessing/GetExchangeRateByDateResponse")>
        Function GetExchangeRateByDateAsync(ByVal From As String, ByVal [To] As String, ByVal [Date] As Date) As System.Threading.Tasks.Task(Of Double)

        ''' <summary>
        ''' Unlike GetExchangeRateByDate, this takes no date argument. Its distinct Action lets the
        ''' service tell the two requests apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/GetExchangeRate", ReplyAction:="http://tempuri.org/IProcessing/GetExchangeRateResponse")>
        Function GetExchangeRate(ByVal From As String, ByVal [To] As String) As Double

        ''' <summary>
        ''' The Task-returning twin of GetExchangeRate, sharing its Action and ReplyAction.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IProcessing/GetExchangeRate", ReplyAction:="http://tempuri.org/IProcessing/GetExchangeRateResponse")>
        Function GetExchangeRateAsync(ByVal From As String, ByVal [To] As String) As System.Threading.Tasks.Task(Of Double)
    End Interface
End Namespace
