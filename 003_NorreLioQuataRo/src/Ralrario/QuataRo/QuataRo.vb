' Runs as a Windows service that backs up every SQL Server database whose name starts with
' PL_DatabasePrefix, on each instance listed in clSettings. The backups go to a local folder, to a
' remote FTP area, or to both. Timer1_Elapsed checks the schedules once a minute and calls
' BackupNow for local backups and BackupNowRemote for remote ones. Custom commands 222 and 223
' trigger the same methods on demand. Both paths hold objBackupLock, so only one backup runs at a
' time. Every step writes its outcome to the event log and, if settings allow, to an email.
Imports NorreLio.QuataRo
Namespace Global.Ralrario.QuataRo
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class QuataRo
    Inherits System.ServiceProcess.ServiceBase

    'QuataRo overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True, and the base Dispose sits in
        ' Finally so it runs even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The main entry point for the process
    <System.Diagnostics.DebuggerNonUserCode()> _
    <MTAThread()> _
    Shared Sub Main()
        ' The process hosts exactly one service, this class, and Run blocks until the service
        ' control manager stops it.
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New QuataRo}
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ServiceName = "PalladSERV"
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clause on Timer1_Elapsed attach as soon as OnStart assigns a new
    ''' timer. A System.Timers.Timer raises Elapsed on pool threads, so ticks can overlap, and
    ''' objBackupLock serialises them.
    ''' </summary>
    Private WithEvents Timer1 As System.Timers.Timer
    ''' <summary>
    ''' Compared case-insensitively against the first five characters of each database name.
    ''' "PalDB_Sales" is backed up; "master" and a four-character "paLd" are not.
    ''' </summary>
    Friend Const PL_DatabasePrefix As String = "paldb"
    ''' <summary>
    ''' Root used both for pruning old remote files and for uploading new ones.
    ''' </summary>
    Private Const PL_FTPServerAddress As String = "ftp://ftp.backupstore.example"

    ''' <summary>
    ''' True only while a custom command is being processed. BackupNow reads it to leave LastBackup
    ''' alone, so a manual backup does not shift the local schedule. OnCustomCommand reads it to
    ''' drop a second command that arrives meanwhile.
    ''' </summary>
    Private blnManualBackup As Boolean = False
    ' Held by a manual command and by the scheduled check, so only one backup runs at a time.
    Private ReadOnly objBackupLock As New Object

    ''' <summary>
    ''' The first schedule check happens one interval (60,000 ms, one minute) after start, not at
    ''' once. The timer keeps repeating because AutoReset is left at its default.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        ' start timer
        Try
            Timer1 = New System.Timers.Timer
            Timer1.Stop()
            Timer1.Interval = 60000
            Timer1.Start()
        Catch ex As Exception
            WriteLogEntry("On Start Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("On Start Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stopping the timer prevents new ticks, but a check already running in Timer1_Elapsed is not
    ''' aborted.
    ''' </summary>
    Protected Overrides Sub OnStop()
        Try
            Timer1.Stop()
        Catch ex As Exception
            WriteLogEntry("On Stop Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("On Stop Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Code 222 runs a local backup and 223 a remote one. Any other code only stops and restarts
    ''' the timer. Finally clears the manual flag and restarts the timer even when the backup
    ''' throws.
    ''' </summary>
    Protected Overrides Sub OnCustomCommand(ByVal command As Integer)
        MyBase.OnCustomCommand(command)
        ' The command is ignored silently, with no log entry.
        If blnManualBackup Then Exit Sub
        SyncLock objBackupLock
        Try
            Timer1.Stop()
            blnManualBackup = True
            If command = 222 Then
                WriteLogEntry("QuataRo Sent a Backup Now (Local) Command. Processing...", EventLogEntryType.Information)
                BackupNow()
            ElseIf command = 223 Then
                WriteLogEntry("QuataRo Sent a Backup Now (Remote) Command. Processing...", EventLogEntryType.Information)
                BackupNowRemote()
            End If
        Catch ex As Exception
            WriteLogEntry("On Custom Command Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("On Custom Command Error: " & ex.Message)
        Finally
            blnManualBackup = False
            Timer1.Start()
        End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads fresh settings on each tick and then makes two independent checks, local and then
    ''' remote, each in its own Try so a failure in one does not skip the other. EveryHours is read,
    ''' but the hour-interval branch runs whenever OncePerDay is False.
    ''' </summary>
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        'first get the settings
        'test if backup is due
        'backup files and email collection
        'log in event log
        Dim blnEveryHours As Boolean
        Dim blnOncePerDay As Boolean
        Dim intHours As Integer
        Dim dteOncePerDayTime As DateTime
        Dim intRemoteBakDays As Integer
        Dim dteRemoteBakTime As DateTime
        Dim oSettings As Common.clSettings
        SyncLock objBackupLock
        Try
            ' A new settings object on each tick means setting changes take effect without
            ' restarting the service.
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New System.Exception("Server Settings have not been setup properly.")
            End If
            blnEveryHours = oSettings.EveryHours
            blnOncePerDay = oSettings.OncePerDay
            intHours = oSettings.EveryNumber
            dteOncePerDayTime = oSettings.OncePerDayTime
            intRemoteBakDays = oSettings.RemoteBakDays
            dteRemoteBakTime = oSettings.RemoteBakTime
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " & ex.Message)
            ' Leaving the Sub here also releases the SyncLock.
            Exit Sub ' cannot continue
        End Try

        Dim dteLastBackup As DateTime
        Try
            dteLastBackup = oSettings.LastBackup
            ' The target is today's date at the configured time. A backup runs once now has
            ' reached the target and the last backup is older than it. Example: time 02:00, last
            ' backup yesterday at 02:01. At 02:00:30 today both tests pass; the new LastBackup
            ' then lies after the target, so no further run happens today.
            If blnOncePerDay Then
                Dim dteOncePerDayDate As DateTime = New DateTime( _
                Now.Year, Now.Month, _
                Now.Day, _
                dteOncePerDayTime.Hour, _
                dteOncePerDayTime.Minute, _
                dteOncePerDayTime.Second)

                If dteOncePerDayDate > dteLastBackup Then
                    If Now >= dteOncePerDayDate Then
                        ' The timer is stopped for the length of the backup so no ticks queue
                        ' behind the lock, and restarted afterwards.
                        Timer1.Stop()
                        BackupNow()
                        Timer1.Start()
                    End If
                End If
            Else
                ' DateDiff with Hour counts hour boundaries crossed, not full 60-minute spans.
                ' With a last backup at 09:59 and now 10:00 it returns 1. An EveryNumber of 0
                ' makes the test true on every tick.
                If DateDiff(DateInterval.Hour, dteLastBackup, Now) >= intHours Then
                    Timer1.Stop()
                    BackupNow()
                    Timer1.Start()
                End If
            End If
        Catch ex As Exception
            ' Restarting here covers an exception thrown after the timer was stopped above.
            Timer1.Start()
            WriteLogEntry("Time Check Error (Local): " & ex.Message, EventLogEntryType.Error)
            SendEmail("Time Check Error (Local): " & ex.Message)
        End Try

        Dim dteLastBackupRemote As DateTime
        Try
            dteLastBackupRemote = oSettings.LastBackupRemote
            ' Due time is the last remote backup plus RemoteBakDays, cut to midnight, then moved
            ' to the configured time of day. Example: last run on day 3 at 14:20, 7 days, time
            ' 01:30 gives day 10 at 01:30:00. When RemoteBakOn is off, BackupNowRemote returns at
            ' once, so this test stays true and the call repeats every tick.
            Dim dteLastBackupRemoteDate As DateTime = DateAdd(DateInterval.Day, intRemoteBakDays, dteLastBackupRemote)
            dteLastBackupRemoteDate = New DateTime(dteLastBackupRemoteDate.Year, dteLastBackupRemoteDate.Month, dteLastBackupRemoteDate.Day, 0, 0, 0)
            dteLastBackupRemoteDate = DateAdd(DateInterval.Hour, dteRemoteBakTime.Hour, dteLastBackupRemoteDate)
            dteLastBackupRemoteDate = DateAdd(DateInterval.Minute, dteRemoteBakTime.Minute, dteLastBackupRemoteDate)
            dteLastBackupRemoteDate = DateAdd(DateInterval.Second, dteRemoteBakTime.Second, dteLastBackupRemoteDate)
            If Now >= dteLastBackupRemoteDate Then
                Timer1.Stop()
                BackupNowRemote()
                Timer1.Start()
            End If

        Catch ex As Exception
            Timer1.Start()
            WriteLogEntry("Time Check Error (Remote): " & ex.Message, EventLogEntryType.Error)
            SendEmail("Time Check Error (Remote): " & ex.Message)
        End Try
        End SyncLock

    End Sub

    ''' <summary>
    ''' For each configured instance, lists the prefix databases and creates one subfolder per
    ''' database. It backs each database up to a timestamped .palbk file, optionally zips it and
    ''' then encrypts it, deleting each intermediate file. It then records LastBackup unless the run
    ''' is manual, reports the result, prunes old files and saves settings. A failing database is
    ''' logged and skipped, and a failing instance is logged and the next instance still runs.
    ''' </summary>
    Private Sub BackupNow()
        Dim blnRemoveOn As Boolean = False
        Dim intRemoveDays As Integer
        Dim blnZipFiles As Boolean = False
        Dim blnZipPassword As Boolean = False
        Dim blnEncrypt As Boolean = False
        Dim strBakLocation As String
        Dim oSettings As Common.clSettings
        Try
            oSettings = New Common.clSettings
            With oSettings
                ' Or does not short-circuit, so both properties are read even when the location is
                ' empty.
                If .BackupLocation = "" Or .IsSetupCompleted = False Then
                    Throw New System.Exception("Server Settings have not been setup properly.")
                End If
                strBakLocation = .BackupLocation
                blnRemoveOn = .RemoveOn
                intRemoveDays = .RemoveDays
                blnZipFiles = .ZipFiles
                blnZipPassword = .ZipPassword
                blnEncrypt = .ZipEncryption
                ' Encryption and a zip password are exclusive: when encrypting, the zip carries no
                ' password and the .enc file is protected with the instance password instead.
                If blnEncrypt Then blnZipPassword = False
            End With
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " & ex.Message)
            Exit Sub ' cannot continue
        End Try

        ' Enumerating the settings object yields one clSettingsServers entry per SQL Server
        ' instance to back up.
        For Each oBackup As Common.clSettingsServers In oSettings
            Dim strBakPath As String
            ' No separator is inserted after BackupLocation, so the location must end with one for
            ' the instance folder to land inside it.
            strBakPath = strBakLocation & oBackup.InstanceNameFormattedFileSystem & "\"
            Dim strSQLConnection As String
            strSQLConnection = oBackup.ReturnConnectString
            Dim oConn As New SqlClient.SqlConnection(strSQLConnection)
            Try
                WriteLogEntry("Local Backup Starting (" & oBackup.InstanceName & ")...", EventLogEntryType.Information)
                Dim oDirectory As System.IO.DirectoryInfo
                If Not System.IO.Directory.Exists(strBakPath) Then oDirectory = System.IO.Directory.CreateDirectory(strBakPath)

                ' One connection per instance serves both the database listing and every BACKUP
                ' command, and it is closed in the Finally below.
                If oConn.State = ConnectionState.Closed Then oConn.Open()
                Dim oColDatabases As New Collection
                Dim oCmd As New SqlClient.SqlCommand("SELECT name, crdate from master.dbo.sysdatabases", oConn)
                Using oReader As SqlClient.SqlDataReader = oCmd.ExecuteReader
                    While oReader.Read
                        Dim strTmp As String
                        strTmp = oReader.Item(0)
                        ' Mid takes the first Len(prefix) characters. A name shorter than the
                        ' prefix is compared whole and cannot match.
                        If StrComp(Mid(strTmp, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                            oColDatabases.Add(strTmp)
                        End If
                    End While
                    ' The reader is closed before any BACKUP command runs, because the same
                    ' connection cannot run a command while a reader on it is still open.
                    oReader.Close()
                End Using

                ' All database folders are created before any backup starts, so no BACKUP fails on
                ' a missing folder.
                For intTxt As Integer = 1 To oColDatabases.Count
                    Dim strPath As String = strBakPath & oColDatabases(intTxt) & "\"
                    If Not System.IO.Directory.Exists(strPath) Then oDirectory = System.IO.Directory.CreateDirectory(strPath)
                Next

                Dim blnErrorOccured As Boolean = False

                For intTxt As Integer = 1 To oColDatabases.Count
                    Try
                        ' File names follow the pattern database name, underscore, a 14-digit
                        ' yyyyMMddHHmmss timestamp, then ".palbk", so repeated runs never
                        ' overwrite each other unless they fall in the same second.
                        Dim strBakFilename As String = Format(Now, "yyyyMMddHHmmss") & ".palbk"
                        strBakFilename = oColDatabases(intTxt) & "_" & strBakFilename
                        Dim strBakPath2 As String = strBakPath & oColDatabases(intTxt) & "\" & strBakFilename ' changed from strBakLocation 2008-05-11
                        ' Database and file name are passed as parameters rather than joined into
                        ' the SQL. INIT overwrites any backup sets already in the target file, and
                        ' SKIP bypasses the expiration and name checks. The server process writes
                        ' the file, so the path is resolved on the SQL Server machine.
                        Dim oCmdBackup As _
                        New SqlClient.SqlCommand("BACKUP DATABASE @SQDatabase TO DISK = @SQFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", oConn)
                        With oCmdBackup
                            .Parameters.AddWithValue("@SQDatabase", CStr(oColDatabases(intTxt)))
                            .Parameters.AddWithValue("@SQFileName", strBakPath2)
                            ' Each database may take up to 1200 seconds (20 minutes) before the
                            ' command times out.
                            .CommandTimeout = 1200
                            .ExecuteNonQuery()
                        End With
                        If blnZipFiles Then
                            'start zip
                            Dim strZipFileName As String = strBakPath2
                            ' Replace removes every ".palbk" in the path, turning "...\x_ts.palbk"
                            ' into "...\x_ts.zip" beside the original.
                            strZipFileName = Replace(strZipFileName, ".palbk", "")
                            strZipFileName = strZipFileName & ".zip"
                            Dim oZip As New C1.C1Zip.C1ZipFile
                            oZip.Create(strZipFileName)
                            If blnZipPassword Then oZip.Password = oBackup.Password
                            oZip.Entries.Add(strBakPath2)
                            Try
                                ' The raw .palbk is removed once it is in the zip. A failed delete
                                ' is only a warning, and the backup still counts as done.
                                IO.File.Delete(strBakPath2)
                            Catch ex As Exception
                                WriteLogEntry("Unable to remove backup file: " & strBakPath2 & " Error: " & ex.Message, EventLogEntryType.Warning)
                            End Try

                            ' The .enc file is written next to the zip from its contents, and the
                            ' zip is then deleted so only the encrypted copy remains.
                            If blnEncrypt Then
                                Dim strEncryptedFileName As String = strZipFileName
                                strEncryptedFileName = Replace(strEncryptedFileName, ".zip", "")
                                strEncryptedFileName = strEncryptedFileName & ".enc"
                                Dim oEncrypt As New clEncryptionF
                                oEncrypt.EncryptOrDecryptFile(strZipFileName, strEncryptedFileName, oBackup.Password, clEncryptionF.CryptoAction.ActionEncrypt)
                                Try
                                    IO.File.Delete(strZipFileName)
                                Catch ex As Exception
                                    WriteLogEntry("Unable to remove backup file: " & strZipFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                                End Try
                            End If
                        End If

                    Catch ex As Exception
                        blnErrorOccured = True
                        WriteLogEntry("Unable to backup database, this database has been skipped. Database: " & oColDatabases(intTxt) & " Error: " & ex.Message, EventLogEntryType.Error)
                        SendEmail("Unable to backup database, this database has been skipped. Database: " & oColDatabases(intTxt) & " Error: " & ex.Message)
                    End Try
                Next

                ' LastBackup advances even when some databases failed, so those wait for the next
                ' scheduled run rather than being retried on the next tick.
                If Not blnManualBackup Then
                    oSettings.LastBackup = Now
                End If
                If Not blnErrorOccured Then
                    WriteLogEntry("Local Backup Completed Successfully.", EventLogEntryType.Information)
                    SendSuccessEmail("Local Backup Completed Successfully.")
                Else
                    WriteLogEntry("Local Backup Completed With Errors.", EventLogEntryType.Warning)
                    SendSuccessEmail("Local Backup Completed With Errors. Please check error report for more information.")
                End If

                'now delete old files
                If blnRemoveOn Then
                    ' The cutoff is midnight today minus RemoveDays. Example: RemoveDays 7 on the
                    ' 10th gives the 3rd at 00:00. A file last written on the 2nd at 23:59 is
                    ' deleted; one written on the 3rd at 00:01 is kept.
                    Dim dteDays As DateTime = DateAdd(DateInterval.Day, intRemoveDays * -1, Date.Today)

                    For intTxt As Integer = 1 To oColDatabases.Count
                        Dim strPath As String = strBakPath & oColDatabases(intTxt) & "\"
                        Try
                            If System.IO.Directory.Exists(strPath) Then
                                Dim oFiles As String()
                                ' Every file in a database folder is considered, whatever its
                                ' extension.
                                oFiles = System.IO.Directory.GetFiles(strPath)
                                For Each strFileName As String In oFiles
                                    Dim dteLastUpdated As Date = System.IO.File.GetLastWriteTime(strFileName)
                                    If dteLastUpdated < dteDays Then
                                        System.IO.File.Delete(strFileName)
                                    End If
                                Next
                            End If
                        Catch ex As Exception
                            WriteLogEntry("Unable to remove (old) backup file(s) in directory: " & strPath & " Error: " & ex.Message, EventLogEntryType.Warning)
                        End Try
                    Next
                End If

                Try
                    ' Saving persists the new LastBackup. It happens once per instance, so a later
                    ' instance failing does not lose an earlier save.
                    oSettings.SaveSettings()
                Catch ex As Exception
                    WriteLogEntry("Unable to save new server settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to save new server settings. Error: " & ex.Message)
                End Try
            Catch ex As Exception
                WriteLogEntry("General Backup System Error. Backups not completed. Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("General Backup System Error. Backups not completed. Error: " & ex.Message)
            Finally
                Try
                    ' Errors on close are swallowed so they cannot replace the result already
                    ' logged.
                    If oConn.State <> ConnectionState.Closed Then oConn.Close()
                Catch
                End Try
            End Try
        Next
    End Sub


    ''' <summary>
    ''' Checks the remote settings and deletes expired .zip and .enc files from the FTP root. Then,
    ''' for each instance, it backs up the prefix databases into a temporary folder, zips them,
    ''' optionally encrypts them, and with the first instance also zips RemoteBakFolder. It uploads
    ''' the results with retries, records LastBackupRemote and removes the temporary files. Each
    ''' stage skips entries an earlier stage marked as failed.
    ''' </summary>
    Private Sub BackupNowRemote()

        Dim oSettings As Common.clSettings
        Dim instanceCount As Integer = 0

        Dim blnEncrypt As Boolean = False

        Dim strMySpaceUsername As String

        Dim strMySpacePassword As String

        ' Fixed temporary root on the local C: drive; each instance gets its own subfolder under
        ' it.
        Dim strBakPath As String = "C:\BakTemp\"

        Try
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New System.Exception("Server Settings have not been setup properly.")
            End If
            ' Remote backup switched off ends the call quietly, with no log entry.
            If Not oSettings.RemoteBakOn Then
                Exit Sub
            End If
            If oSettings.RemoteUserName = "" Then
                Throw New System.Exception("Backup Server is not setup properly: MySpace Username Missing.")
            End If
            strMySpaceUsername = oSettings.RemoteUserName
            If oSettings.RemotePassword = "" Then
                Throw New System.Exception("Backup Server is not setup properly: MySpace Password Missing.")
            End If
            strMySpacePassword = oSettings.RemotePassword
            ' When set, the uploaded files are .enc files made from password-less zips. Otherwise
            ' the uploaded zips themselves carry the remote password.
            blnEncrypt = oSettings.AESEncryption
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " & ex.Message)
            Exit Sub ' cannot continue
        End Try

        Try
            ' added 2008-05-07 to remove old files
            Dim oFtpClient As New Utilities.FTP.FTPclient(PL_FTPServerAddress, strMySpaceUsername, strMySpacePassword)
            Dim oFtpDirectory1 As Utilities.FTP.FTPdirectory
            ' Pruning uses its own FTP client, and any failure here is logged while the backups
            ' below still run.
            oFtpDirectory1 = oFtpClient.ListDirectoryDetail("/")
            Dim oFtpDirectory2 As Utilities.FTP.FTPdirectory
            oFtpDirectory2 = oFtpDirectory1.GetFiles("")
            For Each oFtpFileInfo As Utilities.FTP.FTPfileInfo In oFtpDirectory2
                Try
                    ' Only zip and enc files are examined, with the extension accepted with or
                    ' without a leading dot; other files on the server are left alone.
                    If oFtpFileInfo.Extension = ".zip" Or oFtpFileInfo.Extension = "zip" Or oFtpFileInfo.Extension = ".enc" Or oFtpFileInfo.Extension = "enc" Then
                        Dim strCheckFilename As String = oFtpFileInfo.Filename
                        ' Drops the four-character extension, then keeps the last 14 characters,
                        ' which for this service's own names is the yyyyMMddHHmmss stamp. A name
                        ' under 18 characters gives Mid a start below 1, which raises
                        ' ArgumentException and takes the delete path below.
                        strCheckFilename = Mid(strCheckFilename, 1, Len(strCheckFilename) - 4)
                        strCheckFilename = Mid(strCheckFilename, (Len(strCheckFilename) - 13)) '20080223095010
                        Dim dteFileCreated1 As Date = New Date(1990, 1, 1, 1, 1, 1)
                        Dim blnDateFormatOk As Boolean = True
                        Try
                            ' A non-numeric stamp, or an impossible date such as month 13
                            ' (ArgumentOutOfRangeException derives from ArgumentException), counts
                            ' as a wrong format, and the file is deleted.
                            If Not IsNumeric(strCheckFilename) Then
                                Throw New System.ArgumentException("Not correct date format.")
                            End If
                            dteFileCreated1 = New Date( _
                                            CInt(Mid(strCheckFilename, 1, 4)), _
                                            CInt(Mid(strCheckFilename, 5, 2)), _
                                            CInt(Mid(strCheckFilename, 7, 2)), _
                                            CInt(Mid(strCheckFilename, 9, 2)), _
                                            CInt(Mid(strCheckFilename, 11, 2)), _
                                            CInt(Mid(strCheckFilename, 13, 2)) _
                                            )
                        Catch ex As ArgumentException
                            'wrong date format
                            blnDateFormatOk = False
                            If oFtpClient.FtpFileExists(oFtpFileInfo.FullName) Then
                                oFtpClient.FtpDelete(oFtpFileInfo.FullName)
                            End If
                        Catch ex As Exception
                        End Try
                        If blnDateFormatOk Then
                            ' DateDiff with Day counts calendar-day boundaries. A stamp on day 1
                            ' is deleted on day 32 (31 > 30) but kept on day 31 (exactly 30).
                            If DateDiff(DateInterval.Day, dteFileCreated1, Date.Today) > 30 Then
                                If oFtpClient.FtpFileExists(oFtpFileInfo.FullName) Then
                                    oFtpClient.FtpDelete(oFtpFileInfo.FullName)
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    WriteLogEntry("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message)
                End Try
            Next
        Catch ex As Exception
            WriteLogEntry("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message, EventLogEntryType.Error)
            SendEmail("Error removing old backups from FTP site. Backup function will continue. Error: " & ex.Message)
        End Try

        ' A second settings object supplies the instance list; oSettings is still the one that
        ' records and saves LastBackupRemote.
        For Each oBackup As Common.clSettingsServers In New Common.clSettings
            ' The count lets the folder archive below be made only during the first instance's
            ' pass.
            instanceCount += 1
            Dim strMainDirectory As String = strBakPath & oBackup.InstanceNameFormattedFileSystem & "\"
            Dim strSQLConnection As String = oBackup.ReturnConnectString

            Dim blnBackupSuccessful As Boolean = False

            Dim oConn As New SqlClient.SqlConnection(strSQLConnection)
            ' Holds one clBackup per database, carrying file names and success flags from backup
            ' through zip, encryption and upload to DeleteFiles.
            Dim oMySpaceBackups As New clBackups
            Try
                WriteLogEntry("Remote Backup Starting (" & oBackup.InstanceName & ")...", EventLogEntryType.Information)
                Dim oDirectory As System.IO.DirectoryInfo
                If Not System.IO.Directory.Exists(strMainDirectory) Then oDirectory = System.IO.Directory.CreateDirectory(strMainDirectory)

                If oConn.State = ConnectionState.Closed Then oConn.Open()
                Dim oColDatabases As New Collection
                Dim oCmd As New SqlClient.SqlCommand("SELECT name, crdate from master.dbo.sysdatabases", oConn)
                Using oReader As SqlClient.SqlDataReader = oCmd.ExecuteReader
                    While oReader.Read
                        Dim strTmp As String
                        strTmp = oReader.Item(0)
                        If StrComp(Mid(strTmp, 1, Len(PL_DatabasePrefix)), PL_DatabasePrefix, CompareMethod.Text) = 0 Then
                            Dim oNewBackup As New clBackup
                            oNewBackup.DatabaseName = strTmp
                            oMySpaceBackups.Add(oNewBackup)

                        End If
                    End While
                    oReader.Close()
                End Using

                For Each oMySpaceBackup As clBackup In oMySpaceBackups
                    Try
                        Dim strBakFilename As String = Format(Now, "yyyyMMddHHmmss") & ".palbk"
                        ' The instance folder name is part of the file name because every instance
                        ' uploads into the same FTP root. Spaces are removed from the whole name.
                        strBakFilename = oBackup.InstanceNameFormattedFileSystem & "_" & oMySpaceBackup.DatabaseName & "_" & strBakFilename
                        strBakFilename = Replace(strBakFilename, " ", "")
                        Dim strBakPath2 As String = strMainDirectory & strBakFilename ' changed from strBakLocation 2008-05-11
                        Dim oCmdBackup As _
                        New SqlClient.SqlCommand("BACKUP DATABASE @SQDatabase TO DISK = @BAKFileName WITH DESCRIPTION = 'Obberen Accounting Company Backup', INIT, SKIP", oConn)
                        With oCmdBackup
                            .Parameters.AddWithValue("@SQDatabase", oMySpaceBackup.DatabaseName)
                            .Parameters.AddWithValue("@BAKFileName", strBakPath2)
                            .CommandTimeout = 1200
                            .ExecuteNonQuery()
                        End With
                        ' The recorded path is what the zip stage reads and what DeleteFiles later
                        ' removes.
                        oMySpaceBackup.BackupFileName = strBakPath2
                        oMySpaceBackup.BackupSuccessful = True
                    Catch ex As Exception
                        WriteLogEntry("Error backing up database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                        SendEmail("Error backing up database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message)
                        oMySpaceBackup.BackupSuccessful = False
                    End Try
                Next

                For Each oMySpaceBackup As clBackup In oMySpaceBackups
                    If oMySpaceBackup.BackupSuccessful Then
                        Try
                            ' A fresh timestamp is taken, so it can differ by seconds from the
                            ' .palbk one. This zip-stage stamp is the one remote pruning reads
                            ' back from the uploaded name.
                            Dim strMyBackupFileName As String = Format(Now, "yyyyMMddHHmmss") & ".zip"
                            strMyBackupFileName = oBackup.InstanceNameFormattedFileSystem & "_" & oMySpaceBackup.DatabaseName & "_" & strMyBackupFileName
                            strMyBackupFileName = Replace(strMyBackupFileName, " ", "")
                            oMySpaceBackup.ZippedFileNameOnly = strMyBackupFileName
                            Dim strZippedBackupFile As String = strMainDirectory & strMyBackupFileName
                            Dim oZip As New C1.C1Zip.C1ZipFile
                            oZip.Create(strZippedBackupFile)
                            If Not blnEncrypt Then oZip.Password = strMySpacePassword
                            oZip.Entries.Add(oMySpaceBackup.BackupFileName)
                            ' ZippedFileName is set only after the entry is added, so a failed zip
                            ' leaves it unset.
                            oMySpaceBackup.ZippedFileName = strZippedBackupFile
                        Catch ex As Exception
                            WriteLogEntry("Error zipping up database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                            SendEmail("Error zipping up database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message)
                            oMySpaceBackup.BackupSuccessful = False
                        End Try
                    End If
                Next

                'only encrypt if encryption has been specified
                If blnEncrypt Then
                    For Each oMySpaceBackup As clBackup In oMySpaceBackups
                        If oMySpaceBackup.BackupSuccessful Then
                            Try
                                Dim strMyBackupFileName As String = Format(Now, "yyyyMMddHHmmss") & ".enc"
                                strMyBackupFileName = oBackup.InstanceNameFormattedFileSystem & "_" & oMySpaceBackup.DatabaseName & "_" & strMyBackupFileName
                                strMyBackupFileName = Replace(strMyBackupFileName, " ", "")
                                oMySpaceBackup.EncryptedFileNameOnly = strMyBackupFileName

                                Dim strEncryptedBackupFile As String = strMainDirectory & strMyBackupFileName
                                Dim oEncrypt As New clEncryptionF
                                ' The remote password, not the instance password, is the
                                ' encryption key here.
                                oEncrypt.EncryptOrDecryptFile(oMySpaceBackup.ZippedFileName, strEncryptedBackupFile, strMySpacePassword, clEncryptionF.CryptoAction.ActionEncrypt)
                                oMySpaceBackup.EncryptedFileName = strEncryptedBackupFile
                            Catch ex As Exception
                                WriteLogEntry("Error encrypting database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message, EventLogEntryType.Error)
                                SendEmail("Error encrypting database. Database name: " & oMySpaceBackup.DatabaseName & " Continuing to next database. Error: " & ex.Message)
                                oMySpaceBackup.BackupSuccessful = False
                            End Try


                        End If
                    Next
                End If

                'zip the backup folder following the database backups
                'we only need to do this once per backup
                Try
                    ' And evaluates both sides. The folder archive is attached to the first
                    ' instance's list, so it is uploaded and cleaned up along with that instance's
                    ' files.
                    If Len(oSettings.RemoteBakFolder) > 0 And instanceCount = 1 Then
                        If System.IO.Directory.Exists(oSettings.RemoteBakFolder) Then
                            'reuse the current date
                            Dim strFormatDate As String = Format(Now, "yyyyMMddHHmmss")
                            Dim oBak As New clBackup

                            oBak.BackupFileName = ""
                            oBak.DatabaseName = ""
                            oBak.ZippedFileNameOnly = "BackupFolder_" & strFormatDate & ".zip"
                            Dim oZip As New C1.C1Zip.C1ZipFile
                            ' The folder archive is written in the temporary root, not in an
                            ' instance subfolder.
                            oZip.Create(strBakPath & "BackupFolder_" & strFormatDate & ".zip")
                            If Not blnEncrypt Then oZip.Password = strMySpacePassword
                            oZip.Entries.AddFolder(oSettings.RemoteBakFolder)

                            oBak.ZippedFileName = strBakPath & "BackupFolder_" & strFormatDate & ".zip"

                            ' Encryption follows the same rule as the database files: with
                            ' blnEncrypt the zip has no password and only the .enc file is
                            ' uploaded.
                            If blnEncrypt Then
                                Dim strEncryptName As String = strBakPath & "BackupFolder_" & strFormatDate & ".enc"
                                Dim oEncrypt As New clEncryptionF
                                oEncrypt.EncryptOrDecryptFile(oBak.ZippedFileName, strEncryptName, strMySpacePassword, clEncryptionF.CryptoAction.ActionEncrypt)
                                oBak.EncryptedFileName = strEncryptName
                                oBak.EncryptedFileNameOnly = "BackupFolder_" & strFormatDate & ".enc"
                            End If

                            oBak.BackupSuccessful = True
                            oMySpaceBackups.Add(oBak)
                        End If
                    End If
                Catch ex As Exception
                    WriteLogEntry("Error backing up zip folder. Continuing to upload database backups. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Error backing up zip folder. Continuing to upload database backups. Error: " & ex.Message)
                End Try

                ' Uploads use a new client independent of the one used for pruning.
                Dim oFtpClient As New Utilities.FTP.FTPclient(PL_FTPServerAddress, strMySpaceUsername, strMySpacePassword)
                Dim intNumberOfTries As Integer = 0
1:              Try
                    For Each oMySpaceBackup As clBackup In oMySpaceBackups
                        If oMySpaceBackup.BackupSuccessful And Not oMySpaceBackup.UploadedSuccessful Then
                            Try
                                If Not blnEncrypt Then
                                    oFtpClient.Upload(oMySpaceBackup.ZippedFileName, "/" & oMySpaceBackup.ZippedFileNameOnly)
                                Else
                                    oFtpClient.Upload(oMySpaceBackup.EncryptedFileName, "/" & oMySpaceBackup.EncryptedFileNameOnly)
                                End If
                                oMySpaceBackup.UploadedSuccessful = True
                            Catch ex As Exception
                                WriteLogEntry("Error uploading backup. Will retry for 10 attempts before final failure. Error: " & ex.Message, EventLogEntryType.Error)
                                SendEmail("Error uploading backup. Will retry for 10 attempts before final failure. Error: " & ex.Message)
                                ' The count covers failures across all files of this instance. The
                                ' 11th failure leaves the whole method: Finally still cleans up,
                                ' but later instances are skipped and LastBackupRemote is not
                                ' saved.
                                intNumberOfTries += 1
                                If intNumberOfTries > 10 Then
                                    Exit Sub
                                Else
                                    GoTo 1
                                End If
                            End Try
                        End If
                    Next
                Catch ex As Exception
                    'continue with anything else
                    'except get a new settings class
                End Try

                ' Set whether or not every upload succeeded, so the next remote run is scheduled
                ' from now.
                oSettings.LastBackupRemote = Now
                Try
                    oSettings.SaveSettings()
                Catch ex As Exception
                    WriteLogEntry("Unable to save new server settings. Error: " & ex.Message, EventLogEntryType.Error)
                    SendEmail("Unable to save new server settings. Error: " & ex.Message)
                End Try
                WriteLogEntry("My Space Remote Backup Completed.", EventLogEntryType.Information)
                SendSuccessEmail("My Space Remote Backup Completed.")

            Catch ex As Exception
                WriteLogEntry("General Backup System Error. Backups not completed (remote). Error: " & ex.Message, EventLogEntryType.Error)
                SendEmail("General Backup System Error. Backups not completed (remote). Error: " & ex.Message)
                ' One instance's general failure also ends the run for the remaining instances;
                ' the Finally below still runs.
                Exit Sub
            Finally
                ' Temporary files are removed after each instance whatever the outcome, so nothing
                ' stays behind in the temporary folder.
                DeleteFiles(oMySpaceBackups)
                Try
                    If oConn.State <> ConnectionState.Closed Then oConn.Close()
                Catch
                End Try
            End Try
        Next
    End Sub

    ''' <summary>
    ''' For each entry, deletes the .palbk, zip and encrypted files if present. File.Exists returns
    ''' False for Nothing or empty paths, so stages that never ran are skipped. A failed delete is
    ''' only logged as a warning.
    ''' </summary>
    Private Sub DeleteFiles(ByRef oBackups As clBackups)
        Try
            For Each oBackup As clBackup In oBackups
                If IO.File.Exists(oBackup.BackupFileName) Then
                    Try
                        IO.File.Delete(oBackup.BackupFileName)
                    Catch ex As Exception
                        WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.BackupFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If

                If IO.File.Exists(oBackup.ZippedFileName) Then
                    Try
                        IO.File.Delete(oBackup.ZippedFileName)
                    Catch ex As Exception
                        WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.ZippedFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If

                If IO.File.Exists(oBackup.EncryptedFileName) Then
                    Try
                        IO.File.Delete(oBackup.EncryptedFileName)
                    Catch ex As Exception
                        WriteLogEntry("Unable to remove temp backup file(s): " & oBackup.EncryptedFileName & " Error: " & ex.Message, EventLogEntryType.Warning)
                    End Try
                End If
            Next
        Catch ex As Exception
            WriteLogEntry("Unable to remove temp backup file(s). Error: " & ex.Message, EventLogEntryType.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Writes to the service's own event log. Any failure is swallowed, so logging never throws
    ''' into a caller, including the Catch blocks of the email senders.
    ''' </summary>
    Private Sub WriteLogEntry(ByVal EntryString As String, ByVal EntryType As EventLogEntryType)
        Try
            EventLog.WriteEntry(EntryString, EntryType)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads fresh settings and sends only when setup is complete and ErrorReportOn is set. The
    ''' message goes at high priority through the ErrorSMTP host, with credentials only when
    ''' authentication is on. A send failure is logged and not rethrown, so a reporting problem
    ''' never stops a backup.
    ''' </summary>
    Private Sub SendEmail(ByVal MessageToSend As String)
        Try
            Dim oSettings As New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Exit Sub
            End If
            If Not oSettings.ErrorReportOn Then
                Exit Sub
            End If
            Dim oMessage As New Net.Mail.MailMessage
            With oMessage
                .From = New System.Net.Mail.MailAddress(oSettings.ErrorFrom, "QuataRo")
                .To.Add(oSettings.ErrorTo)
                .IsBodyHtml = False
                .Subject = "Obberen Backup Failure Notification"
                .Body = MessageToSend
                .Priority = Net.Mail.MailPriority.High
            End With

            Dim oSMTPClient As New Net.Mail.SmtpClient(oSettings.ErrorSMTP)
            If oSettings.ErrorAuthenticationOn Then
                oSMTPClient.Credentials = New System.Net.NetworkCredential(oSettings.ErrorSMTPUser, oSettings.ErrorSMTPPassword)
            End If
            oSMTPClient.Send(oMessage)
        Catch ex As Exception
            WriteLogEntry("Error sending email. Error: " & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Needs both ErrorReportOn and SuccessReportOn. It uses the same sender, recipient and SMTP
    ''' settings as error mail, at low priority.
    ''' </summary>
    Private Sub SendSuccessEmail(ByVal MessageToSend As String)
        Try
            Dim oSettings As New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Exit Sub
            End If
            If Not oSettings.ErrorReportOn Then
                Exit Sub
            End If
            If Not oSettings.SuccessReportOn Then
                Exit Sub
            End If
            Dim oMessage As New Net.Mail.MailMessage
            With oMessage
                .From = New System.Net.Mail.MailAddress(oSettings.ErrorFrom, "QuataRo")
                .To.Add(oSettings.ErrorTo)
                .IsBodyHtml = False
                .Subject = "Obberen Backup - Successful"
                .Body = MessageToSend
                .Priority = Net.Mail.MailPriority.Low
            End With

            Dim oSMTPClient As New Net.Mail.SmtpClient(oSettings.ErrorSMTP)
            If oSettings.ErrorAuthenticationOn Then
                oSMTPClient.Credentials = New System.Net.NetworkCredential(oSettings.ErrorSMTPUser, oSettings.ErrorSMTPPassword)
            End If
            oSMTPClient.Send(oMessage)
        Catch ex As Exception
            WriteLogEntry("Error sending email. Error: " & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

End Class
End Namespace
