Imports System.IO
Imports System.Windows.Forms
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRoController
Imports Xunit

''' <summary>
''' The controller's MySpace Explorer on the FTP server the test run starts (account myspace /
''' Remote1 on TEST_FTPROOT, reached as ftp.vendor.example through the loopback hosts file).
''' </summary>
Public Class MySpaceTests
    <Fact>
    Public Sub MySpace_ListsAndDeletesBackups()
        Dim strFtp As String = Environment.GetEnvironmentVariable("TEST_FTPROOT")
        Dim bytZip(5000) As Byte
        Call New Random(9).NextBytes(bytZip)
        File.WriteAllBytes(Path.Combine(strFtp, "Inst_paldbkeep_20261201100000.zip"), bytZip)
        File.WriteAllBytes(Path.Combine(strFtp, "Inst_paldbgone_20261201100000.zip"), bytZip)
        File.WriteAllBytes(Path.Combine(strFtp, "x.zip"), bytZip)
        Dim oSettings As New clSettings
        If oSettings.Count = 0 Then oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        oSettings.RemoteBakOn = True
        oSettings.RemoteUserName = "myspace"
        oSettings.RemotePassword = "Remote1"
        oSettings.SaveSettings()
        ' The download goes through Mono's save dialog, whose thread keeps the test domain from
        ' unloading, so it was tried by hand (README) and only listing and deleting run here.
        Using frm As New frmMySpace
            frm.Show()
            Host(frm, "btnListBackups_Click", Nothing, EventArgs.Empty)
            Dim lvwBackups As ListView = CType(frm.Controls.Find("lvwBackups", True)(0), ListView)
            Assert.Contains(lvwBackups.Items.Cast(Of ListViewItem), Function(i) i.Text = "Inst_paldbkeep_20261201100000.zip")
            ' A name too short for a timestamp still shows the placeholder date and its size.
            Assert.Equal("5", lvwBackups.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "x.zip").SubItems(2).Text)
            File.Delete(Path.Combine(strFtp, "x.zip"))

            lvwBackups.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Inst_paldbgone_20261201100000.zip").Selected = True
            Host(frm, "btnDelete_Click", Nothing, EventArgs.Empty)
            Assert.False(File.Exists(Path.Combine(strFtp, "Inst_paldbgone_20261201100000.zip")))
            Assert.True(File.Exists(Path.Combine(strFtp, "Inst_paldbkeep_20261201100000.zip")))
        End Using
    End Sub
End Class
