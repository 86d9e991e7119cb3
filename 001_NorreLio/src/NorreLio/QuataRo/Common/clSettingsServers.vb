' Holds the settings for reaching a SQL Server on the local machine (instance name, port and SQL
' login) and turns them into connection strings. The InstanceName setter folds the GUI placeholder
' into an empty string, so every other member treats empty as the default instance; the formatted
' properties map empty back to a display label or a file-system label. Each Return...ConnectString
' function picks one of four Server forms, based on whether an instance name is set and whether
' the port differs from 1433. ReturnConnectString always targets Master, while the other three
' take the database name as a parameter.
Namespace NorreLio.QuataRo.Common
Public Class clSettingsServers
    ''' <summary>
    ''' Empty means the default instance; the setter below keeps the GUI placeholder from ever being
    ''' stored here.
    ''' </summary>
    Private m_InstanceName As String = ""
    ''' <summary>
    ''' 1433 is the standard SQL Server port; any other value makes every connect string append
    ''' ",port" to the server name.
    ''' </summary>
    Public PortNumber As Integer = 1433
    Public UserName As String = ""
    Public Password As String = ""
    Public Const InstanceNamePlaceholder As String = "<Default Instance>"        'For GUI only
    ''' <summary>
    ''' This differs from the GUI form only by dropping the angle brackets, which Windows does not
    ''' allow in file names.
    ''' </summary>
    Public Const InstanceNamePlaceholderFS As String = "Default Instance"        'File System

    Public Property InstanceName() As String
        Get
            Return m_InstanceName
        End Get
        Set(ByVal Value As String)
            ' CompareMethod.Text ignores case, so "<default instance>" is also cleared; feeding
            ' InstanceNameFormatted back into the setter therefore yields "" again.
            If StrComp(Value, InstanceNamePlaceholder, CompareMethod.Text) = 0 Then
                m_InstanceName = ""
            Else
                m_InstanceName = Value
            End If
        End Set
    End Property

    Public ReadOnly Property InstanceNameFormatted() As String
        Get
            ' Example: "" gives "<Default Instance>", while "INST1" is returned unchanged.
            If Len(InstanceName) = 0 Then
                InstanceNameFormatted = InstanceNamePlaceholder
            Else
                InstanceNameFormatted = InstanceName
            End If
        End Get
    End Property

    Public ReadOnly Property InstanceNameFormattedFileSystem() As String
        Get
            ' Same mapping as InstanceNameFormatted, but using the bracket-free label so the
            ' result can be part of a path.
            If Len(InstanceName) = 0 Then
                InstanceNameFormattedFileSystem = InstanceNamePlaceholderFS
            Else
                InstanceNameFormattedFileSystem = InstanceName
            End If
        End Get
    End Property

    Public ReadOnly Property IsDefaultInstance() As Boolean
        Get
            ' Uses the same empty-length test that the connect-string functions use to choose
            ' between their branches.
            If Len(InstanceName) = 0 Then
                IsDefaultInstance = True
            Else
                IsDefaultInstance = False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Example with machine name HOST: instance INST1 and port 1500 give Server=HOST\INST1,1500;
    ''' INST1 and 1433 give Server=HOST\INST1; no instance and 1500 give Server=HOST,1500; no
    ''' instance and 1433 give Server=HOST. Pooling=FALSE makes each open create a new physical
    ''' connection, and the timeout is 60 seconds.
    ''' </summary>
    Public Function ReturnConnectString() As String
        Try
            If Len(InstanceName) > 0 Then
                ' When a named instance uses 1433, the port is left out, so the client library
                ' looks up the instance's port by its name.
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnConnectString = "Application Name=Obberen;Database=Master;" & _
                    "Server=" & System.Environment.MachineName & "\" & InstanceName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else        'instance name but default port number
                    ReturnConnectString = "Application Name=Obberen;Database=Master;" & _
                        "Server=" & System.Environment.MachineName & "\" & InstanceName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            Else        'No instance name
                ' Without an instance name, the bare machine name addresses the default instance.
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnConnectString = "Application Name=Obberen;Database=Master;" & _
                    "Server=" & System.Environment.MachineName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else
                    ReturnConnectString = "Application Name=Obberen;Database=Master;" & _
                    "Server=" & System.Environment.MachineName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            End If
        Catch ex As Exception
            ' Any exception raised while building the string is passed on to the caller.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds the same four Server forms as ReturnConnectString, but Database comes from
    ''' strDatabase, inserted exactly as given.
    ''' </summary>
    Public Function ReturnEComConnectString(ByVal strDatabase As String) As String
        Try
            If Len(InstanceName) > 0 Then
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnEComConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "\" & InstanceName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else        'instance name but default port number
                    ReturnEComConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                        "Server=" & System.Environment.MachineName & "\" & InstanceName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            Else        'No instance name
                ' Same port rule as above: only a non-1433 port adds ",port" after the machine
                ' name.
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnEComConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else
                    ReturnEComConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' For the same strDatabase and settings, this returns exactly the same string as
    ''' ReturnEComConnectString.
    ''' </summary>
    Public Function ReturnVectaConnectString(ByVal strDatabase As String) As String
        Try
            If Len(InstanceName) > 0 Then
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnVectaConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "\" & InstanceName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else        'instance name but default port number
                    ReturnVectaConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                        "Server=" & System.Environment.MachineName & "\" & InstanceName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            Else        'No instance name
                ' Default-instance branch: the server is the machine name, plus ",port" only when
                ' the port is not 1433.
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnVectaConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else
                    ReturnVectaConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Also identical in output to ReturnEComConnectString for the same strDatabase; only the
    ''' function name differs.
    ''' </summary>
    Public Function ReturnROEConnectString(ByVal strDatabase As String) As String
        Try
            If Len(InstanceName) > 0 Then
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnROEConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "\" & InstanceName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else        'instance name but default port number
                    ReturnROEConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                        "Server=" & System.Environment.MachineName & "\" & InstanceName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            Else        'No instance name
                ' Without an instance name, a port of 1500 on machine HOST gives Server=HOST,1500,
                ' and 1433 gives just Server=HOST.
                If PortNumber <> 1433 Then
                    'Not default port number
                    ReturnROEConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & "," & PortNumber & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                Else
                    ReturnROEConnectString = "Application Name=Obberen;Database=" & strDatabase & ";" & _
                    "Server=" & System.Environment.MachineName & ";User ID=" & UserName & ";Password=" & Password & ";Connection Timeout=60;Pooling=FALSE"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
End Namespace
