' Stand-in for the e-commerce invoice endpoint (another company's ERP web server, which we cannot
' have), for the invoice sync of the service and the controller (ECommerceSync). On loopback it takes
' the POST to /AM_Process_Invoice.Am?key=…&AmUser=…&AmPw=… whose body is "Invoice=" and the invoice
' XML (xdoc: invoices, invoicelines, invoiceserialno), and answers with the reply codes the code
' reads: "1 I…" when it has taken every invoice; "-1 " for a key that is not an e-commerce key
' (ending in ECOM), "-2 " for another account, "-3 " for a wrong password, "-7 " when the post holds
' no invoice, "-8 " for XML it cannot read, and "-9 " when it already holds an invoice number, when
' it takes none of them. "-8 " and "-9 " carry an <errorinfo> block, one erroritem per error (time
' stamp, code, section, message). Each invoice it takes is kept as DOCNO.xml in its folder, with
' its lines and serial numbers. In its error codes an invoice goes by the ERP's number: the document
' number without the "N-" after its first letter (IN-0001 is I0001).
' Usage: ECommerce.exe FOLDER ACCOUNT PASSWORD [PREFIX]   (PREFIX default http://localhost:8097/)
Imports System.IO
Imports System.Net
Imports System.Text

Public Class ECommerce

    Public Shared Sub Main(ByVal args() As String)
        Dim strPrefix As String = If(args.Length > 3, args(3), "http://localhost:8097/")
        Start(strPrefix, args(0), args(1), args(2))
        Console.WriteLine("E-commerce stand-in listening on " & strPrefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Serves on the prefix until the returned listener is stopped.</summary>
    Public Shared Function Start(ByVal strPrefix As String, ByVal strFolder As String, ByVal strAccount As String, ByVal strPassword As String) As HttpListener
        Directory.CreateDirectory(strFolder)
        Dim oListener As New HttpListener
        oListener.Prefixes.Add(strPrefix)
        oListener.Start()
        Dim thServe As New Threading.Thread(Sub()
                                                Do While oListener.IsListening
                                                    Dim oContext As HttpListenerContext
                                                    Try
                                                        oContext = oListener.GetContext()
                                                    Catch ex As Exception
                                                        Exit Do
                                                    End Try
                                                    Answer(oContext, strFolder, strAccount, strPassword)
                                                Loop
                                            End Sub)
        thServe.IsBackground = True
        thServe.Start()
        Return oListener
    End Function

    Private Shared Sub Answer(ByVal oContext As HttpListenerContext, ByVal strFolder As String, ByVal strAccount As String, ByVal strPassword As String)
        Dim strReply As String
        If oContext.Request.HttpMethod <> "POST" OrElse oContext.Request.Url.AbsolutePath <> "/AM_Process_Invoice.Am" Then
            oContext.Response.StatusCode = 404
            strReply = "Not found"
        Else
            Dim strBody As String
            Using srRequest As New StreamReader(oContext.Request.InputStream, Encoding.UTF8)
                strBody = srRequest.ReadToEnd
            End Using
            strReply = Process(oContext.Request.QueryString, strBody, strFolder, strAccount, strPassword)
        End If
        Dim bytReply() As Byte = Encoding.UTF8.GetBytes(strReply)
        oContext.Response.ContentType = "text/plain; charset=utf-8"
        oContext.Response.ContentLength64 = bytReply.Length
        oContext.Response.OutputStream.Write(bytReply, 0, bytReply.Length)
        oContext.Response.Close()
    End Sub

    Private Shared Function Process(ByVal colQuery As Specialized.NameValueCollection, ByVal strBody As String, ByVal strFolder As String, ByVal strAccount As String, ByVal strPassword As String) As String
        If Not (colQuery("key") & "").EndsWith("ECOM") Then Return "-1 Invalid key"
        If colQuery("AmUser") <> strAccount Then Return "-2 Invalid account number"
        If colQuery("AmPw") <> strPassword Then Return "-3 Invalid account password"

        Dim xDoc As XElement
        Dim colInvoices As List(Of XElement)
        Try
            If Not strBody.StartsWith("Invoice=") Then Throw New FormatException("The post has no Invoice field.")
            xDoc = XDocument.Parse(strBody.Substring("Invoice=".Length)).Root
            colInvoices = xDoc.Element("invoices").Elements("invoice").ToList
            If colInvoices.Any(Function(x) x.Element("docno") Is Nothing) Then Throw New FormatException("An invoice has no docno.")
        Catch ex As Exception
            Return "-8 Invalid XML" & ErrorInfo({New String() {"", "xdoc", ex.Message}})
        End Try
        If colInvoices.Count = 0 Then Return "-7 No invoices"

        Dim colHeld As List(Of String) = colInvoices.Select(Function(x) x.Element("docno").Value).Where(Function(d) File.Exists(HeldFile(strFolder, d))).ToList
        If colHeld.Count > 0 Then
            Return "-9 Invoice already processed" & ErrorInfo(colHeld.Select(Function(d) {ErpNumber(d), "invoice", "Duplicate invoice: " & ErpNumber(d) & " has already been processed"}))
        End If

        For Each xInvoice As XElement In colInvoices
            Dim strDocNo As String = xInvoice.Element("docno").Value
            Dim xHeld As New XElement(xInvoice)
            xHeld.Add(New XElement("lines", LinesOf(xDoc, "invoicelines", strDocNo)), New XElement("serialnos", LinesOf(xDoc, "invoiceserialno", strDocNo)))
            xHeld.Save(HeldFile(strFolder, strDocNo))
        Next
        Return "1 Invoices processed: " & colInvoices.Count
    End Function

    ''' <summary>The line elements of the section that belong to the document.</summary>
    Private Shared Function LinesOf(ByVal xDoc As XElement, ByVal strSection As String, ByVal strDocNo As String) As IEnumerable(Of XElement)
        If xDoc.Element(strSection) Is Nothing Then Return Enumerable.Empty(Of XElement)
        Return xDoc.Element(strSection).Elements("line").Where(Function(l) CStr(l.Element("docno")) = strDocNo)
    End Function

    Private Shared Function HeldFile(ByVal strFolder As String, ByVal strDocNo As String) As String
        Return Path.Combine(strFolder, strDocNo & ".xml")
    End Function

    Private Shared Function ErpNumber(ByVal strDocNo As String) As String
        Return If(strDocNo.Length > 2 AndAlso strDocNo.Substring(1, 2) = "N-", strDocNo.Remove(1, 2), strDocNo)
    End Function

    ''' <summary>The errorinfo block: per error its time stamp, then code, section and message.</summary>
    Private Shared Function ErrorInfo(ByVal colErrors As IEnumerable(Of String())) As String
        Return New XElement("errorinfo", colErrors.Select(Function(e) New XElement("erroritem",
            New XElement("timestamp", Date.Now.ToString("yyyy-MM-dd HH:mm:ss")), New XElement("code", e(0)),
            New XElement("section", e(1)), New XElement("message", e(2))))).ToString(SaveOptions.DisableFormatting)
    End Function
End Class
