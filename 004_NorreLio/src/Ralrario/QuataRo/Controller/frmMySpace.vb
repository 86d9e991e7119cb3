' Lists, downloads and deletes backup files on an FTP server, using a user name and password read
' from settings when the form loads. The load step fills the two credential fields, and each
' toolbar handler builds its own FTP client from those fields and the server constant, so nothing
' else stays connected between clicks. Listing fills the list view; download and delete act on the
' first selected list item. Option Compare Text makes the string equality and Select Case tests
' here case-insensitive, so ".ZIP" matches ".zip".
Option Compare Text

Namespace Ralrario.QuataRo.Controller
Public Class frmMySpace

    ''' <summary>
    ''' Set only by GetSettingsFTP during Load and read by every toolbar handler; they stay Nothing
    ''' if settings validation fails.
    ''' </summary>
    Private strFTPUser As String
    Private strFTPPwd As String

    ''' <summary>
    ''' Server root shared by every FTPclient this form creates; the download URL repeats the same
    ''' host with the file name appended.
    ''' </summary>
    Private Const PL_FTPServerAddress = "ftp://myspace-backups.example"

#Region "Form Events"

    Private Sub frmMySpace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        GetSettingsFTP()

    End Sub

    Private Sub GetSettingsFTP()

        Try

            Dim objSettings As New Common.clSettings

            ' Either flag being False stops setup; Or evaluates both properties before the test.
            If Not objSettings.RemoteBakOn Or Not objSettings.IsSetupCompleted Then
                Throw New Exception("My Space Backup is not setup. Please go to settings and make necessary changes.")
            End If

            'Username:
            If objSettings.RemoteUserName = "" Then
                Throw New Exception("My Space Backup is not setup properly: My Space Username Missing.")
            End If
            strFTPUser = objSettings.RemoteUserName

            'Password:
            If objSettings.RemotePassword = "" Then
                Throw New Exception("My Space Backup is not setup properly: My Space Password Missing.")
            End If
            strFTPPwd = objSettings.RemotePassword


        Catch ex As Exception
            ' Any missing setting or settings failure lands here, and the form closes instead of
            ' opening with empty credentials.
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    
#End Region

