Imports System.IO
Imports System.Net
Imports System.ComponentModel

Public Class frmUpdatesDownload

    ''' <summary>
    ''' When True, a finished download ends the matching running processes and then launches the
    ''' downloaded file. When False, only a completion message is shown.
    ''' </summary>
    Private blnInstallAutomatic As Boolean = False
    ''' <summary>
    ''' Chooses which process-name prefix DownloadComplete ends before installing. The default -1,
    ''' or any value without its own Case, falls through to the Case Else branch.
    ''' </summary>
    Private ProductNumber As Integer = -1
    Private strLocalFile As String = ""
    Private strRemoteFile As String = ""

    ''' <summary>
    ''' The remote name is appended to a fixed base address, so callers pass only the file name. The
    ''' local path is where the download is written and later started.
    ''' </summary>
    Public Sub New(ByVal RemoteFileName As String, ByVal LocalFileName As String, ByVal InstallAutomatic As Boolean, ByVal ObberenProductNumber As Integer)
        InitializeComponent()

        strRemoteFile = "http://updates.example/downloads/" & RemoteFileName
        strLocalFile = LocalFileName
        blnInstallAutomatic = InstallAutomatic
        ProductNumber = ObberenProductNumber
    End Sub

    ''' <summary>
    ''' The download starts as soon as the form loads, so showing the form is all a caller needs to
    ''' do.
    ''' </summary>
    Private Sub frmUpdatesDownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GoForIt()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' This only raises the worker's cancellation flag. The DoWork loop sees it before its next
        ' read, deletes the partial file and closes the form through DownloadComplete(True).
        BackgroundWorker1.CancelAsync()
    End Sub

    Private Sub GoForIt()
        Try
            ' Any earlier copy at the local path is removed before downloading starts.
            If File.Exists(strLocalFile) Then
                File.Delete(strLocalFile)
            End If
            cmdCancel.Enabled = True
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show("An error occurred while preparing the update download:" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' BeginInvoke queues DownloadComplete(True) until after the Load handler returns,
            ' instead of closing the form from inside Load.
            Me.BeginInvoke(New DownloadCompleteSafe(AddressOf DownloadComplete), New Object() {True})
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the worker thread, so each UI update is marshalled with Me.Invoke through the
    ''' ChangeTextsSafe or DownloadCompleteSafe delegates.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim response As HttpWebResponse
        Try
            Dim request As HttpWebRequest = HttpWebRequest.Create(strRemoteFile)
            response = request.GetResponse
        Catch ex As Exception
            MessageBox.Show("An error occurred while downloading update. Possible causes:" & vbCrLf & _
                            "1) Internet Connection was Interrupted" & vbCrLf & _
                            "2) Update Server is Unavailable", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            ' DownloadComplete(True) runs on the UI thread and closes the form. Exit Sub then
            ' leaves before the unassigned response is used.
            Me.Invoke(d, New Object() {True})
            Exit Sub
        End Try

        ' ContentLength is -1 when the server sends no length. The percentage below then stays 0.
        Dim length As Long = response.ContentLength
        Dim d2 As New ChangeTextsSafe(AddressOf ChangeTexts)
        Try
            ' If the form can no longer be invoked, the worker ends before the local file is
            ' created.
            Me.Invoke(d2, New Object() {length, 0, 0, 0})
        Catch ex As Exception
            Exit Sub
        End Try

        Dim writeStream As New FileStream(strLocalFile, FileMode.Create)
        Dim s As Stopwatch = New Stopwatch
        Dim avgSpeed As Double = -1.0
        Dim speedCount As Integer = 0
        Dim speedBytes As Long = 0
        Dim totalBytesRead As Integer
        Try
        Do
            ' The flag is checked once per 4096-byte chunk, so a cancel takes effect within one
            ' read.
            If (BackgroundWorker1.CancellationPending) Then Exit Do
            s.Start()

            Dim buffer(4096 - 1) As [Byte]
            Dim bytesRead As Integer = response.GetResponseStream.Read(buffer, 0, buffer.Length)
            totalBytesRead += bytesRead
            ' For example, 52,000 of 104,000 bytes gives Math.Round(5,200,000 / 104,000) = 50. The
            ' 100L makes the multiplication happen in Long.
            Dim percent As Int16 = If(length > 0, CType(Math.Round((totalBytesRead * 100L) / length), Int16), CType(0, Int16))
            Try
                Me.Invoke(d2, New Object() {length, totalBytesRead, percent, avgSpeed})
            Catch ex As Exception
                ' If the UI update fails, the loop stops, and Finally still closes both streams
                ' and the response.
                Exit Do
            End Try
            ' A zero-byte Read marks the end of the stream. The final totals have already been
            ' reported just above.
            If (bytesRead = 0) Then
                ' nothing was read, that means everything was completed OK.
                Exit Do
            End If
            writeStream.Write(buffer, 0, bytesRead)
            ' The stopwatch covers only read, report and write. It keeps accumulating across
            ' chunks until the Reset below.
            s.Stop()
            speedCount += 1
            speedBytes += bytesRead
            If (speedCount >= 10) Then
                ' bytes / number of seconds since last reset
                avgSpeed = speedBytes / (s.ElapsedMilliseconds / 1000.0)
                s.Reset()
                speedCount = 0
                speedBytes = 0
            End If
        Loop
        Finally
        ' Finally releases the file handle and the connection, even when Read or Write throws,
        ' before the file is deleted or started.
        response.GetResponseStream.Close()
        writeStream.Close()
        response.Close()
        End Try
        ' Cancellation is checked again after the loop. A cancelled run deletes the partial file;
        ' otherwise DownloadComplete(False) treats the file as finished.
        If (BackgroundWorker1.CancellationPending) Then
            File.Delete(strLocalFile)
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Try
                Me.Invoke(d, New Object() {True})
            Catch ex As Exception
            End Try
        Else
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(d, New Object() {False})
        End If
    End Sub

    ''' <summary>
    ''' These signatures match ChangeTexts and DownloadComplete so the worker can marshal calls to
    ''' them onto the UI thread.
    ''' </summary>
    Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean)

    Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
        Try
            ' Position and length are divided by 1024 and rounded to two decimals for display in
            ' KB.
            lblStatus.Text = "Downloaded " & Math.Round(position / 1024, 2) & " KB of " & Math.Round(length / 1024, 2) & "KB (" & percent & "%)"
            ' -1.0 is the marker DoWork uses before its first ten-chunk average exists.
            If (speed = -1.0) Then
                lblSpeed.Text = "Download Speed: calculating..."
            Else
                lblSpeed.Text = "Download Speed: " & Math.Round(speed / 1024, 2) & " KB/s"
            End If

            ' If percent is outside the bar's range, this assignment throws; the empty Catch
            ' ignores it and the labels keep their new text.
            pbarDownload.Value = percent

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The form leaves through this method, on the UI thread. True means cancel or failure; False
    ''' means a finished download.
    ''' </summary>
    Sub DownloadComplete(ByVal cancelled As Boolean)
        If (cancelled) Then
            Try
                ' A failed delete is ignored so the form still closes.
                If (File.Exists(strLocalFile)) Then File.Delete(strLocalFile)
            Catch ex As Exception

            End Try
            Me.Close()
        Else
            If blnInstallAutomatic Then
                MessageBox.Show("Download Complete. Press OK to start installation.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Running instances are ended before the installer starts. ProductNumber decides
                ' which name prefix is matched.
                Dim procs As Process() = Process.GetProcesses()
                Select Case ProductNumber
                    Case 0 'Obberen Business
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Business")) Then
                                proc.Kill()
                            End If
                        Next
                    Case 1 'Obberen Individual
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Individual")) Then
                                proc.Kill()
                            End If
                        Next
                    Case 3 'Obberen Enterprise
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Enterprise")) Then
                                proc.Kill()
                            End If
                        Next
                    Case 4 'Obberen Remote Sales Terminal
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Remote Sales Terminal")) Then
                                proc.Kill()
                            End If
                        Next
                    Case 5 'Obberen SMS
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen SMS")) Then
                                proc.Kill()
                            End If
                        Next

                    Case 8 'Obberen Premium
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Premium")) Then
                                proc.Kill()
                            End If
                        Next
                    Case 9 'Obberen Premium
                        For Each proc As Process In procs
                            If (proc.ProcessName.StartsWith("Obberen Premium")) Then
                                proc.Kill()
                            End If
                        Next
                    Case Else
                        For Each proc As Process In procs
                            ' The fallback ends every process whose name starts with the shared
                            ' prefix, except those whose name contains "Updater". And evaluates
                            ' both conditions.
                            If proc.ProcessName.StartsWith("Obberen") And proc.ProcessName.Contains("Updater") = False Then
                                proc.Kill()
                            End If
                        Next
                End Select

                Dim i As Integer = 1
' Starting is retried at once, with no delay. i counts attempts, and the 20th failure rethrows the
' exception out of DownloadComplete.
startInstall:
                Try
                    ' Process.Start hands the local path to the shell, so the file opens with its
                    ' default handler.
                    Process.Start(strLocalFile)
                Catch ex As Exception
                    If i = 20 Then
                        Throw ex
                    Else
                        i = i + 1
                        GoTo startInstall
                    End If
                End Try

            Else
                MessageBox.Show("Download Complete.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The form closes after either branch. A started installer keeps running on its own.
            Me.Close()
        End If
    End Sub

End Class
