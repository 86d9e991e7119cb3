' Stand-in for the Acumatica ERP's SOAP endpoint (another company's server, which we cannot have):
' answers the operations the service's proxy (003 AcumaticaWebReference.Screen) sends for the
' customer sync, Login, Logout, GI009999GetSchema and GI009999Export, as SOAP 1.1 document/literal
' in the proxy's namespace, on loopback. The inquiry's rows come from a customers file it is given
' (tab-separated lines, the first naming the fields): the schema lists those fields, and the export
' answers the columns the request's commands name, for the rows its filters select. Only the login
' given on its command line is accepted, and only with the session cookie that login sets; anything
' else is answered with a SOAP fault.
' Usage: Acumatica.exe CUSTOMERS-FILE USER PASSWORD [PREFIX]   (PREFIX default http://localhost:8096/)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Public Class Acumatica
    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly Generic As XNamespace = "http://www.acumatica.com/generic/"
    Private Const SessionCookie As String = "StandInSession"

    Public Shared Sub Main(ByVal args() As String)
        Dim strPrefix As String = If(args.Length > 3, args(3), "http://localhost:8096/")
        Start(strPrefix, args(0), args(1), args(2))
        Console.WriteLine("ERP stand-in listening on " & strPrefix)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Serves on the prefix until the returned listener is stopped.</summary>
    Public Shared Function Start(ByVal strPrefix As String, ByVal strCustomers As String, ByVal strUser As String, ByVal strPassword As String) As HttpListener
        Dim oListener As New HttpListener
        oListener.Prefixes.Add(strPrefix)
        oListener.Start()
        Dim colSessions As New HashSet(Of String)
        Dim thServe As New Threading.Thread(Sub()
                                                Do While oListener.IsListening
                                                    Dim oContext As HttpListenerContext
                                                    Try
                                                        oContext = oListener.GetContext()
                                                    Catch ex As Exception
                                                        Exit Do
                                                    End Try
                                                    Answer(oContext, strCustomers, strUser, strPassword, colSessions)
                                                Loop
                                            End Sub)
        thServe.IsBackground = True
        thServe.Start()
        Return oListener
    End Function

    Private Shared Sub Answer(ByVal oContext As HttpListenerContext, ByVal strCustomers As String, ByVal strUser As String, ByVal strPassword As String, ByVal colSessions As HashSet(Of String))
        Dim strReply As String
        Dim intStatus As Integer = 200
        Dim strSession As String = If(oContext.Request.Cookies(SessionCookie) Is Nothing, "", oContext.Request.Cookies(SessionCookie).Value)
        Try
            Dim xCall As XElement
            Using srRequest As New StreamReader(oContext.Request.InputStream)
                xCall = XDocument.Parse(srRequest.ReadToEnd).Root.Element(Soap + "Body").Elements.First
            End Using
            Dim xResult As XElement = Nothing
            Select Case xCall.Name.LocalName
                Case "Login"
                    If Child(xCall, "name") <> strUser OrElse Child(xCall, "password") <> strPassword Then Throw New ArgumentException("Invalid credentials. Please try again.")
                    strSession = Guid.NewGuid.ToString
                    colSessions.Add(strSession)
                    oContext.Response.SetCookie(New Cookie(SessionCookie, strSession, "/"))
                    xResult = New XElement(Generic + "LoginResult", New XElement(Generic + "Code", "OK"), New XElement(Generic + "Session", strSession))
                Case "Logout"
                    colSessions.Remove(strSession)
                Case "GI009999GetSchema", "GI009999Export"
                    If Not colSessions.Contains(strSession) Then Throw New ArgumentException("You are not logged in.")
                    Dim astrRows()() As String = File.ReadAllLines(strCustomers).Where(Function(l) l.Trim <> "").Select(Function(l) l.Split(vbTab(0))).ToArray
                    If xCall.Name.LocalName = "GI009999GetSchema" Then
                        xResult = New XElement(Generic + "GetSchemaResult", New XElement(Generic + "Result",
                            astrRows(0).Select(Function(f) New XElement(Generic + f, New XElement(Generic + "FieldName", f), New XElement(Generic + "ObjectName", "Result")))))
                    Else
                        xResult = New XElement(Generic + "ExportResult",
                            Export(xCall, astrRows).Select(Function(r) New XElement(Generic + "ArrayOfString", r.Select(Function(v) New XElement(Generic + "string", v)))))
                    End If
                Case Else
                    Throw New ArgumentException("The operation " & xCall.Name.LocalName & " is not known.")
            End Select
            strReply = Envelope(New XElement(Generic + (xCall.Name.LocalName & "Response"), xResult))
        Catch ex As Exception
            intStatus = 500
            strReply = Envelope(New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message)))
        End Try
        Dim bytReply() As Byte = Encoding.UTF8.GetBytes(strReply)
        oContext.Response.StatusCode = intStatus
        oContext.Response.ContentType = "text/xml; charset=utf-8"
        oContext.Response.ContentLength64 = bytReply.Length
        oContext.Response.OutputStream.Write(bytReply, 0, bytReply.Length)
        oContext.Response.Close()
    End Sub

    ''' <summary>
    ''' The columns the commands name (by FieldName, in their order) of the rows every filter selects
    ''' (its Field's column Equals its Value), headed by those names when includeHeaders is true;
    ''' a topCount above 0 limits the rows.
    ''' </summary>
    Private Shared Function Export(ByVal xCall As XElement, ByVal astrRows()() As String) As List(Of String())
        Dim intColumns() As Integer = Children(xCall, "commands").Select(Function(c) Column(astrRows(0), Child(c, "FieldName"))).ToArray
        Dim colRows As List(Of String()) = astrRows.Skip(1).ToList
        For Each xFilter As XElement In Children(xCall, "filters")
            Dim intColumn As Integer = Column(astrRows(0), Child(Element(xFilter, "Field"), "FieldName"))
            Dim strValue As String = Child(xFilter, "Value")
            If Child(xFilter, "Condition") <> "Equals" Then Throw New ArgumentException("The condition " & Child(xFilter, "Condition") & " is not supported.")
            colRows = colRows.Where(Function(r) String.Equals(r(intColumn), strValue, StringComparison.OrdinalIgnoreCase)).ToList
        Next
        Dim intTop As Integer = CInt(Child(xCall, "topCount"))
        If intTop > 0 Then colRows = colRows.Take(intTop).ToList
        Dim colAnswer As List(Of String()) = colRows.Select(Function(r) intColumns.Select(Function(i) r(i)).ToArray).ToList
        If Child(xCall, "includeHeaders") = "true" Then colAnswer.Insert(0, intColumns.Select(Function(i) astrRows(0)(i)).ToArray)
        Return colAnswer
    End Function

    Private Shared Function Column(ByVal astrHeader() As String, ByVal strField As String) As Integer
        Dim intColumn As Integer = Array.FindIndex(astrHeader, Function(h) String.Equals(h, strField, StringComparison.OrdinalIgnoreCase))
        If intColumn < 0 Then Throw New ArgumentException("The field " & strField & " is not in the inquiry.")
        Return intColumn
    End Function

    Private Shared Function Element(ByVal xParent As XElement, ByVal strName As String) As XElement
        Return xParent.Elements.FirstOrDefault(Function(x) x.Name.LocalName = strName)
    End Function

    ''' <summary>The text of the child element named strName, Nothing when there is none.</summary>
    Private Shared Function Child(ByVal xParent As XElement, ByVal strName As String) As String
        Dim xChild As XElement = Element(xParent, strName)
        Return If(xChild Is Nothing, Nothing, xChild.Value)
    End Function

    ''' <summary>The elements inside the child element named strName (none when there is none).</summary>
    Private Shared Function Children(ByVal xParent As XElement, ByVal strName As String) As IEnumerable(Of XElement)
        Dim xChild As XElement = Element(xParent, strName)
        Return If(xChild Is Nothing, Enumerable.Empty(Of XElement), xChild.Elements)
    End Function

    Private Shared Function Envelope(ByVal xBody As XElement) As String
        Return New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", xBody)).ToString
    End Function
End Class