#Region "Toolbar Events"

    Private Sub btnListBackups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListBackups.Click

        Try

            ' Clearing first means each click rebuilds the list from scratch rather than appending
            ' duplicates.
            Me.lvwBackups.Items.Clear()
            Cursor.Current = Cursors.WaitCursor

            lblStatus.Text = "Connecting to Server. Please Wait..."
            ' Lets the status label repaint before the blocking server call.
            Application.DoEvents()

            Dim ftpClnt As New Utilities.FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)
            Dim folder As Utilities.FTP.FTPdirectory = ftpClnt.ListDirectoryDetail("/")

            ' Each file gets its own Try, so one bad entry is skipped without aborting the
            ' listing; an item already added at Add stays even if a later subitem step fails.
            For Each file As Utilities.FTP.FTPfileInfo In folder.GetFiles("")
                Try
                    Dim itemX As ListViewItem

                    itemX = Me.lvwBackups.Items.Add(file.Filename, 0)

                    'Date
                    Dim fileDate As String = file.Filename

                    ' Fallback timestamp shown whenever the name does not end in a parseable
                    ' 14-digit stamp.
                    Dim dteFileDate As New Date(1990, 1, 1, 1, 1, 1)
                    Try
                        ' Drops the 4-character extension, then keeps the last 14 characters; for
                        ' a 25-character name, the first Mid keeps characters 1 to 21 and the
                        ' second starts at 21 - 13 = 8, giving characters 8 to 21. Names too short
                        ' make Mid throw, which the inner Catch absorbs.
                        fileDate = Mid(fileDate, 1, Len(fileDate) - 4)
                        fileDate = Mid(fileDate, Len(fileDate) - 13)
                        If Not IsNumeric(fileDate) Then Throw New ArgumentException("Not correct date format.")

                        ' Digits are read as year (4), month, day, hour, minute, second (2 each);
                        ' an out-of-range part such as month 13 throws and keeps the fallback.
                        dteFileDate = New Date(CInt(Mid(fileDate, 1, 4)), CInt(Mid(fileDate, 5, 2)), CInt(Mid(fileDate, 7, 2)), CInt(Mid(fileDate, 9, 2)), CInt(Mid(fileDate, 11, 2)), CInt(Mid(fileDate, 13, 2)))
                    Catch

                    End Try
                  
                    itemX.SubItems.Add(Format(dteFileDate, "General Date"))
                    ' Size is shown in kilobytes, rounded by the format; 1536 bytes gives 1.5,
                    ' shown as "2".
                    itemX.SubItems.Add(Format((file.Size / 1024), "#,##0"))

                Catch

                End Try
            Next file

        Catch ex As Exception
            ' On a connection or listing failure, partial results are removed so the list is never
            ' half-filled.
            Me.lvwBackups.Items.Clear()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            lblStatus.Text = ""
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        If Me.lvwBackups.SelectedItems.Count = 0 Then Exit Sub
        
        Dim strFile As String = ""

        Try
            strFile = Me.lvwBackups.SelectedItems.Item(0).Text

            sfdDownload.FileName = strFile

            ' Takes the last four characters as the extension; a name under four characters makes
            ' Mid throw, reported by the Catch below.
            Select Case Mid(strFile, Len(strFile) - 3, 4)
                Case ".zip"
                    sfdDownload.Filter = "Zip Files|*.zip"
                Case ".enc"
                    sfdDownload.Filter = "Encrypted Backup Files|*.enc"
                Case Else
                    Throw New Exception("File type not supported.")
            End Select

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try

        ' Cancelling the save dialog exits before any button is disabled or file touched.
        If sfdDownload.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor

            btnListBackups.Enabled = False
            btnDownload.Enabled = False
            btnDelete.Enabled = False
            lblStatus.Text = "Connecting to Server. Please Wait..."
            Application.DoEvents()

            pbarDownload.Visible = True

            ' Any existing file at the chosen path is removed before the download writes a new
            ' one.
            If System.IO.File.Exists(sfdDownload.FileName) Then
                System.IO.File.Delete(sfdDownload.FileName) 'Delete new file on client:
            End If

            'Get data in file
            Dim strUrl As String = "ftp://myspace-backups.example/" & strFile
            ' The transfer itself uses FtpWebRequest so the response stream can be read in chunks;
            ' the FTPclient below is used only for the file size.
            Dim ftpRequest As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(strUrl), System.Net.FtpWebRequest)

            ftpRequest.Credentials = New System.Net.NetworkCredential(strFTPUser, strFTPPwd)
            ' Binary mode copies bytes unchanged, which the zip and encrypted files need, and the
            ' connection closes after this one request.
            ftpRequest.KeepAlive = False
            ftpRequest.UseBinary = True
            ftpRequest.Method = System.Net.WebRequestMethods.Ftp.DownloadFile

            Dim ftpClnt As New Utilities.FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)
            ' Integer division gives whole kilobytes; 5000 bytes gives 4, and a file under 1024
            ' bytes gives 0, which is why percentages are guarded against a zero maximum.
            pbarDownload.Maximum = CInt(ftpClnt.GetFileSize(strFile) \ 1024)
            lblStatus.Text = "Downloaded 0 Kb of " & CStr(pbarDownload.Maximum) & " Kb - (0% Complete)"
            Dim prcComplete As Decimal = 0D

            Using response As System.Net.FtpWebResponse = CType(ftpRequest.GetResponse(), System.Net.FtpWebResponse)

                Using responseStream As IO.Stream = response.GetResponseStream()

                    Using fs As New IO.FileStream(sfdDownload.FileName, IO.FileMode.Create)

                        Dim buffer As Byte() = New Byte(2047) {} 'ftp read size in bytes
                        Dim readCount As Integer = 0
                        Dim fInfo As IO.FileInfo

                        Do
                            ' Read returns 0 only at end of stream; the loop writes first and
                            ' tests afterwards, so the last pass writes zero bytes harmlessly.
                            readCount = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, readCount)

                            'Write Status
                            fInfo = New IO.FileInfo(sfdDownload.FileName)
                            ' Progress comes from the size of the file on disk, not from a running
                            ' byte count.
                            pbarDownload.Value = CInt(fInfo.Length \ 1024)

                            If pbarDownload.Maximum > 0 Then
                                ' Worked example: value 250 of maximum 1000 gives 0.25, then 25,
                                ' shown as 25%.
                                prcComplete = pbarDownload.Value / pbarDownload.Maximum
                                prcComplete = (prcComplete * 100)
                                prcComplete = Math.Round(prcComplete, 2)
                            Else
                                prcComplete = 0D
                            End If

                            lblStatus.Text = "Downloaded " & CStr(pbarDownload.Value) & " Kb of " & CStr(pbarDownload.Maximum) & " Kb - (" & CStr(prcComplete) & "% Complete)"
                            ' This keeps the label and bar repainting during the blocking read.
                            ' List, Download and Delete stay disabled while the download runs.
                            Application.DoEvents() 'Continue
                        Loop While Not readCount = 0

                        responseStream.Close()
                        fs.Flush()
                        fs.Close()

                    End Using

                    responseStream.Close()

                End Using

                response.Close()

            End Using

            ' Recomputed after the streams close so the final figure reflects the completed file.
            Dim finfo2 As New IO.FileInfo(sfdDownload.FileName)
            pbarDownload.Value = CInt(finfo2.Length \ 1024)
            If pbarDownload.Maximum > 0 Then
                prcComplete = pbarDownload.Value / pbarDownload.Maximum
                prcComplete = (prcComplete * 100)
                prcComplete = Math.Round(prcComplete, 2)
            Else
                prcComplete = 0D
            End If

            lblStatus.Text = "Downloaded " & CStr(pbarDownload.Value) & " of " & CStr(pbarDownload.Maximum) & " Kb - (" & CStr(prcComplete) & "% Complete)"

        Catch ex As Exception
            ' Nested Try so a failure while removing the partial file does not replace the
            ' original error message.
            Try
                If System.IO.File.Exists(sfdDownload.FileName) Then
                    System.IO.File.Delete(sfdDownload.FileName) 'Delete incomplete file on client:
                End If
            Catch

            End Try

            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Runs on success, failure or cancelled errors alike, restoring the buttons disabled
            ' at the start.
            Cursor.Current = Cursors.Default
            pbarDownload.Visible = False
            lblStatus.Text = ""
            btnListBackups.Enabled = True
            btnDownload.Enabled = True
            btnDelete.Enabled = True

        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click


        If Me.lvwBackups.SelectedItems.Count = 0 Then Exit Sub

        Dim strFile As String = Me.lvwBackups.SelectedItems.Item(0).Text

        Try
            Cursor.Current = Cursors.WaitCursor

            lblStatus.Text = "Connecting to Server. Please Wait..."
            Application.DoEvents()

            Dim ftpClnt As New Utilities.FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)

            ' The existence check keeps a missing server file from raising an error; the list item
            ' is removed either way.
            If ftpClnt.FtpFileExists(strFile) Then
                ftpClnt.FtpDelete(strFile)
            End If

            Me.lvwBackups.Items.Remove(Me.lvwBackups.SelectedItems.Item(0))

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Cursor.Current = Cursors.Default
            pbarDownload.Visible = False
            lblStatus.Text = ""

        End Try

    End Sub

#End Region

#Region "Mouse Events"

    ''' <summary>
    ''' Hover hints in the status label; each MouseLeave clears it again.
    ''' </summary>
    Private Sub btnListBackups_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListBackups.MouseEnter
        lblStatus.Text = "Retrieve information on backups from offsite server."
    End Sub

    Private Sub btnListBackups_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListBackups.MouseLeave
        lblStatus.Text = ""
    End Sub

    Private Sub btnDownload_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.MouseEnter
        lblStatus.Text = "Download a selected backup to your computer."
    End Sub

    Private Sub btnDownload_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.MouseLeave
        lblStatus.Text = ""
    End Sub

    Private Sub btnDelete_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseEnter
        lblStatus.Text = "Delete a selected backup from the offsite server."
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        lblStatus.Text = ""
    End Sub

#End Region

End Class
End Namespace
