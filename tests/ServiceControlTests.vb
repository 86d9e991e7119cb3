Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRoController
Imports Xunit

''' <summary>
''' The controller's main window driving the service through the service host that
''' tests/run-in-loopback.sh starts (stubs/ServiceControl), on the SQL Server stand-in.
''' </summary>
Public Class ServiceControlTests
    Private Shared Function Sql(ByVal strDatabase As String, ByVal strSql As String) As Object
        Using cnSql As New SqlConnection("Database=" & strDatabase & ";Server=" & Environment.MachineName & ";User ID=sa;Password=Secret1;Pooling=FALSE")
            cnSql.Open()
            Return New SqlCommand(strSql, cnSql).ExecuteScalar
        End Using
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function

    Private Shared Sub CallForm(ByVal frm As frmMain_Menu, ByVal strMethod As String, ParamArray args() As Object)
        GetType(frmMain_Menu).GetMethod(strMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Sub

    ''' <summary>
    ''' Presses OK on each message box that opens (as the user answering "Run local backups now?").
    ''' </summary>
    Private Shared Function AnswerDialogs() As Timer
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub()
                                       For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If oForm.GetType().Assembly Is GetType(Form).Assembly AndAlso oForm.AcceptButton IsNot Nothing Then oForm.AcceptButton.PerformClick()
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Return tmrAnswer
    End Function

    <Fact>
    Public Sub MainWindow_StartsTheService_RunsABackupNow_AndStopsIt()
        If CInt(Sql("master", "SELECT COUNT(*) FROM master.dbo.sysdatabases WHERE name = 'paldbcontrol'")) = 0 Then
            Sql("master", "CREATE DATABASE paldbcontrol")
            Sql("paldbcontrol", "CREATE TABLE tblVersion (intVersion int, bitServerRunning bit); INSERT INTO tblVersion VALUES (23, 0)")
        End If
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "ctl" & Guid.NewGuid.ToString("N")) & "/"
        Dim oSettings As New clSettings
        For Each oOld As clSettingsServers In New ArrayList(oSettings)
            oSettings.Remove(oOld.InstanceName)
        Next
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        oSettings.LocalBakOn = True
        oSettings.BackupLocation = strFolder
        oSettings.SaveSettings()

        Using frm As New frmMain_Menu, tmrAnswer As Timer = AnswerDialogs()
            frm.Show()
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
            Ctl(Of RadioButton)(frm, "optStart").Checked = True
            CallForm(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picRunning").Visible)
            Assert.True(CBool(Sql("paldbcontrol", "SELECT bitServerRunning FROM tblVersion")))

            Dim lvwMenu As ListView = Ctl(Of ListView)(frm, "lvwMenu")
            lvwMenu.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = "RunLocalBackupsNow").Selected = True
            CallForm(frm, "lvwMenu_ItemActivate", lvwMenu, EventArgs.Empty)
            Dim dteUntil As Date = Date.Now.AddSeconds(20)
            Do Until Date.Now > dteUntil OrElse (Directory.Exists(strFolder) AndAlso Directory.GetFiles(strFolder, "paldbcontrol_*.palbk", SearchOption.AllDirectories).Length > 0)
                Threading.Thread.Sleep(200)
            Loop
            Assert.Single(Directory.GetFiles(strFolder, "paldbcontrol_*.palbk", SearchOption.AllDirectories))

            Ctl(Of RadioButton)(frm, "optStop").Checked = True
            CallForm(frm, "UpdateStatus")
            Assert.True(Ctl(Of PictureBox)(frm, "picStopped").Visible)
            Assert.False(CBool(Sql("paldbcontrol", "SELECT bitServerRunning FROM tblVersion")))
        End Using
    End Sub
End Class
