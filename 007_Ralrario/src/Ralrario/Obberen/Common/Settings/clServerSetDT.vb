Namespace Ralrario.Obberen.Common.Settings
Public Class clServerSetDT
    Public ServerName As String = ""
    Public ServerLocation As String = ""
    Public UserName As String = ""
    Public Password As String = ""
    Public Port As Integer = 1433
    ''' <summary>
    ''' Gives empty text for port 1433; any other port gives a comma and the number, so 1500 gives
    ''' ",1500".
    ''' </summary>
    Public ReadOnly Property PortString() As String
        Get
            If StrComp(Port, "1433") = 0 Then
                Return ""
            Else
                Return "," & Port
            End If
        End Get
    End Property
    Public ActiveServer As Boolean = False
    Public VPNMode As Boolean = False
End Class
End Namespace
