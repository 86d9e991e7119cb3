' Stand-in for the maker's update service and download site, which cannot be had here: answers the
' SOAP update check (UpdatesCheck, UpdatesCheck2023) with the newest release of the product from a
' release list, and serves the files of a downloads folder with a Content-Length. It ignores the
' uid hashes and has no licence or activation operations.
' Usage: UpdateServer.exe RELEASES.xml DOWNLOADS-FOLDER PREFIX [PREFIX...]
'   e.g. http://127.0.0.1:8095/ for the service and http://updates.example:80/ for the downloads.
Imports System.IO
Imports System.Net
Imports System.Xml.Linq

Public Module UpdateServer
    Private ReadOnly nsSoap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly nsService As XNamespace = "http://web.updates.example/"
    Private ReadOnly nsUpdate As XNamespace = "http://service.example/"

    Public Sub Main(ByVal args() As String)
        Start(args(0), args(1), args.Skip(2).ToArray())
        Console.WriteLine("Update service stand-in listening on " & String.Join(" ", args.Skip(2)))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Serves on the prefixes until the returned listener is stopped.</summary>
    Public Function Start(ByVal strReleases As String, ByVal strDownloads As String, ByVal ParamArray astrPrefixes() As String) As HttpListener
        Dim oListener As New HttpListener
        For Each strPrefix As String In astrPrefixes
            oListener.Prefixes.Add(strPrefix)
        Next
        oListener.Start()
        Dim thrServe As New Threading.Thread(Sub() Serve(oListener, strReleases, strDownloads)) With {.IsBackground = True}
        thrServe.Start()
        Return oListener
    End Function

    Private Sub Serve(ByVal oListener As HttpListener, ByVal strReleases As String, ByVal strDownloads As String)
        Do
            Dim oContext As HttpListenerContext
            Try
                oContext = oListener.GetContext()
            Catch ex As Exception
                Exit Sub ' stopped
            End Try
            Try
                Dim oResponse As HttpListenerResponse = oContext.Response
                If oContext.Request.HttpMethod = "POST" Then
                    Dim abytAnswer() As Byte = Text.Encoding.UTF8.GetBytes(CheckUpdates(XDocument.Load(oContext.Request.InputStream), strReleases).ToString())
                    oResponse.ContentType = "text/xml; charset=utf-8"
                    oResponse.ContentLength64 = abytAnswer.Length
                    oResponse.OutputStream.Write(abytAnswer, 0, abytAnswer.Length)
                Else
                    Dim strFile As String = Path.Combine(strDownloads, Path.GetFileName(oContext.Request.Url.AbsolutePath))
                    If File.Exists(strFile) Then
                        Using stmFile As FileStream = File.OpenRead(strFile)
                            oResponse.ContentType = "application/octet-stream"
                            oResponse.ContentLength64 = stmFile.Length
                            stmFile.CopyTo(oResponse.OutputStream)
                        End Using
                    Else
                        oResponse.StatusCode = 404
                    End If
                End If
                oResponse.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message) ' e.g. the updater cancelled a download
            End Try
        Loop
    End Sub

    ''' <summary>The update check: the newest release (by Build) of the asked release year and product,
    ''' offered when it is newer than the caller's build. Release elements carry the clUpdate fields.</summary>
    Private Function CheckUpdates(ByVal xRequest As XDocument, ByVal strReleases As String) As XDocument
        Dim xCall As XElement = xRequest.Root.Element(nsSoap + "Body").Elements().First()
        Dim xNewest As XElement = (From xRelease In XDocument.Load(strReleases).Root.Elements("Release")
                                   Where xRelease.Element("YearRelease").Value = xCall.Element(nsService + "YearRelease").Value _
                                     AndAlso xRelease.Element("Product").Value = xCall.Element(nsService + "Product").Value
                                   Order By CInt(xRelease.Element("Build").Value) Descending).FirstOrDefault()
        Dim blnNewer As Boolean = xNewest IsNot Nothing AndAlso CInt(xNewest.Element("Build").Value) > CInt(xCall.Element(nsService + "BuildOn").Value)
        Dim xResult As New XElement(nsService + (xCall.Name.LocalName & "Result"), New XElement(nsUpdate + "UpdateAvailable", If(blnNewer, "true", "false")))
        If blnNewer Then
            For Each xField As XElement In xNewest.Elements().Where(Function(x) x.Name <> "YearRelease" AndAlso x.Name <> "Product")
                xResult.Add(New XElement(nsUpdate + xField.Name.LocalName,
                    If(xField.Name = "VersionHistory", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(xField.Value)), xField.Value)))
            Next
        End If
        Return New XDocument(New XElement(nsSoap + "Envelope", New XElement(nsSoap + "Body",
            New XElement(nsService + (xCall.Name.LocalName & "Response"), xResult))))
    End Function
End Module
