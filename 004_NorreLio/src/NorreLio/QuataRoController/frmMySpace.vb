' Windows form that lets the user list, download and delete backup files kept on a remote FTP
' server. On load it reads the remote backup settings into the two credential fields, and it
' closes itself if backup is off, setup is incomplete, or the username or password is empty. Every
' later action uses those fields. Listing fills the list view with each file's name, a date parsed
' from the name and its size in KB. Download and delete act on the first selected list item, so
' the list must be fetched first; each action opens its own FTP client.
Imports NorreLio.QuataRo.Common
Imports System.Net
Imports System.IO
Imports Utilities

Namespace NorreLio.QuataRoController
Public Class frmMySpace

    ''' <summary>
    ''' Credentials filled once by GetSettingsFTP at load and passed to every FTP client and request
    ''' this form creates.
    ''' </summary>
    Private strFTPUser As String
    Private strFTPPwd As String

    ''' <summary>
    ''' Server root; download URIs are built as this value plus "/" plus the file name shown in the
    ''' list.
    ''' </summary>
    Private Const PL_FTPServerAddress As String = "ftp://ftp.vendor.example"

    Private Sub frmMySpace_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GetSettingsFTP()
    End Sub

    ''' <summary>
    ''' Checks run in order (enabled and set up, then username, then password), so the first failure
    ''' decides the message; a failed check shows it and closes the form.
    ''' </summary>
    Private Sub GetSettingsFTP()
        Try

            Dim objSettings As New clSettings
            ' Either backup being turned off or setup being incomplete is enough to refuse.
            If Not objSettings.RemoteBakOn Or Not objSettings.IsSetupCompleted Then Throw New Exception("My Space Backup is not setup. Please go to settings and make necessary changes.")

            If objSettings.RemoteUserName = "" Then Throw New Exception("My Space Backup is not setup properly: My Space Username Missing.")
            strFTPUser = objSettings.RemoteUserName

            If objSettings.RemotePassword = "" Then Throw New Exception("My Space Backup is not setup properly: My Space Password Missing.")
            strFTPPwd = objSettings.RemotePassword

        Catch exError As Exception
            MessageBox.Show("Error: " & exError.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub btnListBackups_Click(sender As System.Object, e As System.EventArgs) Handles btnListBackups.Click
        Try
            lvwBackups.Items.Clear()
            Cursor.Current = Cursors.WaitCursor
            lblStatus.Text = "Connecting to Server. Please Wait..."
            ' Lets the status label repaint before the blocking connection starts.
            Application.DoEvents()

            ' A new client is made per click; no connection is kept between actions.
            Dim objFTP As New FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)

            ' Each file entry in the server root becomes one row; the inner Try means a bad entry
            ' loses only its own columns, not the rest of the listing.
            For Each objFI As FTP.FTPfileInfo In objFTP.ListDirectoryDetail("/").GetFiles("")
                Try
                    ' The row is added before parsing, so it stays in the list even if date or
                    ' size handling fails.
                    Dim objItem As ListViewItem = lvwBackups.Items.Add(objFI.Filename, 0)
                    Dim strDate As String = objFI.Filename
                    ' Placeholder date shown whenever the file name does not yield a valid
                    ' timestamp.
                    Dim dtDate As New DateTime(1990, 1, 1, 1, 1, 1)
                    Try
                        ' Drops the last four characters, which is the extension, e.g.
                        ' "Backup_20140312093005.zip" becomes "Backup_20140312093005".
                        strDate = Mid(strDate, 1, Len(strDate) - 4)
                        ' Keeps the last 14 characters as yyyyMMddHHmmss, so "Backup_20140312093005"
                        ' becomes "20140312093005". A shorter name throws here and keeps the
                        ' placeholder date.
                        strDate = Mid(strDate, Len(strDate) - 13)
                        If Not IsNumeric(strDate) Then Throw New ArgumentException("Not correct date format.")
                        ' The six slices are year, month, day, hour, minute and second;
                        ' out-of-range values such as month 13 throw and leave the placeholder.
                        dtDate = New DateTime(Mid(strDate, 1, 4), Mid(strDate, 5, 2), Mid(strDate, 7, 2), Mid(strDate, 9, 2), Mid(strDate, 11, 2), Mid(strDate, 13, 2))
                    Catch
                    End Try
                    objItem.SubItems.Add(Format(dtDate, "General Date"))
                    ' Size in KB with thousands separators, e.g. 2,560,000 bytes gives 2500 and
                    ' shows as "2,500".
                    objItem.SubItems.Add(Format((objFI.Size / 1024), "#,##0"))

                Catch
                End Try
            Next

        Catch exError As Exception
            ' Drops any rows already added so a failed listing leaves no partial list.
            lvwBackups.Items.Clear()
            MessageBox.Show("Error: " & exError.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            lblStatus.Text = ""
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click

        ' Nothing happens without a selection; only the first selected row is used.
        If Me.lvwBackups.SelectedItems.Count = 0 Then Exit Sub
        Dim strFileName As String = ""

        Try

            strFileName = lvwBackups.SelectedItems(0).Text
            sfdDownload.FileName = strFileName

            ' The last four characters pick the save filter, e.g. "Backup_x.enc" gives ".enc"; a
            ' name shorter than four characters makes Mid throw and is reported like an
            ' unsupported type.
            Dim strExtension As Object = Mid(strFileName, Len(strFileName) - 3, 4)
            Select Case strExtension
                Case ".zip"
                    sfdDownload.Filter = "Zip Files|*.zip"
                Case ".enc"
                    sfdDownload.Filter = "Encrypted Backup Files|*.enc"
                Case Else
                    Throw New Exception("File type not supported.")
            End Select

        Catch exError As Exception
            MessageBox.Show("Error: " & exError.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Skips the save dialog and the download entirely.
            GoTo NormalExit
        End Try

        ' Cancelling the save dialog leaves without touching any local file.
        If sfdDownload.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then GoTo NormalExit

        Try
            ' Both buttons stay off until the Finally block, so a second download or a delete
            ' cannot start mid-transfer.
            btnDownload.Enabled = False
            btnDelete.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            lblStatus.Text = "Connecting to Server. Please Wait..."
            Application.DoEvents()
            pbarDownload.Visible = True

            'delete any file with that name
            If System.IO.File.Exists(sfdDownload.FileName) Then
                ' Removes an existing local file of the chosen name before the new copy is
                ' written.
                System.IO.File.Delete(sfdDownload.FileName)
            End If

            'The URI of the file to be downloaded 
            Dim Uri As String = PL_FTPServerAddress & "/" & strFileName

            'Create the FTP Request object and specify the URI 
            Dim myFtpWebRequest As FtpWebRequest = DirectCast(WebRequest.Create(Uri), FtpWebRequest)

            'Provide the Credentials 
            myFtpWebRequest.Credentials = New NetworkCredential(strFTPUser, strFTPPwd)

            'Close the connection when done 
            myFtpWebRequest.KeepAlive = False

            'Specify the command to be executed. 
            myFtpWebRequest.UseBinary = True
            myFtpWebRequest.Method = WebRequestMethods.Ftp.DownloadFile

            'Store the requested file size 
            Dim objFTP As New FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)
            ' Server size is fetched over a separate client connection and turned into whole KB by
            ' integer division, e.g. 5,000,000 bytes gives a maximum of 4882.
            pbarDownload.Maximum = objFTP.GetFileSize(strFileName) \ 1024

            lblStatus.Text = "Downloaded 0 Kb of " & pbarDownload.Maximum & " Kb - (0% Complete)"
            Dim decPercentComplete As Decimal = 0

            'Read the file from the server and write to the local file 
            Using myFtpWebResponse As FtpWebResponse = DirectCast(myFtpWebRequest.GetResponse(), FtpWebResponse)
                Using myStream As Stream = myFtpWebResponse.GetResponseStream()
                    Using myFile As New FileStream(sfdDownload.FileName, FileMode.Create)
                        ' Data is copied in 2048-byte chunks; Read returns 0 at end of stream,
                        ' which ends the loop after a final zero-length write.
                        Dim myBuffer As Byte() = New Byte(2047) {}
                        Dim i As Integer = 0
                        Do
                            'Read chunk of 2048 bytes at a time and write it to the local file 
                            i = myStream.Read(myBuffer, 0, myBuffer.Length)
                            'Write this chunk of bytes to the file
                            myFile.Write(myBuffer, 0, i)
                            'Update the progress bar
                            Dim myLocalFileInfo As FileInfo = New FileInfo(sfdDownload.FileName)
                            ' Progress is measured from the local file's length in whole KB, not
                            ' from a running byte count.
                            pbarDownload.Value = myLocalFileInfo.Length \ 1024
                            ' A file under 1024 bytes gives a maximum of 0, so this guard avoids
                            ' dividing by zero.
                            If pbarDownload.Maximum > 0 Then
                                ' E.g. a value of 2441 and a maximum of 4882 gives 0.5, then 50
                                ' after the multiply and rounding below.
                                decPercentComplete = CInt(pbarDownload.Value) / CInt(pbarDownload.Maximum)
                            Else
                                decPercentComplete = 0
                            End If
                            decPercentComplete = decPercentComplete * 100
                            decPercentComplete = System.Math.Round(decPercentComplete, 2)
                            lblStatus.Text = "Downloaded " & pbarDownload.Value & " Kb of " & pbarDownload.Maximum & " Kb - (" & decPercentComplete & "% Complete)"
                            ' Lets the label and progress bar repaint between chunks. Download
                            ' and Delete stay disabled while the download is in progress.
                            Application.DoEvents()
                        Loop While i <> 0
                        myStream.Close()
                        myFile.Flush()
                        myFile.Close()
                    End Using
                    myStream.Close()
                End Using
                myFtpWebResponse.Close()
            End Using

            ' Repeats the progress calculation once the streams are closed, so the file length
            ' includes every byte written.
            Dim myLocalFileInfo2 As FileInfo = New FileInfo(sfdDownload.FileName)
            pbarDownload.Value = myLocalFileInfo2.Length \ 1024
            If pbarDownload.Maximum > 0 Then
                decPercentComplete = CInt(pbarDownload.Value) / CInt(pbarDownload.Maximum)
            Else
                decPercentComplete = 0
            End If
            decPercentComplete = decPercentComplete * 100
            decPercentComplete = System.Math.Round(decPercentComplete, 2)
            lblStatus.Text = "Downloaded " & pbarDownload.Value & " of " & pbarDownload.Maximum & " Kb - (" & decPercentComplete & "% Complete)"

        Catch exError As Exception
            ' A partial file is removed; a failure to delete it is ignored so the original error
            ' is still shown.
            Try
                'download failed, delete broken file
                If System.IO.File.Exists(sfdDownload.FileName) Then
                    System.IO.File.Delete(sfdDownload.FileName)
                End If
            Catch

            End Try

            MessageBox.Show("Error: " & exError.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after success and failure alike, restoring the cursor, hiding the bar and
            ' re-enabling both buttons.
            Cursor.Current = Cursors.Default
            pbarDownload.Visible = False
            lblStatus.Text = ""
            btnDownload.Enabled = True
            btnDelete.Enabled = True
        End Try

' Shared exit for the error, no-selection and cancelled-dialog paths, all of which skip the
' download block.
NormalExit:
        Exit Sub

    End Sub

    ''' <summary>
    ''' The file is deleted on the server only if it exists there; the row is removed in either
    ''' case, unless an FTP call throws.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        If Me.lvwBackups.SelectedItems.Count = 0 Then Exit Sub

        Dim strFileName As String = lvwBackups.SelectedItems(0).Text

        Try
            Cursor.Current = Cursors.WaitCursor
            lblStatus.Text = "Connecting to Server. Please Wait..."
            Application.DoEvents()

            Dim objFTP As New FTP.FTPclient(PL_FTPServerAddress, strFTPUser, strFTPPwd)

            If objFTP.FtpFileExists(strFileName) Then
                objFTP.FtpDelete(strFileName)
            End If

            ' Removal happens only after the server calls succeed, so a failed delete leaves the
            ' row in place.
            lvwBackups.Items.Remove(lvwBackups.SelectedItems(0))

        Catch exError As Exception
            MessageBox.Show("Error: " & exError.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
            pbarDownload.Visible = False
            lblStatus.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Each button's enter and leave handlers show and clear a hint in the status label.
    ''' </summary>
    Private Sub btnListBackups_MouseEnter(sender As Object, e As System.EventArgs) Handles btnListBackups.MouseEnter
        lblStatus.Text = "Retrieve information on backups from offsite server."
    End Sub

    Private Sub btnListBackups_MouseLeave(sender As Object, e As System.EventArgs) Handles btnListBackups.MouseLeave
        lblStatus.Text = ""
    End Sub

    Private Sub btnDownload_MouseEnter(sender As Object, e As System.EventArgs) Handles btnDownload.MouseEnter
        lblStatus.Text = "Download a selected backup to your computer."
    End Sub

    Private Sub btnDownload_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDownload.MouseLeave
        lblStatus.Text = ""
    End Sub

    Private Sub btnDelete_MouseEnter(sender As Object, e As System.EventArgs) Handles btnDelete.MouseEnter
        lblStatus.Text = "Delete a selected backup from the offsite server."
    End Sub

    Private Sub btnDelete_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDelete.MouseLeave
        lblStatus.Text = ""
    End Sub
End Class
End Namespace
