' Stand-in for the currency-exchange service (another company's server, which we cannot have): the
' IProcessing operations the service's WCF client calls (Test, GetExchangeRate,
' GetExchangeRateByDate) over basicHttpBinding, i.e. SOAP 1.1 over HTTP, on loopback. Rates come
' from a table it is given: units of each currency per one unit of a common currency; a cross rate
' is computed through it, and an unknown currency is answered with a SOAP fault.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Public Class CurrencyExchange
    Private Const Contract As String = "http://tempuri.org/"
    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    ''' <summary>
    ''' Usage: CurrencyExchange RATESFILE [PREFIX]. RATESFILE has "CUR rate" lines (e.g. "USD 1",
    ''' "ZAR 18.5"); PREFIX defaults to the address in the service's app.config.
    ''' </summary>
    Public Shared Sub Main(ByVal args() As String)
        Dim dicRates As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        For Each strLine As String In File.ReadAllLines(args(0))
            Dim strParts() As String = strLine.Split(New Char() {" "c, vbTab(0), "="c}, StringSplitOptions.RemoveEmptyEntries)
            If strParts.Length = 2 Then dicRates(strParts(0)) = Decimal.Parse(strParts(1), Globalization.CultureInfo.InvariantCulture)
        Next
        Dim strPrefix As String = If(args.Length > 1, args(1), "http://localhost:8733/ObberenCurrencyExchangeService/")
        Start(strPrefix, dicRates)
        Console.WriteLine("Currency exchange stand-in listening on " & strPrefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Shared Function Start(ByVal strPrefix As String, ByVal dicRates As Dictionary(Of String, Decimal)) As HttpListener
        Dim oListener As New HttpListener
        oListener.Prefixes.Add(strPrefix)
        oListener.Start()
        Dim thServe As New Threading.Thread(Sub()
                                                Do While oListener.IsListening
                                                    Dim oContext As HttpListenerContext
                                                    Try
                                                        oContext = oListener.GetContext()
                                                    Catch ex As HttpListenerException
                                                        Exit Do
                                                    End Try
                                                    Answer(oContext, dicRates)
                                                Loop
                                            End Sub)
        thServe.IsBackground = True
        thServe.Start()
        Return oListener
    End Function

    Private Shared Sub Answer(ByVal oContext As HttpListenerContext, ByVal dicRates As Dictionary(Of String, Decimal))
        Dim xBody As XElement
        Dim strReply As String
        Dim intStatus As Integer = 200
        Try
            Using srRequest As New StreamReader(oContext.Request.InputStream)
                xBody = XDocument.Parse(srRequest.ReadToEnd).Root.Element(Soap + "Body").Elements.First
            End Using
            Dim strOperation As String = xBody.Name.LocalName
            Dim objResult As Object
            Select Case strOperation
                Case "Test"
                    objResult = "OK"
                Case "GetExchangeRate", "GetExchangeRateByDate"
                    objResult = CrossRate(dicRates, xBody.Elements.First(Function(x) x.Name.LocalName = "From").Value, xBody.Elements.First(Function(x) x.Name.LocalName = "To").Value)
                Case Else
                    Throw New ArgumentException("The operation " & strOperation & " is not known.")
            End Select
            Dim xResult As New XElement(XName.Get(strOperation & "Result", Contract), If(TypeOf objResult Is Decimal, CDec(objResult).ToString(Globalization.CultureInfo.InvariantCulture), objResult))
            strReply = New XElement(Soap + "Envelope", New XElement(Soap + "Body", New XElement(XName.Get(strOperation & "Response", Contract), xResult))).ToString
        Catch ex As Exception
            intStatus = 500
            strReply = New XElement(Soap + "Envelope", New XElement(Soap + "Body", New XElement(Soap + "Fault", New XElement("faultcode", "s:Client"), New XElement("faultstring", ex.Message)))).ToString
        End Try
        Dim bytReply() As Byte = Encoding.UTF8.GetBytes(strReply)
        oContext.Response.StatusCode = intStatus
        oContext.Response.ContentType = "text/xml; charset=utf-8"
        oContext.Response.ContentLength64 = bytReply.Length
        oContext.Response.OutputStream.Write(bytReply, 0, bytReply.Length)
        oContext.Response.Close()
    End Sub

    ''' <summary>
    ''' Units of To for one From: with USD 1 and ZAR 18.5 in the table, USD to ZAR gives 18.5.
    ''' </summary>
    Private Shared Function CrossRate(ByVal dicRates As Dictionary(Of String, Decimal), ByVal strFrom As String, ByVal strTo As String) As Decimal
        For Each strCurrency As String In {strFrom, strTo}
            If strCurrency Is Nothing OrElse Not dicRates.ContainsKey(strCurrency) Then Throw New ArgumentException("Unknown currency: " & strCurrency)
        Next
        Return Math.Round(dicRates(strTo) / dicRates(strFrom), 6)
    End Function
End Class
