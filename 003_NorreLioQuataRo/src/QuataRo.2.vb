' Runs the service's two database backup jobs, reading clSettings once per call. BackupNow takes
' each configured server and lists its databases whose names start with PL_DatabasePrefix. It
' backs each one up with BACKUP DATABASE into a per-instance, per-database folder, optionally zips
' or zips and encrypts the file, and prunes files older than RemoveDays. BackupNowRemote first
' deletes stale .zip and .enc files from the FTP root, then, per server, backs up, zips and
' optionally encrypts into a temporary folder, adds a zip of RemoteBakFolder for the first server,
' uploads with a shared retry budget and clears the temporary files. Both methods report failures
' through WriteLogEntry and SendEmail, carry on with the next database or server, and store their
' progress dates through SaveSettings.
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.SqlClient
Imports System.IO
Imports NorreLio.QuataRo.Common

Imports System.ServiceModel

Imports System.Net.Mail

Imports NorreLio.QuataRo.Utilities.FTP

Imports Ionic.Zip


Partial Public Class QuataRo

    Inherits System.ServiceProcess.ServiceBase





#Region " LOCAL BACKUP SYSTEM "


    Private Sub BackupNow()

        Dim lclsSettings As clSettings

        Dim strBackupLocation As String

        Dim blnRemoveOn As Boolean = False
        Dim intRemoveDays As Integer

        Dim blnZipFiles As Boolean = False

        Dim blnZipPassword As Boolean = False

        Dim blnZipEncryption As Boolean = False


        'get backup settings
        Try
            ' Settings are loaded once per call. Any failure while reading them, including the two
            ' checks that throw, is caught below and ends the run before any server is touched.
            lclsSettings = New clSettings
            If Not lclsSettings.IsSetupCompleted Then Throw New Exception("Server Settings have not been setup properly.")
            ' When LocalBakOn is off, the method returns quietly, with no log entry or email.
            If Not lclsSettings.LocalBakOn Then Exit Sub

            If (lclsSettings.BackupLocation = "") Then Throw New Exception("Backup Location is not setup properly: Backup Location Folder Missing.")

            ' BackupLocation is later joined to folder names by plain concatenation, so it must
            ' end with a backslash for the per-instance folder to land inside it.
            strBackupLocation = lclsSettings.BackupLocation
            blnRemoveOn = lclsSettings.RemoveOn
            intRemoveDays = lclsSettings.RemoveDays


            blnZipFiles = lclsSettings.ZipFiles

            blnZipPassword = lclsSettings.ZipPassword

            blnZipEncryption = lclsSettings.ZipEncryption
            ' When both options are set, file encryption wins. The zip is then saved without a
            ' password and the .enc step protects it instead, so a file never gets both layers.
            If blnZipEncryption = True Then blnZipPassword = False  'can only have one


        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " & ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try


        'start backup process for each server
        Dim lcmdSQLCommand As SqlCommand


        ' The settings object is enumerated as its list of server entries. An error in one server
        ' is caught by the outer handler, so the next server still runs.
        For Each lclsSettingsServer As clSettingsServers In lclsSettings

            ' Backups go to BackupLocation, then the InstanceNameFormattedFileSystem folder, then
            ' one folder per database.
            Dim lstrBackupFolderSaveTo As String = strBackupLocation & lclsSettingsServer.InstanceNameFormattedFileSystem & "\"

            Dim lstrConnString As String = lclsSettingsServer.ReturnConnectString

            ' A new connection is made for each server, and the Finally block closes it whatever
            ' happens.
            Dim lcnnSQL As New SqlConnection(lstrConnString)


            Try
                WriteLogEntry("Local Backup Starting (" & lclsSettingsServer.InstanceName & ")...", EventLogEntryType.Information)

                'check backup dir exists
                If Not Directory.Exists(lstrBackupFolderSaveTo) Then
                    ' This service creates the folder on its own machine, but BACKUP TO DISK
                    ' resolves the path on the SQL Server machine, so both must see the same path.
                    Directory.CreateDirectory(lstrBackupFolderSaveTo)
                End If

                'open connection
                If lcnnSQL.State = ConnectionState.Closed Then lcnnSQL.Open()

                'create list of dbs 
                Dim llstrDBList As New Collection
                ' sysdatabases lists every database on the instance, system ones included, and the
                ' prefix test below narrows the list. Only the name column is read.
                lcmdSQLCommand = New SqlCommand("SELECT name, crdate from master.dbo.sysdatabases", lcnnSQL)

                ' The reader has to be closed before the BACKUP commands reuse this connection,
                ' because by default a connection allows only one open reader.
                Using lcrdSqlDataReader As SqlDataReader = lcmdSQLCommand.ExecuteReader()

                    'read thru all databases
                    While lcrdSqlDataReader.Read
                        Dim strDB As String = lcrdSqlDataReader(0)

                        ' The first Len(PL_DatabasePrefix) characters are compared without regard
                        ' to case. A name shorter than the prefix comes back whole from Mid and
                        ' fails the test. The Collection is 1-based, which the loops below rely
                        ' on.
                        If StrComp(Mid(strDB, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then llstrDBList.Add(strDB)
                    End While

                    lcrdSqlDataReader.Close()
                End Using


                'create db folders
                For lintCount As Integer = 1 To llstrDBList.Count
                    ' Every database folder is made before any backup runs, so each BACKUP and the
                    ' later pruning pass find their folder in place.
                    Dim lstrDBBackupFolder As String = lstrBackupFolderSaveTo & llstrDBList(lintCount) & "\"

                    If Not Directory.Exists(lstrDBBackupFolder) Then
                        Directory.CreateDirectory(lstrDBBackupFolder)
                    End If

                Next

                'backup databases.
                Dim blnFoundAnError As Boolean = False
                For lintCount As Integer = 1 To llstrDBList.Count

                    Try

                        ' The stamp has second resolution. For a database named Sales, the file is
                        ' Sales_ followed by 14 digits and .palbk.
                        Dim strBackupFileName As String = Format(Now, "yyyyMMddHHmmss") & ".palbk"
                        strBackupFileName = llstrDBList(lintCount) & "_" & strBackupFileName

                        Dim lstrFullBackupFileName As String = lstrBackupFolderSaveTo & llstrDBList(lintCount) & "\" & strBackupFileName

                        ' The database name and path are passed as parameters, not spliced into
                        ' the SQL text. INIT overwrites any backup sets already in a file of that
                        ' name, and SKIP bypasses expiration and name checks on it.
                        lcmdSQLCommand = New SqlCommand("BACKUP DATABASE @SQDatabase TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", lcnnSQL)
                        lcmdSQLCommand.Parameters.AddWithValue("@SQDatabase", llstrDBList(lintCount))
                        lcmdSQLCommand.Parameters.AddWithValue("@SQFileName", lstrFullBackupFileName)
                        ' 1200 seconds, which is twenty minutes per database before the command
                        ' times out and the database is reported as skipped.
                        lcmdSQLCommand.CommandTimeout = 1200
                        lcmdSQLCommand.ExecuteNonQuery()


                        If blnZipFiles Then

                            Dim lstrZipFullFilename As String = lstrFullBackupFileName

                            ' Strips the .palbk extension, so X_stamp.palbk becomes X_stamp.zip in
                            ' the same folder.
                            lstrZipFullFilename = Replace(lstrZipFullFilename, ".palbk", "")

                            lstrZipFullFilename += ".zip"


                            Using lzipFile As New ZipFile

                                ' Zip64 extensions are used only when the archive or an entry
                                ' exceeds the classic zip limits, so large backups still save.
                                lzipFile.UseZip64WhenSaving = Zip64Option.AsNecessary

                                ' This branch runs only when file encryption is off, because
                                ' blnZipPassword is cleared above when encryption is on. The
                                ' server entry's Password becomes an AES-256 zip password.
                                If blnZipPassword Then
                                    lzipFile.Password = lclsSettingsServer.Password
                                    lzipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                                End If


                                ' An empty archive directory puts the file at the root of the zip
                                ' rather than under its full folder path.
                                lzipFile.AddFile(lstrFullBackupFileName, "")   'Fullfilename includes the path
                                lzipFile.Save(lstrZipFullFilename)
                            End Using

                            'remove original file



                            Try
                                ' The raw .palbk is deleted only after Save returns, so a failed
                                ' zip leaves the backup file in place. A failed delete is only
                                ' logged as a warning.
                                File.Delete(lstrFullBackupFileName)
                            Catch ex As Exception
                                WriteLogEntry("Unable to remove backup file: " & lstrFullBackupFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                            End Try

                            'encrypt file
                            If blnZipEncryption Then

                                ' Maps X_stamp.zip to X_stamp.enc in the same folder.
                                Dim lstrEncryptedFile As String = lstrZipFullFilename
                                lstrEncryptedFile = Replace(lstrEncryptedFile, ".zip", "")
                                lstrEncryptedFile += ".enc"

                                Dim lclsEncrypt As New clEncryptionF
                                ' The server entry's Password is also the key here. The zip is
                                ' deleted only after this call returns without an error.
                                lclsEncrypt.EncryptOrDecryptFile(lstrZipFullFilename, lstrEncryptedFile, lclsSettingsServer.Password, clEncryptionF.CryptoAction.ActionEncrypt)

                                Try
                                    File.Delete(lstrZipFullFilename)
                                Catch ex As Exception
                                    WriteLogEntry("Unable to remove backup file: " & lstrZipFullFilename & " Error: " & ex.Message, EventLogEntryType.Warning)
                                End Try

                            End If


                        End If

                    Catch ex As Exception
                        ' The failure is recorded and the loop moves to the next database. The
                        ' flag only changes the wording of the final log entry and summary email.
                        blnFoundAnError = True
                        WriteLogEntry("Unable to backup database, this database has been skipped. Database: " & llstrDBList(lintCount) & " Error: " & ex.Message, EventLogEntryType.Error)
                        SendEmail("Unable to backup database, this database has been skipped. Database: " & llstrDBList(lintCount) & " Error: " & ex.Message, "Obberen Backup Failure Notification")
                    End Try


                Next


                'updating backup attempt info.
                If blnManualBackup = False Then
                    ' Manual runs leave LastBackup unchanged. Otherwise it is stamped per server,
                    ' whether or not databases failed, so it ends up holding the time of the last
                    ' server that reached this point.
                    lclsSettings.LastBackup = Now
                End If


                If blnFoundAnError = False Then
                    WriteLogEntry("Local Backup Completed Successfully.", EventLogEntryType.Information)
                    SendSuccessEmail("Local Backup Completed Successfully.")
                Else
                    WriteLogEntry("Local Backup Completed With Errors.", EventLogEntryType.Warning)
                    SendSuccessEmail("Local Backup Completed With Errors. Please check error report for more information.")
                End If


                'check for removing old backups
                If blnRemoveOn Then
                    ' The cutoff is today's midnight minus RemoveDays. With RemoveDays = 7, a file
                    ' last written eight days ago is removed, while one written seven days ago
                    ' after midnight is kept.
                    Dim ldatOldDate As DateTime = DateAdd(DateInterval.Day, intRemoveDays * -1, Date.Today)

                    For lintCount As Integer = 1 To llstrDBList.Count
                        Dim lstrDBBackupFolder As String = lstrBackupFolderSaveTo & llstrDBList(lintCount) & "\"

                        Try
                            If Directory.Exists(lstrDBBackupFolder) Then
                                Dim strFile As String
                                For Each strFile In Directory.GetFiles(lstrDBBackupFolder)
                                    ' Every file in the database folder is judged by its last
                                    ' write time, whatever its extension, so .palbk, .zip and .enc
                                    ' files are pruned alike.
                                    If File.GetLastWriteTime(strFile) < ldatOldDate Then
                                        File.Delete(strFile)
                                    End If
                                Next
                            End If
                        Catch ex As Exception
                            WriteLogEntry("Unable to remove (old) backup file(s) in directory: " & lstrDBBackupFolder & " Error: " & ex.Message, EventLogEntryType.Warning)
                        End Try
                    Next

                End If

                Try
                    ' Settings are saved once per server, which persists LastBackup. A save
                    ' failure is reported but does not stop later servers.
                    lclsSettings.SaveSettings()
                Catch ex As Exception
                    WriteLogEntry("Unable to save new server settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to save new server settings. Error: " & ex.Message, "Obberen Backup Failure Notification")
                End Try


            Catch ex As Exception
                ' Catches errors outside the per-database handler, such as failing to create the
                ' folder, open the connection or list databases. The loop then moves on to the
                ' next server.
                WriteLogEntry("General Backup System Error. Backups not completed. Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("General Backup System Error. Backups not completed. Error: " & ex.Message, "Obberen Backup Failure Notification")
            Finally
                Try
                    ' Errors while closing are swallowed, so they cannot replace the original
                    ' exception or stop the server loop.
                    If lcnnSQL.State <> ConnectionState.Closed Then
                        lcnnSQL.Close()
                    End If
                Catch
                End Try
            End Try


        Next


    End Sub


#End Region


#Region " REMOTE BACKUP SYSTEM "

    Private Sub BackupNowRemote()

        Dim lclsSettings As clSettings

        Dim strUserName As String
        Dim strPassword As String
        Dim strBackupFolder As String


        Dim blnZipEncryption As Boolean = False

        ' A fixed temporary root on drive C, with one subfolder per server beneath it.
        Dim strTempBackupFolder As String = "C:\BakTemp\"


        ' get backup settings
        Try
            lclsSettings = New clSettings
            If Not lclsSettings.IsSetupCompleted Then Throw New Exception("Server Settings have not been setup properly For Backup Remote.")
            ' As in BackupNow, a disabled remote backup returns without any log entry.
            If Not lclsSettings.RemoteBakOn Then Exit Sub

            If (lclsSettings.RemoteUserName = "") Then Throw New Exception("Backup Server is not setup properly: MySpace Username Missing.")

            strUserName = lclsSettings.RemoteUserName

            If (lclsSettings.RemotePassword = "") Then Throw New Exception("Backup Server is not setup properly: MySpace Password Missing.")

            strPassword = lclsSettings.RemotePassword

            ' RemoteBakFolder may be empty. The folder backup below is attempted only when it is
            ' not.
            strBackupFolder = lclsSettings.RemoteBakFolder

            ' AESEncryption chooses between two protections. False puts an AES-256 password on
            ' each zip; True leaves zips plain and encrypts them into .enc files with
            ' clEncryptionF. The remote password is the key in both cases.
            blnZipEncryption = lclsSettings.AESEncryption

        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " & ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try


        'remove old backup files
        Try
            ' Pruning runs once per call, before any server is backed up, against the FTP root
            ' with the same credentials as the uploads. A failure here is reported and the backup
            ' still proceeds.
            Dim lftpClient As New FTPclient(PL_FTPServerAddress, strUserName, strPassword)

            Dim lftpDirectory As FTPdirectory = lftpClient.ListDirectoryDetail("/").GetFiles("")

            For Each lftpFileInfoD As FTPfileInfo In lftpDirectory
                Try
                    ' The extension is tested with and without a leading dot, so the check holds
                    ' whichever form FTPfileInfo returns.
                    If lftpFileInfoD.Extension = ".zip" Or lftpFileInfoD.Extension = "zip" Or lftpFileInfoD.Extension = ".enc" Or lftpFileInfoD.Extension = "enc" Then
                        Dim datStrDate As String = lftpFileInfoD.Filename

                        ' Drops the 4-character extension, then keeps the last 14 characters,
                        ' which hold the stamp that uploaded names end with. A 30-character name
                        ' becomes 26 characters, and Mid from position 13 returns positions 13 to
                        ' 26. Names shorter than 18 characters make Mid throw here, outside the
                        ' inner Try, so the per-file handler logs them and the file stays.
                        datStrDate = Mid(datStrDate, 1, Len(datStrDate) - 4)
                        datStrDate = Mid(datStrDate, Len(datStrDate) - 13)

                        Dim datFileDate As DateTime = #1/1/1990 1:01:01 AM#

                        Try
                            ' A stamp that is not numeric is raised as ArgumentException, so the
                            ' handler below deletes the file as one that does not follow the
                            ' naming scheme.
                            If IsNumeric(datStrDate) = False Then Throw New ArgumentException("Not correct date format.")

                            ' Positions 1-4 give the year, then two digits each for month, day,
                            ' hour, minute and second.
                            datFileDate = New DateTime(CInt(Mid(datStrDate, 1, 4)), CInt(Mid(datStrDate, 5, 2)), CInt(Mid(datStrDate, 7, 2)), CInt(Mid(datStrDate, 9, 2)), CInt(Mid(datStrDate, 11, 2)), CInt(Mid(datStrDate, 13, 2)))

                            ' DateDiff counts calendar-day boundaries, so a file is deleted when
                            ' its stamp falls 31 or more days before today, whatever the time of
                            ' day.
                            If DateDiff(DateInterval.Day, datFileDate, Date.Today) > 30 Then
                                If lftpClient.FtpFileExists(lftpFileInfoD.FullName) Then
                                    lftpClient.FtpDelete(lftpFileInfoD.FullName)
                                End If
                            End If
                        Catch ex As ArgumentException
                            ' Files whose stamp does not parse are deleted, not kept. This
                            ' includes impossible values such as month 13, because
                            ' ArgumentOutOfRangeException derives from ArgumentException.
                            If lftpClient.FtpFileExists(lftpFileInfoD.FullName) Then
                                lftpClient.FtpDelete(lftpFileInfoD.FullName)
                            End If
                        Catch ex As Exception
                            WriteLogEntry("Error removing old backup from FTP site: " & lftpFileInfoD.FullName & " Backup function will continue. Error: " & ex.Message, EventLogEntryType.Warning)
                        End Try
                    End If
                Catch ex As Exception
                    WriteLogEntry("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, "Obberen Backup Failure Notification")
                End Try
            Next
        Catch ex As Exception
            WriteLogEntry("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, "Obberen Backup Failure Notification")
        End Try

        ' Counts the servers processed in this run. Only the first one also carries the
        ' RemoteBakFolder zip.
        Dim lintClubCount As Integer = 0

        'start backup process for each server
        Dim lcommSQLComm As SqlCommand


        For Each lclsSettingsServer As clSettingsServers In lclsSettings

            lintClubCount = lintClubCount + 1

            Dim lstrDirectoryName As String = strTempBackupFolder & lclsSettingsServer.InstanceNameFormattedFileSystem & "\"  'this is a temp folder to store the bak/zip/encryption file - is removed at end of this script


            Dim lstrConnString As String = lclsSettingsServer.ReturnConnectString

            Dim lcnnSQL As New SqlConnection(lstrConnString)

            ' clBackups carries each database's state through the stages below. BackupSuccessful
            ' gates zipping, encryption and upload, and a failure at any stage clears it so later
            ' stages skip that database.
            Dim lclsBackupCol As New clBackups

            Try
                WriteLogEntry("Remote Backup Starting (" & lclsSettingsServer.InstanceName & ")...", EventLogEntryType.Information)

                'check backup dir exists
                If Not Directory.Exists(lstrDirectoryName) Then
                    Directory.CreateDirectory(lstrDirectoryName)
                End If

                'open connection
                If lcnnSQL.State = ConnectionState.Closed Then lcnnSQL.Open()

                Dim llstrDBList As New Collection

                'create list of dbs 
                lcommSQLComm = New SqlCommand("SELECT name, crdate from master.dbo.sysdatabases", lcnnSQL)
                Using lcrdSQLDR As SqlDataReader = lcommSQLComm.ExecuteReader()

                    'read thru all databases
                    While lcrdSQLDR.Read
                        Dim strDB As String = lcrdSQLDR(0)

                        ' The same case-insensitive prefix test as the local backup.
                        If StrComp(Mid(strDB, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then

                            Dim lclsBackup As New clBackup
                            lclsBackup.DatabaseName = strDB

                            lclsBackupCol.Add(lclsBackup)

                        End If
                    End While

                    ' The reader is closed before the BACKUP commands reuse this connection.
                    lcrdSQLDR.Close()
                End Using

                'backup databases to backup temp directory
                For Each lclsBackup As clBackup In lclsBackupCol
                    Try

                        Dim strBackupFileName As String = Format(Now, "yyyyMMddHHmmss") & ".palbk"
                        ' The instance name is part of the file name because every server uploads
                        ' into the same FTP root. Spaces are removed from the whole name. Each
                        ' stage computes its own timestamp, so the .zip and .enc names can carry a
                        ' later second than the .palbk.
                        strBackupFileName = lclsSettingsServer.InstanceNameFormattedFileSystem & "_" & lclsBackup.DatabaseName & "_" & strBackupFileName
                        strBackupFileName = Replace(strBackupFileName, " ", "")

                        Dim strFullBackupFileName As String = lstrDirectoryName & strBackupFileName

                        lcommSQLComm = New SqlCommand("BACKUP DATABASE @SQDatabase TO DISK = @BAKFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", lcnnSQL)
                        lcommSQLComm.Parameters.AddWithValue("@SQDatabase", lclsBackup.DatabaseName)
                        lcommSQLComm.Parameters.AddWithValue("@BAKFileName", strFullBackupFileName)
                        ' Twenty minutes per database, as in the local backup.
                        lcommSQLComm.CommandTimeout = 1200
                        lcommSQLComm.ExecuteNonQuery()

                        ' The full path is stored only on success, and the zip stage reads it from
                        ' here.
                        lclsBackup.BackupFileName = strFullBackupFileName
                        lclsBackup.BackupSuccessful = True

                    Catch ex As Exception
                        WriteLogEntry("Error backing up database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                        SendEmail("Error backing up database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, "Obberen Backup Failure Notification")
                        lclsBackup.BackupSuccessful = False
                    End Try
                Next

                'create zip files
                For Each lclsBackup As clBackup In lclsBackupCol
                    If lclsBackup.BackupSuccessful Then
                        Try

                            ' Uploaded names follow instance_database_stamp.zip, and the pruning
                            ' pass above parses the 14-digit tail.
                            Dim strZippedFileNameOnly As String = Format(Now, "yyyyMMddHHmmss") & ".zip"
                            strZippedFileNameOnly = lclsSettingsServer.InstanceNameFormattedFileSystem & "_" & lclsBackup.DatabaseName & "_" & strZippedFileNameOnly
                            strZippedFileNameOnly = Replace(strZippedFileNameOnly, " ", "")
                            lclsBackup.ZippedFileNameOnly = strZippedFileNameOnly


                            Dim lstrZipFullFilename As String = lstrDirectoryName & strZippedFileNameOnly

                            Using lzipFile As New ZipFile

                                lzipFile.UseZip64WhenSaving = Zip64Option.AsNecessary

                                'add encryption here
                                If blnZipEncryption = False Then
                                    lzipFile.Password = strPassword
                                    lzipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                                End If


                                lzipFile.AddFile(lclsBackup.BackupFileName, "")  'backup file name is full name ( including folder)
                                lzipFile.Save(lstrZipFullFilename)

                            End Using

                            ' This path is the source for encryption or, without encryption, for
                            ' the upload.
                            lclsBackup.ZippedFileName = lstrZipFullFilename

                        Catch ex As Exception
                            WriteLogEntry("Error zipping up database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error zipping up database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, "Obberen Backup Failure Notification")
                            lclsBackup.BackupSuccessful = False
                        End Try
                    End If

                Next

                If blnZipEncryption Then    'doing encryption

                    'encrypt zip files
                    For Each lclsBackup As clBackup In lclsBackupCol
                        If lclsBackup.BackupSuccessful Then
                            Try

                                Dim strEncryptedFileNameOnly As String = Format(Now, "yyyyMMddHHmmss") & ".enc"
                                strEncryptedFileNameOnly = lclsSettingsServer.InstanceNameFormattedFileSystem & "_" & lclsBackup.DatabaseName & "_" & strEncryptedFileNameOnly
                                strEncryptedFileNameOnly = Replace(strEncryptedFileNameOnly, " ", "")
                                lclsBackup.EncryptedFileNameOnly = strEncryptedFileNameOnly


                                Dim lstrEncryptedFile As String = lstrDirectoryName & strEncryptedFileNameOnly

                                Dim lclsEncrypt As New clEncryptionF
                                ' Reads the zip and writes the .enc beside it in the temporary
                                ' folder.
                                lclsEncrypt.EncryptOrDecryptFile(lclsBackup.ZippedFileName, lstrEncryptedFile, strPassword, clEncryptionF.CryptoAction.ActionEncrypt)

                                lclsBackup.EncryptedFileName = lstrEncryptedFile


                            Catch ex As Exception
                                WriteLogEntry("Error encrypting database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                                SendEmail("Error encrypting database. Database name: " & lclsBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, "Obberen Backup Failure Notification")
                                lclsBackup.BackupSuccessful = False
                            End Try
                        End If

                    Next


                End If


                ' FOLDER BACKUP
                Try
                    ' The folder is zipped only for the first server of the run, so one copy is
                    ' uploaded per run. A missing folder is skipped without a log entry.
                    If Len(strBackupFolder) > 0 And lintClubCount = 1 Then

                        If Directory.Exists(strBackupFolder) Then

                            Dim strNowDate As String = Format(Now, "yyyyMMddHHmmss")

                            ' This entry has no database, so the shared upload loop sends the
                            ' folder archive too. It joins the collection only after every step
                            ' for it has succeeded.
                            Dim lclsBackupFolder As New clBackup

                            lclsBackupFolder.BackupFileName = ""

                            lclsBackupFolder.DatabaseName = ""


                            lclsBackupFolder.ZippedFileNameOnly = "BackupFolder_" & strNowDate & ".zip"

                            Using lzipFile As New ZipFile
                                lzipFile.UseZip64WhenSaving = Zip64Option.AsNecessary

                                'add encryption here
                                If blnZipEncryption = False Then
                                    lzipFile.Password = strPassword
                                    lzipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                                End If


                                ' Adds the whole folder tree, with its contents at the root of the
                                ' archive.
                                lzipFile.AddDirectory(strBackupFolder, "")
                                lzipFile.Save(lstrDirectoryName & "BackupFolder_" & strNowDate & ".zip")
                            End Using

                            lclsBackupFolder.ZippedFileName = lstrDirectoryName & "BackupFolder_" & strNowDate & ".zip"

                            If blnZipEncryption Then

                                Dim lstrEncryptedFile As String = lstrDirectoryName & "BackupFolder_" & strNowDate & ".enc"

                                Dim lclsEncrypt As New clEncryptionF
                                lclsEncrypt.EncryptOrDecryptFile(lclsBackupFolder.ZippedFileName, lstrEncryptedFile, strPassword, clEncryptionF.CryptoAction.ActionEncrypt)

                                lclsBackupFolder.EncryptedFileName = lstrEncryptedFile
                                lclsBackupFolder.EncryptedFileNameOnly = "BackupFolder_" & strNowDate & ".enc"

                            End If

                            lclsBackupFolder.BackupSuccessful = True

                            lclsBackupCol.Add(lclsBackupFolder)

                        End If
                    End If
                Catch ex As Exception
                    WriteLogEntry("Error backing up zip folder. Continuing to upload database backups. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Error backing up zip folder. Continuing to upload database backups. Error: " & ex.Message, "Obberen Backup Failure Notification")
                End Try


                'Attempt to send backups to the ftp server.
                Dim lftpClient As New FTPclient(PL_FTPServerAddress, strUserName, strPassword)

                Dim lintAttemptCount As Integer = 0

Step2:
909:
                ' A restart at Step2 runs this loop again from the first entry.
                For Each lclsBackup As clBackup In lclsBackupCol

                    ' Entries that failed an earlier stage are never uploaded, and entries already
                    ' uploaded are skipped on a retry.
                    If lclsBackup.BackupSuccessful And Not lclsBackup.UploadedSuccessful Then


                        Try
                            ' Only the file name goes to the server root. Which file is sent
                            ' follows AESEncryption, matching what the earlier stages produced.
                            If blnZipEncryption = False Then
                                lftpClient.Upload(lclsBackup.ZippedFileName, "/" & lclsBackup.ZippedFileNameOnly)

                            Else

                                lftpClient.Upload(lclsBackup.EncryptedFileName, "/" & lclsBackup.EncryptedFileNameOnly)


                            End If

                            lclsBackup.UploadedSuccessful = True

                        Catch ex As Exception
                            WriteLogEntry("Error uploading backup. Will retry for 10 attempts before final failure. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error uploading backup. Will retry for 10 attempts before final failure. Error: " & ex.Message, "Obberen Backup Failure Notification")

                            lintAttemptCount = lintAttemptCount + 1
                            ' On each failure the shared counter rises and the loop restarts
                            ' from Step2, skipping entries already marked uploaded. The
                            ' counter covers all files of this server, so the 11th failure
                            ' ends this server's backup through the outer Catch. Finally
                            ' still runs DeleteFiles and closes the connection,
                            ' LastBackupRemote is not saved, and the next server is processed.
                            If lintAttemptCount > 10 Then Throw New Exception("Upload to FTP server failed after repeated attempts. Error: " & ex.Message, ex) Else GoTo Step2
                        End Try

                    End If
                Next


                'update backup date 
                lclsSettings.LastBackupRemote = Now

                ' Reached only after every upload for this server succeeds, even if some databases
                ' failed earlier stages.
                Try
                    lclsSettings.SaveSettings()
                Catch ex As Exception
                    WriteLogEntry("Unable to save new server settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to save new server settings. Error: " & ex.Message, "Obberen Backup Failure Notification")
                End Try


                ' Reported as completed whenever the upload loop finishes, even if some databases
                ' were reported as failed earlier.
                WriteLogEntry("My Space Remote Backup Completed.", EventLogEntryType.Information)
                SendSuccessEmail("My Space Remote Backup Completed.")

            Catch ex As Exception
                ' Catches any failure outside the per-stage handlers and ends this server's work.
                ' The loop then continues with the next server.
                WriteLogEntry("General Backup System Error. Backups not completed (remote). Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("General Backup System Error. Backups not completed (remote). Error: " & ex.Message, "Obberen Backup Failure Notification")

            Finally

                ' Runs after success, after an error, and after the upload retry limit
                ' alike.
                DeleteFiles(lclsBackupCol)

                Try
                    ' Errors while closing are swallowed, so they cannot stop the remaining
                    ' servers.
                    If lcnnSQL.State <> ConnectionState.Closed Then
                        lcnnSQL.Close()
                    End If
                Catch
                End Try


            End Try

        Next


    End Sub
#End Region


End Class
