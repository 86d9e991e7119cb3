Imports System.IO
Imports System.Windows.Forms
Imports NorreLio.QuataRo.Common
Imports NorreLio.QuataRoController
Imports Xunit

''' <summary>
''' The controller's Settings form driven through its own handlers. The test run gives the forms a
''' display (xvfb-run) and the settings file a folder of its own.
''' </summary>
Public Class ControllerTests

    ''' <summary>
    ''' A fresh settings store with one server, so the form can load and save.
    ''' </summary>
    Private Shared Sub SeedSettings()
        File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Obberen/ServerProdSet14.xml")
        Dim oSettings As New clSettings
        oSettings.RemoveDays = 30
        oSettings.Add(New clSettingsServers With {.InstanceName = "SQL1", .UserName = "sa", .Password = "pw"})
        oSettings.SaveSettings()
    End Sub

    <Fact>
    Public Sub Settings_LoadsFromTheFile_OkSavesTheChangedFields_AndTheyShowAgain()
        SeedSettings()
        Dim strBackup As String = Path.GetTempPath().TrimEnd("/"c)
        Using frm As New frmSettings
            frm.Show()
            Assert.Equal("SQL1", Ctl(Of ListView)(frm, "lvwServers").Items(0).Text)
            Assert.Equal(30D, Ctl(Of NumericUpDown)(frm, "nudRemoveDays").Value)
            Ctl(Of CheckBox)(frm, "chkEnableLocalBak").Checked = True
            Ctl(Of TextBox)(frm, "txtLocalBackupLocation").Text = strBackup
            Ctl(Of CheckBox)(frm, "chkEnableErrorEmail").Checked = True
            Ctl(Of TextBox)(frm, "txtTo").Text = "ops@localhost"
            Ctl(Of TextBox)(frm, "txtFrom").Text = "server@localhost"
            Ctl(Of TextBox)(frm, "txtSMTPServer").Text = "localhost"
            Ctl(Of CheckBox)(frm, "chkAgree").Checked = True
            Ctl(Of Button)(frm, "OK_Button").PerformClick()
        End Using

        Dim oRead As New clSettings
        Assert.True(oRead.LocalBakOn)
        Assert.Equal(strBackup & "\", oRead.BackupLocation)
        Assert.Equal("ops@localhost", oRead.ErrorTo)
        Assert.Equal("SQL1", oRead.Server("SQL1").InstanceName)
        Using frm As New frmSettings
            frm.Show()
            Assert.Equal(strBackup & "\", Ctl(Of TextBox)(frm, "txtLocalBackupLocation").Text)
            Assert.Equal("localhost", Ctl(Of TextBox)(frm, "txtSMTPServer").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingAServer_KeepsEachListsChosenInstance_AndListsEachServerOnce()
        SeedSettings()
        Dim oSettings As New clSettings
        oSettings.Add(New clSettingsServers With {.InstanceName = "", .UserName = "sa", .Password = "Secret1"})
        oSettings.SaveSettings()
        Using frm As New frmSettings
            frm.Show()
            Dim cboInstance As ComboBox = Ctl(Of ComboBox)(frm, "cboInstanceName")
            cboInstance.SelectedItem = "<Default Instance>"
            Dim lvwServers As ListView = Ctl(Of ListView)(frm, "lvwServers")
            lvwServers.Items(0).Selected = True
            Host(frm, "btnDelete_Click", Nothing, EventArgs.Empty)
            Assert.Equal(1, lvwServers.Items.Count)
            Assert.Equal("<Default Instance>", cboInstance.SelectedItem)
            Assert.Equal(2, cboInstance.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PromtekAuthenticationBox_EnablesItsUserAndPasswordBoxes()
        SeedSettings()
        Using frm As New frmSettings
            frm.Show()
            Ctl(Of CheckBox)(frm, "chkPromtekIntegration").Checked = True
            Assert.False(Ctl(Of TextBox)(frm, "txtPromtekEmailUserId").Enabled)
            Ctl(Of CheckBox)(frm, "chkPromtekMailAuthenticate").Checked = True
            Assert.True(Ctl(Of TextBox)(frm, "txtPromtekEmailUserId").Enabled)
            Assert.True(Ctl(Of TextBox)(frm, "txtPromtekEmailPassword").Enabled)
        End Using
    End Sub
End Class
