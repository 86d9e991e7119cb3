' Runs as a Windows service that drives a set of background jobs, each on its own
' System.Timers.Timer. OnStart creates and starts the timers and OnStop stops them, and both flag
' the service as on or off in the databases. Most Elapsed handlers follow one shape: read the
' server settings through Common.clSettings, log and e-mail then skip the tick if setup is
' incomplete or the read fails, and otherwise stop their own timer, run the job and start the
' timer again. The scheduled backup handler and the manual backup custom commands share
' objBackupLock, so the backup paths in this class run one after the other.
Imports NorreLio.QuataRo.Accounting
Imports NorreLio.QuataRo.ModCOM
Imports NorreLio.QuataRo.ModINV
Imports NorreLio.QuataRo.ModREP
Imports NorreLio.QuataRo.ModWEB
Imports NorreLio.QuataRo.StockCodes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QuataRo

    Inherits ServiceProcess.ServiceBase
#Region " To Note: "

    'All automated tasks here are performed for the clients Obberen Database.

#End Region

    ' Set TimerBackup.
    Private WithEvents TimerBackup As Timers.Timer
    Private WithEvents TimerROE As Timers.Timer
    Private WithEvents TimerECommerce As Timers.Timer
    Private WithEvents TimerEasyRoster As Timers.Timer
    Private WithEvents TimerPOD As Timers.Timer
    Private WithEvents TimerPromtek As Timers.Timer
    Private WithEvents TimerRelatedCompany As Timers.Timer
    Private WithEvents TimerAcumatica As Timers.Timer
    Private WithEvents TimerVecta As Timers.Timer

    ''' <summary>
    ''' Set while a manual backup started by OnCustomCommand is in progress. It is tested before the
    ''' lock is taken, so a command that arrives meanwhile sees True and is dropped rather than
    ''' queued behind the running backup.
    ''' </summary>
    Private blnManualBackup As Boolean = False
    ''' <summary>
    ''' Held by OnCustomCommand and TimerBackup_Elapsed around their backup work, so a manual backup
    ''' and a scheduled local or remote backup never run at the same time.
    ''' </summary>
    Private ReadOnly objBackupLock As New Object
    Friend Const PL_DatabasePrefix As String = "paldb"
    Private Const PL_FTPServerAddress As String = "ftp://files.vendor.example"

    Private lstDuplicateInvoices As New List(Of String)
    Private blnColumnExists As Boolean = False
    Public PL_ManStandardCost As Boolean = False
    Public PL_NonIntegratedStock As Boolean = False
    Public PL_DAFromSO As Boolean = False
    Public PL_HomeCurrencyCode As String = String.Empty
    Public PL_HomeCurrencyName As String = String.Empty
    Public PL_HomeCurrencySymbol As String = String.Empty
    Public PL_DepartmentsEnabled As Boolean = False
    Dim lngNextDocNumber As Int64 = 0
    Dim lngNextWIPNumber As Int64 = 0
    Dim oEnc As New clEncryption

#Region " Windows Service Tasks "

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Windows Service Tasks "

    ''' <summary>
    ''' Besides creating the timers, this re-saves the settings when needed and marks the service as
    ''' running in the databases. Timer handlers run on thread-pool threads, so the jobs below can
    ''' run alongside one another.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)

        ' Encrypt the database password.
        Dim oSettings As New Common.clSettings

        ' The settings are re-saved only when there are settings and they are still stored
        ' unencrypted. Any failure here is swallowed so the timers below are still created.
        Try
            If oSettings.Count > 0 Then
                If Not oSettings.IsEncrypted Then
                    oSettings.SaveSettings()
                End If
            End If
        Catch ex As Exception
            ' Do nothing.
        End Try

        ' Default timer interval setting: 5 minutes.
        Dim lngInterval As Long = 5 * 60 * 1000

        ' Initialise TimerBackup.
        Try
            ' Assigning to a WithEvents field attaches the handler declared with Handles
            ' TimerBackup.Elapsed, so no AddHandler call is needed.
            TimerBackup = New Timers.Timer

            ' Configure TimerBackup:
            TimerBackup.Stop()
            ' 5 * 60 * 1000 = 300000 ms, so the backup check, the exchange-rate update and the
            ' next timer each tick every five minutes. The backup handler then decides from its
            ' settings whether a backup is actually due.
            TimerBackup.Interval = lngInterval

            ' Start TimerBackup:
            TimerBackup.Start()

            TimerROE = New Timers.Timer

            TimerROE.Stop()
            TimerROE.Interval = lngInterval
            TimerROE.Start()

            TimerVecta = New Timers.Timer

            TimerVecta.Stop()
            TimerVecta.Interval = lngInterval
            TimerVecta.Start()

            ' The remaining delays come from settings in minutes. A value of 0 falls back to 60000
            ' ms (one minute), and any other value is multiplied by 60000, so 15 gives 900000 ms.
            ' Reusing lngInterval replaces the 300000 default for every timer set up from here on.
            lngInterval = oSettings.ECommerceTimeDelay

            TimerECommerce = New Timers.Timer

            TimerECommerce.Stop()
            If lngInterval = 0 Then
                TimerECommerce.Interval = 60000
            Else
                TimerECommerce.Interval = (lngInterval * 60000)
            End If
            TimerECommerce.Start()


            lngInterval = oSettings.PODTimeDelay

            TimerPOD = New Timers.Timer

            TimerPOD.Stop()
            If lngInterval = 0 Then
                TimerPOD.Interval = 60000
            Else
                TimerPOD.Interval = (lngInterval * 60000)
            End If
            TimerPOD.Start()


            lngInterval = oSettings.ERTimeDelay

            TimerEasyRoster = New Timers.Timer

            TimerEasyRoster.Stop()
            If lngInterval = 0 Then
                TimerEasyRoster.Interval = 60000
            Else
                TimerEasyRoster.Interval = (lngInterval * 60000)
            End If
            TimerEasyRoster.Start()

            lngInterval = oSettings.PromtekTimeDelay

            TimerPromtek = New Timers.Timer

            TimerPromtek.Stop()
            If lngInterval = 0 Then
                TimerPromtek.Interval = 60000
            Else
                TimerPromtek.Interval = (lngInterval * 60000)
            End If
            TimerPromtek.Start()

            lngInterval = oSettings.RelatedCompanyTimeDelay

            TimerRelatedCompany = New Timers.Timer

            TimerRelatedCompany.Stop()

            If lngInterval = 0 Then
                TimerRelatedCompany.Interval = 60000
            Else
                TimerRelatedCompany.Interval = (lngInterval * 60000)
            End If

            TimerRelatedCompany.Start()

            'Acumatica Integration
            TimerAcumatica = New Timers.Timer()
            TimerAcumatica.Stop()
            ' 1000 * 60 * 60 = 3600000 ms. This interval is fixed and not read from settings.
            TimerAcumatica.Interval = 1000 * 60 * 60 ' Every hour
            TimerAcumatica.Start()

            'update sever variable as on in database
            UpdateServerVariableInDatabases(True)
        Catch ex As Exception
            ' All timers are created inside one Try, so an exception partway through leaves the
            ' later timer fields as Nothing. The error is logged and mailed, and OnStart still
            ' returns normally.
            WriteLogEntry("On Start Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("On Start Error: " + ex.Message, "Obberen Backup Failure Notification")
        End Try
    End Sub

    Protected Overrides Sub OnStop()

        ' Stop TimerBackup.
        Try
            ' Each timer is tested for Nothing because OnStart may have failed before it created
            ' that timer.
            If TimerBackup IsNot Nothing Then TimerBackup.Stop()
            If TimerROE IsNot Nothing Then TimerROE.Stop()
            If TimerVecta IsNot Nothing Then TimerVecta.Stop()
            If TimerECommerce IsNot Nothing Then TimerECommerce.Stop()
            If TimerPOD IsNot Nothing Then TimerPOD.Stop()
            If TimerEasyRoster IsNot Nothing Then TimerEasyRoster.Stop()
            If TimerPromtek IsNot Nothing Then TimerPromtek.Stop()
            If TimerRelatedCompany IsNot Nothing Then TimerRelatedCompany.Stop()
            If TimerAcumatica IsNot Nothing Then TimerAcumatica.Stop()
            'update sever variable as off in database
            UpdateServerVariableInDatabases(False)
        Catch ex As Exception
            WriteLogEntry("On Stop Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("On Stop Error: " + ex.Message, "Obberen Backup Failure Notification")

        End Try
    End Sub

    ''' <summary>
    ''' Command 222 runs a local backup and 223 a remote one. Any other value still goes through the
    ''' stop, flag and restart steps without backing up.
    ''' </summary>
    Protected Overrides Sub OnCustomCommand(ByVal command As Integer)
        'Custom commands defined that are sent by the PSM (QuataRo Monitor).

        MyBase.OnCustomCommand(command)

        ' Make sure the Manual backup is not processed multiple times
        If Not blnManualBackup Then

            ' Taking the same lock as TimerBackup_Elapsed makes this command wait for any
            ' scheduled backup already in progress. The timer is also stopped so that no new tick
            ' is raised while the manual backup runs.
            SyncLock objBackupLock
            Try
                ' Stop TimerBackup.
                TimerBackup.Stop()

                ' Indicate that Manual Backup has started.
                blnManualBackup = True

                ' Manual Backup Now.
                If command = 222 Then
                    WriteLogEntry("QuataRo Sent a Backup Now (Local) Command. Processing...", EventLogEntryType.Information)
                    BackupNow()
                    'Manual Remote Backup Now.
                ElseIf command = 223 Then
                    WriteLogEntry("QuataRo Sent a Backup Now (Remote) Command. Processing...", EventLogEntryType.Information)
                    BackupNowRemote()
                End If

            Catch ex As Exception
                WriteLogEntry("On Custom Command Error: " + ex.Message, EventLogEntryType.Error)
                SendEmail("On Custom Command Error: " + ex.Message, "Obberen Backup Failure Notification")
            Finally
                ' Indicate that Manual Backup has ended.
                blnManualBackup = False

                'Start the TimerBackup from whether the backup fails or not
                TimerBackup.Start()
            End Try
            End SyncLock
        End If
    End Sub

#End Region

#Region " TimerBackup Tasks "

    ''' <summary>
    ''' Runs every five minutes and decides, from the stored last-backup times, whether a local
    ''' backup, a remote backup, both or neither are due on this tick.
    ''' </summary>
    Private Sub TimerBackup_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerBackup.Elapsed
        'Internal, scheduled, automatic backups are performed at intervals as defined in the AutoBackup table.

        Dim oSettings As Common.clSettings
        Dim blnOncePerDay As Boolean
        Dim intHours As Integer
        Dim intNumber As Integer
        Dim dtmOnceTime As Date
        Dim intRemoteBakDays As Integer
        Dim dtmRemoteBakTime As Date

        ' Check the settings.
        Try
            oSettings = New Common.clSettings
            ' The settings are read before the lock is taken. If setup is incomplete or the read
            ' throws, the tick ends after logging and e-mailing, and the timer keeps running
            ' because it was never stopped.
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            intHours = oSettings.EveryHours
            blnOncePerDay = oSettings.OncePerDay
            intNumber = oSettings.EveryNumber
            dtmOnceTime = oSettings.OncePerDayTime
            intRemoteBakDays = oSettings.RemoteBakDays
            dtmRemoteBakTime = oSettings.RemoteBakTime
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' The local and remote checks sit in separate Try blocks inside one lock. A failure in the
        ' local branch therefore still lets the remote schedule be checked on the same tick.
        SyncLock objBackupLock
        ' Backup Now
        Try
            ' Read current time setting.
            Dim dtmLastBackup As Date = oSettings.LastBackup

            ' Check if Once Per Day is set.
            If blnOncePerDay = True Then
                ' Compare the Last Backup time and the Once Per Day time.
                Dim dtmSchTime As Date = New Date(Now.Year, Now.Month, Now.Day, dtmOnceTime.Hour, dtmOnceTime.Minute, dtmOnceTime.Second)
                ' Determine if a scheduled backup time has passed since our Last Backup time.
                If dtmSchTime > dtmLastBackup Then
                    ' If the scheduled backup time has passed Last Backup time and the current time is >= sch time then perform a backup.
                    If Now >= dtmSchTime Then
                        ' Today's slot is built from the current date plus the configured time.
                        ' With 23:00 configured and a last backup at 23:05 the day before, the
                        ' slot is later than the last backup, so the first tick at or after 23:00
                        ' backs up. While LastBackup is at or after today's slot, no further
                        ' backup runs until the next day's slot.
                        TimerBackup.Stop()
                        BackupNow()
                        TimerBackup.Start()
                    End If
                End If
            Else
                ' Compare the Last Backup time and the Every Number of Hours time.
                If DateDiff(DateInterval.Hour, dtmLastBackup, Now) >= intNumber Then
                    ' If the current time >= Last Backup time + interval then backup.
                    TimerBackup.Stop()
                    ' EveryNumber is the gap in hours. With 4, a tick backs up once DateDiff
                    ' counts at least 4 hours between LastBackup and now.
                    BackupNow()
                    TimerBackup.Start()
                End If
            End If
        Catch ex As Exception
            ' Restarting here covers an exception thrown after Stop, for example from BackupNow,
            ' so scheduled checks keep happening after a failed backup.
            TimerBackup.Start()
            WriteLogEntry("Time Check Error (Local): " + ex.Message, EventLogEntryType.Error)
            SendEmail("Time Check Error (Local): " + ex.Message, "Obberen Backup Failure Notification")
        End Try

        ' Backup Now Remote
        Try
            ' Read current time setting.
            Dim dtmLastBackupRemote As Date = oSettings.LastBackupRemote

            ' The remote slot is the day that falls RemoteBakDays after LastBackupRemote, cut back
            ' to midnight, plus the configured remote time. A last remote backup at 14:30 with
            ' RemoteBakDays 7 and a time of 02:15:00 gives 02:15:00 seven days later, and every
            ' tick from then on qualifies. The slot is worked out again from the stored value on
            ' each tick.
            Dim dtmSchDateTime As Date = DateAdd(DateInterval.Day, intRemoteBakDays, dtmLastBackupRemote)
            dtmSchDateTime = New Date(dtmSchDateTime.Year, dtmSchDateTime.Month, dtmSchDateTime.Day, 0, 0, 0)
            dtmSchDateTime = DateAdd(DateInterval.Hour, dtmRemoteBakTime.Hour, dtmSchDateTime)
            dtmSchDateTime = DateAdd(DateInterval.Minute, dtmRemoteBakTime.Minute, dtmSchDateTime)
            dtmSchDateTime = DateAdd(DateInterval.Second, dtmRemoteBakTime.Second, dtmSchDateTime)

            If Now >= dtmSchDateTime Then
                TimerBackup.Stop()
                BackupNowRemote()
                TimerBackup.Start()
            End If

        Catch ex As Exception
            ' Same restart as the local branch, here for failures in the remote backup.
            TimerBackup.Start()
            WriteLogEntry("Time Check Error (Remote): " + ex.Message, EventLogEntryType.Error)
            SendEmail("Time Check Error (Remote): " + ex.Message, "Obberen Backup Failure Notification")
        End Try
        End SyncLock

    End Sub

#End Region

#Region " TimerROE Tasks "

    ''' <summary>
    ''' This handler reads no settings and never stops its timer, so the exchange-rate update is
    ''' attempted on every five-minute tick.
    ''' </summary>
    Private Sub TimerROE_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerROE.Elapsed
        WriteLogEntry("Update Exchange Currency Rates Started ...", EventLogEntryType.Information)

        AutoUpdateExchangeRates()

        WriteLogEntry("Update Exchange Currency Rates Ended ...", EventLogEntryType.Information)

    End Sub

#End Region

#Region " TimerVecta Tasks "

    ''' <summary>
    ''' Uses the same once-per-day and every-N-hours rules as TimerBackup_Elapsed, with its own
    ''' group of settings and its own last-sync time. It takes no lock, so it can run while a backup
    ''' is in progress.
    ''' </summary>
    Private Sub TimerVecta_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerVecta.Elapsed

        Dim oSettings As Common.clSettings
        Dim blnOncePerDay As Boolean
        Dim intHours As Integer
        Dim intNumber As Integer
        Dim dtmOnceTime As Date

        ' Check the settings.
        Try
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            intHours = oSettings.VectaEveryHours
            blnOncePerDay = oSettings.VectaOncePerDay
            intNumber = oSettings.VectaEveryNumber
            dtmOnceTime = oSettings.VectaOncePerDayTime
            ' Exit Sub leaves the handler at once when sync is switched off. It is not an
            ' exception, so the Catch below is not reached and nothing is logged for this case.
            If Not oSettings.VectaSyncOn Then Exit Sub

        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Perform Vecta Sync Now
        Try
            ' Read current time setting.
            Dim dtmLastSync As Date = oSettings.VectaLastSync

            ' Check if Once Per Day, At is set.
            If blnOncePerDay = True Then
                ' Compare the Last Sync time and the Once Per Day time.
                Dim dtmSchTime As Date = New Date(Now.Year, Now.Month, Now.Day, dtmOnceTime.Hour, dtmOnceTime.Minute, dtmOnceTime.Second)
                ' Determine if a scheduled sync time has passed since our Last Sync time.
                If dtmSchTime > dtmLastSync Then
                    ' If the scheduled sync time has passed Last Sync time and the current time is >= sch time then perform a sync.
                    If Now >= dtmSchTime Then
                        TimerVecta.Stop()
                        VectaSync()
                        TimerVecta.Start()
                    End If
                End If
            Else
                ' Compare the Last Sync time and the Every Number of Hours time.
                If DateDiff(DateInterval.Hour, dtmLastSync, Now) >= intNumber Then
                    ' If the current time >= Last Sync time + interval then perform a sync.
                    TimerVecta.Stop()
                    VectaSync()
                    TimerVecta.Start()
                End If
            End If
        Catch ex As Exception
            ' The timer may have been stopped before VectaSync threw, so it is started again here
            ' to keep the schedule running.
            TimerVecta.Start()
            WriteLogEntry("Vecta Sync Time Check Error (Local): " + ex.Message, EventLogEntryType.Error)
            SendEmail("Vecta Sync Time Check Error (Local): " + ex.Message, "Obberen Backup Failure Notification")
        End Try
    End Sub

