' Stand-in for the Windows Service Control Manager (a host we lack here): runs a service exe's
' ServiceBase as the manager would (OnStart, OnStop, OnCustomCommand), in an AppDomain with the
' service's own .config, and takes START / STOP / STATUS / COMMAND n requests from the controller's
' ServiceController over loopback (127.0.0.1:SERVICE_HOST_PORT, default 47001).
' Usage: ServiceControl.exe SERVICE.exe [--start]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

Namespace ServiceControlStandIn

    Public Class ServiceHost
        Public Shared Sub Main(ByVal args() As String)
            Dim strExe As String = Path.GetFullPath(args(0))
            Dim oSetup As New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(strExe), .ConfigurationFile = strExe & ".config"}
            Dim oDomain As AppDomain = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(strExe), Nothing, oSetup)
            Dim oRunner As ServiceRunner = CType(oDomain.CreateInstanceFromAndUnwrap(GetType(ServiceRunner).Assembly.Location, GetType(ServiceRunner).FullName), ServiceRunner)
            oRunner.Load(strExe)
            If args.Contains("--start") Then Console.WriteLine(oRunner.Request("START"))
            Dim oListener As New TcpListener(IPAddress.Loopback, System.ServiceProcess.ServiceController.HostPort)
            oListener.Start()
            Console.WriteLine("Service host for " & oRunner.ServiceName & " listening on 127.0.0.1:" & System.ServiceProcess.ServiceController.HostPort)
            AddHandler Console.CancelKeyPress, Sub(sender, e)
                                                  oRunner.Request("STOP")
                                              End Sub
            Do
                Using oClient As TcpClient = oListener.AcceptTcpClient(), srRequest As New StreamReader(oClient.GetStream()), swAnswer As New StreamWriter(oClient.GetStream())
                    Dim strRequest As String = srRequest.ReadLine()
                    Dim strParts() As String = If(strRequest, "").Split(" "c)
                    Dim strName As String = strParts.Last
                    If Not String.Equals(strName, oRunner.ServiceName, StringComparison.OrdinalIgnoreCase) Then
                        swAnswer.WriteLine("ERROR Service " & strName & " was not found on computer '" & Environment.MachineName & "'.")
                    Else
                        swAnswer.WriteLine(oRunner.Request(String.Join(" ", strParts.Take(strParts.Length - 1))))
                    End If
                End Using
            Loop
        End Sub
    End Class

    ''' <summary>
    ''' Lives in the service's AppDomain and calls its ServiceBase as the manager does. A command
    ''' runs on its own thread, as the manager delivers it, so the controller is answered at once.
    ''' </summary>
    Public Class ServiceRunner
        Inherits MarshalByRefObject

        Private m_Service As Object
        Private m_Status As String = "Stopped"

        Public Sub Load(ByVal strExe As String)
            Dim oType As Type = Assembly.LoadFrom(strExe).GetTypes().First(Function(t) Not t.IsAbstract AndAlso t.BaseType IsNot Nothing AndAlso t.BaseType.FullName = "System.ServiceProcess.ServiceBase")
            m_Service = Activator.CreateInstance(oType)
        End Sub

        Public ReadOnly Property ServiceName() As String
            Get
                Return CStr(m_Service.GetType().GetProperty("ServiceName").GetValue(m_Service))
            End Get
        End Property

        Public Function Request(ByVal strRequest As String) As String
            ' While OnStart or OnStop runs, a STATUS request waits on this lock, so it never reads
            ' StartPending or StopPending, which the Windows manager reports meanwhile.
            SyncLock Me
                Try
                    Select Case True
                        Case strRequest = "STATUS"
                        Case strRequest = "START"
                            If m_Status <> "Stopped" Then Return "ERROR An instance of the service is already running."
                            m_Status = "StartPending"
                            Invoke("OnStart", New Object() {New String() {}})
                            m_Status = "Running"
                        Case strRequest = "STOP"
                            If m_Status <> "Running" Then Return "ERROR The service has not been started."
                            m_Status = "StopPending"
                            Invoke("OnStop")
                            m_Status = "Stopped"
                        Case strRequest.StartsWith("COMMAND ")
                            If m_Status <> "Running" Then Return "ERROR The service has not been started."
                            ' Any integer is passed on as a command here, while the Windows
                            ' manager accepts only custom codes 128 to 255.
                            Dim intCommand As Integer = CInt(strRequest.Substring(8))
                            Dim thCommand As New Threading.Thread(Sub() Invoke("OnCustomCommand", intCommand))
                            thCommand.Start()
                        Case Else
                            Return "ERROR Unknown request " & strRequest
                    End Select
                    Return m_Status
                Catch ex As TargetInvocationException
                    ' When OnStart throws, the state stays StartPending, so later START and STOP
                    ' requests are refused; the Windows manager would show the service as stopped.
                    Return "ERROR " & ex.InnerException.Message
                End Try
            End SyncLock
        End Function

        Private Sub Invoke(ByVal strMethod As String, ParamArray args() As Object)
            m_Service.GetType().GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m_Service, args)
        End Sub

        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function
    End Class
End Namespace
