Imports System.IO
Imports System.Windows.Forms
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRoController
Imports Xunit

''' <summary>
''' The controller's main window driving the service through the service host that
''' tests/run-in-loopback.sh starts (stubs/ServiceControl), on the SQL Server stand-in.
''' </summary>
Public Class ServiceControlTests
    ''' <summary>
    ''' Presses OK on each message box that opens (as the user answering "Run local backups now?").
    ''' </summary>
    Private Shared Function AnswerDialogs() As Timer
        ' A WinForms timer raises Tick on the UI thread, and only while that thread pumps
        ' messages, as it does while a modal dialog is open. Every 200 ms it looks for dialogs to
        ' confirm. The caller owns the returned timer and disposes it through Using, which stops
        ' the clicking when the test ends.
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           ' Only forms whose type comes from the WinForms
                                           ' assembly itself (the library's own dialogs) are
                                           ' confirmed, never the controller's windows such as
                                           ' frmMain_Menu. The ToArray snapshot is needed because
                                           ' a click can close a form and change OpenForms while
                                           ' the loop runs.
                                           If oForm.GetType().Assembly Is GetType(Form).Assembly AndAlso oForm.AcceptButton IsNot Nothing Then oForm.AcceptButton.PerformClick()
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Return tmrAnswer
    End Function

    <Fact>
    Public Sub MainWindow_StartsTheService_RunsABackupNow_AndStopsIt()
        ' The control database is made once and then kept between runs. Its tblVersion row starts
        ' with bitServerRunning at 0, so the assertion below can see the flag change.
        If Not Exists("paldbcontrol") Then
            Sql("master", "CREATE DATABASE paldbcontrol")
            Sql("paldbcontrol", "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0)")
        End If
        ' A new folder for each run means the count below can only find this run's backup.
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "ctl" & Guid.NewGuid.ToString("N")) & "/"
        Dim oSettings As clSettings = NewSettings()
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = strFolder
        oSettings.SaveSettings()

        Using frm As New frmMain_Menu, tmrAnswer As Timer = AnswerDialogs()
            frm.Show()
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
            ' Checking the option button does not refresh the window on its own; UpdateStatus is
            ' called so the pictures show the new state.
            Ctl(Of RadioButton)(frm, "optStart").Checked = True
            Host(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picRunning").Visible)
            Assert.True(CBool(Sql("paldbcontrol", "SELECT bitServerRunning FROM tblVersion")))

            Dim lvwMenu As ListView = Ctl(Of ListView)(frm, "lvwMenu")
            ' The menu entry is found by its Tag rather than its caption. First throws if no entry
            ' has that Tag, which fails the test.
            lvwMenu.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = "RunLocalBackupsNow").Selected = True
            Host(frm, "lvwMenu_ItemActivate", lvwMenu, EventArgs.Empty)
            ' The backup runs inside the service after the dialog is confirmed, so the test polls
            ' every 200 ms for up to 20 seconds. The Exists check comes first because GetFiles
            ' throws on a folder that does not exist yet.
            Dim dteUntil As Date = Date.Now.AddSeconds(20)
            Do Until Date.Now > dteUntil OrElse (Directory.Exists(strFolder) AndAlso Directory.GetFiles(strFolder, "paldbcontrol_*.palbk", SearchOption.AllDirectories).Length > 0)
                Threading.Thread.Sleep(200)
            Loop
            ' Single requires exactly one archive, so a backup taken twice also fails here.
            Assert.Single(Directory.GetFiles(strFolder, "paldbcontrol_*.palbk", SearchOption.AllDirectories))

            Ctl(Of RadioButton)(frm, "optStop").Checked = True
            Host(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
            Assert.False(CBool(Sql("paldbcontrol", "SELECT bitServerRunning FROM tblVersion")))
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_LeavesAServiceStartedOrStoppedElsewhereAsItIs()
        ' Saves a fresh settings file, so the backup switch and folder from the previous test do
        ' not carry over.
        NewSettings().SaveSettings()
        Using frm As New frmMain_Menu, tmrAnswer As Timer = AnswerDialogs()
            frm.Show()
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
            ' Another controller of the same service, as the Services console would be.
            Dim oOther As Object = Activator.CreateInstance(GetType(frmMain_Menu).GetProperty("ServControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).PropertyType)
            oOther.ServiceName = "PalladSERV"
            oOther.Start()
            ' The window is only refreshed, never told to start anything. Its running picture must
            ' therefore come from the start made by the other controller.
            Host(frm, "UpdateStatus")
            Host(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picRunning").Visible)
            ' The same check runs for a stop made elsewhere: after two refreshes the window must
            ' show the stopped picture.
            oOther.Stop()
            Host(frm, "UpdateStatus")
            Host(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
        End Using
    End Sub
End Class