#End Region

#Region " ECommerce Tasks "

    ''' <summary>
    ''' Fires every ECommerceTimeDelay minutes, or every minute when that value is 0. It passes the
    ''' configured instance and database names to ECommerceSync. When ECommerceOn is False the tick
    ''' does nothing and the timer keeps running.
    ''' </summary>
    Private Sub TimerECommerce_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerECommerce.Elapsed

        Dim blnOn As Boolean
        Dim strInstance As String
        Dim strDatabase As String

        ' Check the settings.
        Try
            Dim oSettings As New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            blnOn = oSettings.ECommerceOn
            strInstance = oSettings.ECommerceInstance
            strDatabase = oSettings.ECommerceDatabase
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Process the ECommerce Data.
        If blnOn Then
            ' Stopping first means a sync that runs longer than the interval is not started again
            ' on another thread-pool thread while it is still running. Start afterwards begins a
            ' fresh full interval, so the next run comes one interval after this one ends.
            TimerECommerce.Stop()
            WriteLogEntry("eCommerce Sync Started ...", EventLogEntryType.Information)

            ECommerceSync(strInstance, strDatabase)

            WriteLogEntry("eCommerce Sync Ended ...", EventLogEntryType.Information)
            TimerECommerce.Start()
        End If
    End Sub

#End Region

#Region " Import POD Tasks "

    ''' <summary>
    ''' Same pattern as the eCommerce handler: runs every PODTimeDelay minutes, or every minute for
    ''' 0, and only when ImportPODOn is set.
    ''' </summary>
    Private Sub TimerPOD_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerPOD.Elapsed

        Dim blnOn As Boolean
        Dim oSettings As Common.clSettings

        ' Check the settings.
        Try
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            blnOn = oSettings.ImportPODOn
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Process the POD Data.
        If blnOn Then
            TimerPOD.Stop()
            WriteLogEntry("Import POD Started ...", EventLogEntryType.Information)

            ImportPOD()

            WriteLogEntry("Import POD Ended ...", EventLogEntryType.Information)
            TimerPOD.Start()
        End If

    End Sub

#End Region

#Region "Easy Roster"

    ''' <summary>
    ''' Runs every ERTimeDelay minutes, or every minute for 0, when ERSyncOn is set. It passes the
    ''' configured instance and database to the roster sync call.
    ''' </summary>
    Private Sub TimerEasyRoster_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerEasyRoster.Elapsed

        Dim blnOn As Boolean
        Dim strInstance As String
        Dim strDatabase As String

        ' Check the settings.
        Try
            Dim oSettings As New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            blnOn = oSettings.ERSyncOn
            strInstance = oSettings.ERInstance
            strDatabase = oSettings.ERDatabase

        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Process the Easy Roster Data.
        If blnOn Then
            TimerEasyRoster.Stop()
            WriteLogEntry("Easy Roster Database Sync Started ...", EventLogEntryType.Information)

            EasyRosterSync(strInstance, strDatabase)

            WriteLogEntry("Easy Roster Database Sync Ended ...", EventLogEntryType.Information)
            TimerEasyRoster.Start()
        End If

    End Sub

#End Region

#Region "Promtek"

    ''' <summary>
    ''' Runs every PromtekTimeDelay minutes, or every minute for 0, when PromtekIntegrationOn is
    ''' set. It downloads and records the XML files in one call.
    ''' </summary>
    Private Sub TimerPromtek_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerPromtek.Elapsed

        Dim blnOn As Boolean
        Dim oSettings As Common.clSettings

        ' Check the settings.
        Try
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly.")
            End If

            blnOn = oSettings.PromtekIntegrationOn
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Process the Promtek Data.
        If blnOn Then
            TimerPromtek.Stop()
            WriteLogEntry("Promtek - Download XML Files and Process Started ...", EventLogEntryType.Information)

            DownloadAndRecordXMLFiles()

            WriteLogEntry("Promtek - Download XML Files and Process Ended ...", EventLogEntryType.Information)
            TimerPromtek.Start()
        End If

    End Sub

#End Region

#Region "SyncRelatedCompany Sync Process"

    ''' <summary>
    ''' Runs every RelatedCompanyTimeDelay minutes, or every minute for 0, when RelatedCmpSyncOn is
    ''' set.
    ''' </summary>
    Private Sub TimerRelatedCompany_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerRelatedCompany.Elapsed

        Dim blnOn As Boolean
        Dim oSettings As Common.clSettings

        ' Check the settings.
        Try
            oSettings = New Common.clSettings
            If Not oSettings.IsSetupCompleted Then
                Throw New Exception("Server Settings have not been setup properly For VRCI.")
            End If

            blnOn = oSettings.RelatedCmpSyncOn
        Catch ex As Exception
            WriteLogEntry("Settings Access Error: " + ex.Message, EventLogEntryType.Error)
            SendEmail("Settings Access Error: " + ex.Message, "Obberen Backup Failure Notification")
            Exit Sub
        End Try

        ' Process the SyncRelatedCompany Data.
        If blnOn Then
            TimerRelatedCompany.Stop()
            ' Unlike the other sync handlers, the restart sits in a Finally block. The timer is
            ' therefore started again even when SyncRelatedCompany throws, and that exception
            ' still leaves the handler.
            Try
            WriteLogEntry("Related Companies Sync Process Started ...", EventLogEntryType.Information)

            SyncRelatedCompany()

            WriteLogEntry("Related Companies Sync Process Ended ...", EventLogEntryType.Information)
            Finally
            TimerRelatedCompany.Start()
            End Try
        End If

    End Sub

#End Region

#Region "Acumatica Integration Sync Process"

    ''' <summary>
    ''' Reads no settings. Each hour the timer is stopped, the ERP sync runs and the timer is
    ''' started again, so the next run comes one hour after this one finishes rather than on a fixed
    ''' clock hour.
    ''' </summary>
    Private Sub TimerAcumatica_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerAcumatica.Elapsed

        ' Process the Acumatica Integration Data.
        TimerAcumatica.Stop()
        WriteLogEntry("ERP Integration Sync Process Started ...", EventLogEntryType.Information)

        SyncronizationProcessAcumatica()

        WriteLogEntry("ERP Integration Sync Process Ended ...", EventLogEntryType.Information)
        TimerAcumatica.Start()

    End Sub

#End Region

End Class
