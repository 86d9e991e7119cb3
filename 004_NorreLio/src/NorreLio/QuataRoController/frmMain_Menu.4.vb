' Shows and controls a Windows service's state from the main menu form. Each timer tick calls
' UpdateStatus, which refreshes the ServiceController and picks one of three routines that set the
' label, the status pictures and the Start/Stop options. The option handlers read those pictures
' to tell a user click from a refresh, so the status routines must set pictures before Checked.
' The form also launches an updater with version arguments, runs ECommerceSync on a Ctrl+Alt
' double-click, and checks for a table through SQL.
Imports System.Data.SqlClient
Imports NorreLio.QuataRo.Common

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        UpdateStatus()
    End Sub
    ''' <summary>
    ''' ServiceController caches Status, so without Refresh every tick would report the first value
    ''' read. Pending states such as StartPending fall to StatusUnknown, so the options stay
    ''' disabled right after a Start request until a later tick sees Running. An exception from the
    ''' controller also gives StatusUnknown.
    ''' </summary>
    Private Sub UpdateStatus()
        Try
            ServControl.Refresh()
            Select Case ServControl.Status
                Case ServiceProcess.ServiceControllerStatus.Stopped
                    StatusStopped()
                Case ServiceProcess.ServiceControllerStatus.Running
                    StatusRunning()
                Case Else
                    StatusUnknown()
            End Select
        Catch ex As Exception
            StatusUnknown()
        End Try

    End Sub
    ''' <summary>
    ''' The pictures change before optStart.Checked, so the CheckedChanged handler already sees
    ''' picRunning visible and exits instead of starting the service again.
    ''' </summary>
    Private Sub StatusRunning()
        Me.lblStatus.ForeColor = Color.ForestGreen
        lblStatus.Text = "Obberen Accounting Server is running. All scheduled local and remote backups will run as long as all settings have been entered correctly. Please check your Windows event log or error emails for further information if backups do not occur on schedule."
        picRunning.Visible = True
        picStopped.Visible = False
        picWarning.Visible = False
        optStop.Enabled = True
        optStart.Enabled = True
        optStart.Checked = True
    End Sub
    Private Sub StatusStopped()
        Me.lblStatus.ForeColor = Color.Crimson
        lblStatus.Text = "Obberen Accounting Server is stopped. All scheduled local and remote backups will not be performed."
        picRunning.Visible = False
        picStopped.Visible = True
        picWarning.Visible = False
        optStop.Enabled = True
        optStart.Enabled = True
        optStop.Checked = True
    End Sub
    ''' <summary>
    ''' Both options end up cleared and disabled, and both handlers also exit while picWarning is
    ''' visible.
    ''' </summary>
    Private Sub StatusUnknown()
        Me.lblStatus.ForeColor = Color.Gold
        lblStatus.Text = "Obberen Accounting Server is in an unknown state. This may be due to a problem with the software installation or your computer. Please contact your Obberen dealer for assistance."
        picRunning.Visible = False
        picStopped.Visible = False
        picWarning.Visible = True
        optStop.Enabled = False
        optStart.Enabled = False
        optStop.Checked = False
        optStart.Checked = False
    End Sub
    Private Sub optStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStop.CheckedChanged
        Try
            ' Setting Checked in the status routines raises this event too, also for the option
            ' they clear, so the option's own state and the current picture tell a user click from
            ' a status refresh and block Stop while the state is unknown.
            If Not optStop.Checked Or picStopped.Visible Or picWarning.Visible Then Exit Sub
            ServControl.Stop()
        Catch ex As Exception
            MessageBox.Show("An error has been reported. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' ServiceController.Start returns without waiting for Running, so ImportPOD runs while the
    ''' service may still be starting; if Start throws, ImportPOD is skipped.
    ''' </summary>
    Private Sub optStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStart.CheckedChanged
        Try
            If Not optStart.Checked Or picRunning.Visible Or picWarning.Visible Then Exit Sub
            ServControl.Start()
            ImportPOD()

        Catch ex As Exception
            MessageBox.Show("An error has been reported. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Friend Sub CheckForUpdates(Optional ByVal SilentCheck As Boolean = True)
        Try
            ' With version 3.2.150 and SilentCheck False the arguments become /release=7
            ' /product=6 /build=150 /database=0 /interactive /buildstr=3.2.150.
            Dim strCommandLine As String = "/release=" & 7
            strCommandLine = strCommandLine & " /product=" & 6
            strCommandLine = strCommandLine & " /build=" & My.Application.Info.Version.Build
            strCommandLine = strCommandLine & " /database=0"
            If SilentCheck = False Then strCommandLine = strCommandLine & " /interactive"
            strCommandLine = strCommandLine & " /buildstr=" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

            ' The updater must sit in the startup folder; a failure is shown only for an
            ' interactive check.
            Process.Start(IO.Path.Combine(Application.StartupPath, "ObberenUpdaterServer.exe"), strCommandLine)
        Catch ex As Exception
            'report only when the user asked for the check
            If SilentCheck = False Then MessageBox.Show("An error has been reported. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmMain_Menu_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Pins PictureBox2 to the right end of PictureBox1's width: widths 800 and 200 give x 600.
        Me.PictureBox2.Location = New Point(Me.PictureBox1.Width - Me.PictureBox2.Width, 0)

    End Sub

    Private Sub PictureBox6_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox6.DoubleClick
        ' Acts only while Ctrl and Alt are held, and then only when the settings have ECommerceOn
        ' set.
        If My.Computer.Keyboard.AltKeyDown And My.Computer.Keyboard.CtrlKeyDown Then
            Dim bSettings As clSettings = New clSettings
            If bSettings.ECommerceOn = True Then
                Dim strInstance As String = bSettings.ECommerceInstance
                Dim strDatabase As String = bSettings.ECommerceDatabase
                ECommerceSync(strInstance, strDatabase)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Returns whether a table named tblPOPIDetails exists by counting matches in sys.tables,
    ''' attaching the caller's transaction only when one is given. A scalar that does not parse
    ''' leaves Result at 0 and gives False; any exception is logged and also gives False.
    ''' </summary>
    Private Function CheckFieldEncrypted(ByVal _cn As SqlConnection, ByVal _trans As SqlTransaction) As Boolean
        Try
            Dim strSQL As String
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = _cn
            If _trans IsNot Nothing Then sqlcmd.Transaction = _trans
            strSQL = "Select Count(*) As [Count] from sys.tables where name ='tblPOPIDetails'"
            sqlcmd.CommandText = strSQL
            Dim Result As Integer = 0
            Integer.TryParse(sqlcmd.ExecuteScalar(), Result)
            Return IIf(Result > 0, True, False)
        Catch ex As Exception
            WriteLogEntry("Encryption Error: ", EventLogEntryType.Information)
            Return False
        End Try
    End Function
End Class
End Namespace
