' Stand-in for the Windows Service Control Manager (a host we lack here): the ServiceController the
' controller is built against instead of Mono's, whose ServiceController does not work on Linux.
' It has only the members the controller calls, and asks the service host (ServiceHost.vb) over
' loopback for the real state of the service and to start, stop or send it a command.
Imports System.IO
Imports System.Net.Sockets

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Inherits ComponentModel.Component

        ''' <summary>
        ''' The host's port on 127.0.0.1 (SERVICE_HOST_PORT, default 47001).
        ''' </summary>
        Friend Shared ReadOnly Property HostPort() As Integer
            Get
                Return If(Environment.GetEnvironmentVariable("SERVICE_HOST_PORT"), "47001")
            End Get
        End Property

        Private m_Status As ServiceControllerStatus
        Private m_blnRead As Boolean = False

        Public Property MachineName As String = "."
        Public Property ServiceName As String = ""

        ''' <summary>
        ''' The state as last read; read now when not read since the last Refresh.
        ''' </summary>
        Public ReadOnly Property Status() As ServiceControllerStatus
            Get
                If Not m_blnRead Then
                    m_Status = CType([Enum].Parse(GetType(ServiceControllerStatus), Ask("STATUS")), ServiceControllerStatus)
                    m_blnRead = True
                End If
                Return m_Status
            End Get
        End Property

        Public Sub Refresh()
            m_blnRead = False
        End Sub

        Public Sub Start()
            Ask("START")
        End Sub

        Public Sub [Stop]()
            Ask("STOP")
        End Sub

        Public Sub ExecuteCommand(ByVal command As Integer)
            Ask("COMMAND " & command)
        End Sub

        ''' <summary>
        ''' One request line, one answer line; "ERROR text" comes back as InvalidOperationException,
        ''' as does a host that cannot be reached.
        ''' </summary>
        Private Function Ask(ByVal strRequest As String) As String
            Dim strAnswer As String
            Try
                Using oClient As New TcpClient("127.0.0.1", HostPort), srAnswer As New StreamReader(oClient.GetStream()), swRequest As New StreamWriter(oClient.GetStream())
                    swRequest.WriteLine(strRequest & " " & ServiceName)
                    swRequest.Flush()
                    strAnswer = srAnswer.ReadLine()
                End Using
            Catch ex As SocketException
                Throw New InvalidOperationException("Cannot open " & ServiceName & " service on computer '" & MachineName & "'.", ex)
            End Try
            If strAnswer Is Nothing OrElse strAnswer.StartsWith("ERROR") Then Throw New InvalidOperationException(If(strAnswer, "No answer from the service host.").Replace("ERROR ", ""))
            Return strAnswer
        End Function
    End Class
End Namespace
