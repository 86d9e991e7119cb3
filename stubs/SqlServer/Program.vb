' Stand-in for SQL Server (a host we lack here): starts the TDS listeners of stubs/SqlServer and the
' UDP 1434 browser answer for named instances. The SQL itself runs on SQLite (SqlEngine.vb).
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    ''' <summary>
    ''' Usage: SqlServerStandIn DATAFOLDER [PORT] [INSTANCE=PORT ...]
    ''' The default instance keeps its databases (*.mdf SQLite files), master.mdf and the logins file
    ''' in DATAFOLDER; a named instance in DATAFOLDER/INSTANCE. The logins file holds name=password
    ''' lines. Everything listens on 127.0.0.1 only.
    ''' </summary>
    Sub Main(ByVal args() As String)
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: SqlServerStandIn DATAFOLDER [PORT] [INSTANCE=PORT ...]")
            Environment.Exit(2)
        End If
        Dim strRoot As String = IO.Path.GetFullPath(args(0))
        Dim intPort As Integer = If(args.Length > 1 AndAlso Not args(1).Contains("="), CInt(args(1)), 1433)
        Dim dicInstances As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        StartListener("", intPort, strRoot)
        For Each strArg As String In args.Skip(1)
            If strArg.Contains("=") Then
                Dim strParts() As String = strArg.Split("="c)
                dicInstances(strParts(0)) = CInt(strParts(1))
                StartListener(strParts(0), CInt(strParts(1)), IO.Path.Combine(strRoot, strParts(0)))
            End If
        Next
        StartBrowser(dicInstances)
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & intPort & If(dicInstances.Count > 0, " and " & String.Join(", ", dicInstances.Select(Function(p) p.Key & ":" & p.Value)), ""))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub StartListener(ByVal strInstance As String, ByVal intPort As Integer, ByVal strFolder As String)
        Dim oServer As New SqlEngine(strFolder)
        Dim oListener As New TcpListener(IPAddress.Loopback, intPort)
        oListener.Start()
        Dim thAccept As New Thread(Sub()
                                       Do
                                           Dim oClient As TcpClient = oListener.AcceptTcpClient()
                                           Dim thSession As New Thread(Sub() Call New TdsSession(oClient, oServer).Run())
                                           thSession.IsBackground = True
                                           thSession.Start()
                                       Loop
                                   End Sub)
        thAccept.IsBackground = True
        thAccept.Start()
    End Sub

    ''' <summary>
    ''' Answers the browser request (CLNT_UCAST_INST, 0x04 + instance name) with the instance's port.
    ''' </summary>
    Private Sub StartBrowser(ByVal dicInstances As Dictionary(Of String, Integer))
        Dim oUdp As UdpClient
        Try
            oUdp = New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
        Catch ex As SocketException
            Console.Error.WriteLine("browser port 1434 not available: " & ex.Message)
            Exit Sub
        End Try
        Dim thBrowser As New Thread(Sub()
                                        Do
                                            Dim epFrom As New IPEndPoint(IPAddress.Any, 0)
                                            Dim bytRequest() As Byte = oUdp.Receive(epFrom)
                                            If bytRequest.Length < 1 Then Continue Do
                                            Dim strAnswer As New StringBuilder
                                            ' Any first byte other than 0x04 gets the list of all
                                            ' named instances, 0x0F included, which the SQL Server
                                            ' Browser answers with the dedicated admin port
                                            ' instead.
                                            Dim strAsked As String = If(bytRequest(0) = 4, Encoding.ASCII.GetString(bytRequest, 1, bytRequest.Length - 1).TrimEnd(ChrW(0)), Nothing)
                                            ' The default instance is never listed, while the SQL
                                            ' Server Browser also lists it as MSSQLSERVER.
                                            For Each pInstance In dicInstances
                                                If strAsked Is Nothing OrElse String.Equals(strAsked, pInstance.Key, StringComparison.OrdinalIgnoreCase) Then
                                                    ' The version is fixed here, while the SQL Server
                                                    ' Browser reports each instance's own.
                                                    strAnswer.Append("ServerName;" & Environment.MachineName & ";InstanceName;" & pInstance.Key & ";IsClustered;No;Version;15.0.2000.5;tcp;" & pInstance.Value & ";;")
                                                End If
                                            Next
                                            If strAnswer.Length = 0 Then Continue Do
                                            Dim bytText() As Byte = Encoding.ASCII.GetBytes(strAnswer.ToString)
                                            Dim bytReply(bytText.Length + 2) As Byte
                                            bytReply(0) = 5
                                            bytReply(1) = CByte(bytText.Length And &HFF)
                                            bytReply(2) = CByte(bytText.Length >> 8)
                                            Array.Copy(bytText, 0, bytReply, 3, bytText.Length)
                                            oUdp.Send(bytReply, bytReply.Length, epFrom)
                                        Loop
                                    End Sub)
        thBrowser.IsBackground = True
        thBrowser.Start()
    End Sub
End Module
