' Edits the backup program's settings: on load it copies the values of a Common.clSettings object
' into the form's controls, and the OK button validates the controls, writes them back and calls
' SaveSettings. The same clSettings object also holds the list of servers to back up, which is
' shown in lvwServers. Add, edit and delete act on that object straight away through a
' frmSettingsServ dialog, and each one then calls RefreshServers to rebuild the list. The
' CheckedChanged handlers enable or disable dependent controls. Cancel is disabled until setup is
' completed, a backup location exists and at least one server is listed.
Imports System.IO
Namespace Ralrario.QuataRo.Controller
Public Class frmSettings

  ''' <summary>
  ''' Created in LoadTheForm and shared by every handler afterwards. RefreshServers enumerates it
  ''' with For Each, so it serves as both the settings store and the server collection.
  ''' </summary>
  Private oReg As Common.clSettings
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTheForm()
  End Sub

  ''' <summary>
  ''' Any exception while reading a setting or filling a control shows an error and closes the form,
  ''' so the form never opens half loaded.
  ''' </summary>
  Private Sub LoadTheForm()
    Try


      oReg = New Common.clSettings
      'If Save has never been run, do not allow Cancel. Make them leave a setting for the first pass.
      If oReg.IsSetupCompleted = False Then
        Cancel_Button.Enabled = False
      End If

      ' An empty stored location also blocks Cancel, and the text box keeps its designer value.
      If oReg.BackupLocation = "" Then
        Cancel_Button.Enabled = False
      Else
        txtLocalBackupLocation.Text = oReg.BackupLocation
      End If
      ' Setting Checked here raises the schedule radios' CheckedChanged handlers, which enable
      ' either dtpOnceTime or nudHours.
      optOnce.Checked = oReg.OncePerDay
      optEvery.Checked = oReg.EveryHours
      dtpOnceTime.Value = oReg.OncePerDayTime
      ' NumericUpDown.Value throws ArgumentOutOfRangeException when the stored number is outside
      ' the control's Minimum and Maximum, which sends control to the Catch and closes the form.
      nudHours.Value = oReg.EveryNumber
      chkRemoveBackups.Checked = oReg.RemoveOn
      nudRemoveDays.Value = oReg.RemoveDays

      chkZipFiles.Checked = oReg.ZipFiles
      ' Maps the two stored flags onto three radios: zipping off or both flags False gives no
      ' security, and ZipPassword wins over ZipEncryption if both are True.
      If oReg.ZipFiles = False Then
        optLclNoSecurity.Checked = True
      Else
        If oReg.ZipPassword = False And oReg.ZipEncryption = False Then
          optLclNoSecurity.Checked = True
        Else
          If oReg.ZipPassword = True Then
            optLclZipPwd.Checked = True
          Else
            optLclAESEncryption.Checked = True
          End If
        End If
      End If

      chkEnableRemoteBak.Checked = oReg.RemoteBakOn
      txtRemoteUser.Text = oReg.RemoteUserName
      txtRemotePassword.Text = oReg.RemotePassword
      nudRemoteDays.Value = oReg.RemoteBakDays
      dtpRemoteTime.Value = oReg.RemoteBakTime
      txtBackupFolder.Text = oReg.RemoteBakFolder
      optEncAES.Checked = oReg.AESEncryption
      ' optEncAES and optEncZip are always set as opposites from the single AESEncryption flag.
      optEncZip.Checked = Not oReg.AESEncryption
      chkEnableErrorEmail.Checked = oReg.ErrorReportOn
      chkSuccessfulSending.Checked = oReg.SuccessReportOn
      txtTo.Text = oReg.ErrorTo
      txtFrom.Text = oReg.ErrorFrom
      txtSMTPServer.Text = oReg.ErrorSMTP
      chkAuthenticate.Checked = oReg.ErrorAuthenticationOn
      txtSMTPUser.Text = oReg.ErrorSMTPUser
      txtSMTPPassword.Text = oReg.ErrorSMTPPassword
      ' Runs last because it can disable Cancel again when the server list is empty.
      RefreshServers()
    Catch ex As Exception
      MessageBox.Show("Error reading settings. Error: " & ex.Message, _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.Close()
    End Try

  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Checks run in a fixed order: servers, local folder, agreement, remote settings, then email.
  ''' The first failure selects the matching tab, warns, and leaves with nothing written to oReg.
  ''' </summary>
  Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    Try


      If lvwServers.Items.Count = 0 Then
        TabControl1.SelectedTab = tpgServer
        MessageBox.Show("Please enter at least one server to backup.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
      End If
      If Directory.Exists(txtLocalBackupLocation.Text) = False Then
        TabControl1.SelectedTab = tpgLocal
        MessageBox.Show("Local backup folder location does not exist.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        txtLocalBackupLocation.Focus()
        Exit Sub
      End If
      If chkAgree.Checked = False Then
        TabControl1.SelectedTab = tpgAgree
        MessageBox.Show("Please signify you agree to the automated backup service agreement by checking the box on the service agreement tab.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
      End If
      ' Mid takes the last character. For example, "C:\Backup" ends in "k", so it becomes
      ' "C:\Backup\", while "C:\Backup\" is left unchanged. An empty text cannot get here because
      ' Directory.Exists("") returns False.
      If StrComp(Mid(txtLocalBackupLocation.Text, Len(txtLocalBackupLocation.Text), 1), "\") <> 0 Then
        txtLocalBackupLocation.Text = txtLocalBackupLocation.Text & "\"
      End If
      If chkEnableRemoteBak.Checked = True Then
        If Len(txtRemoteUser.Text) = 0 Then
          TabControl1.SelectedTab = tpgRemote
          MessageBox.Show("Please enter My Space User Name.", _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
          txtRemoteUser.Focus()
          Exit Sub
        End If
        If Len(txtRemotePassword.Text) = 0 Then
          TabControl1.SelectedTab = tpgRemote
          MessageBox.Show("Please enter My Space Password.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
          txtRemotePassword.Focus()
          Exit Sub
        End If
        ' The remote folder is optional, so it is only checked and given a trailing backslash when
        ' something has been entered.
        If Len(txtBackupFolder.Text) > 0 Then
          If Directory.Exists(txtBackupFolder.Text) = False Then
            TabControl1.SelectedTab = tpgRemote
            MessageBox.Show("Remote backup of local folder - local folder does not exist.", _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtBackupFolder.Focus()
            Exit Sub
          End If
          If StrComp(Mid(txtBackupFolder.Text, Len(txtBackupFolder.Text), 1), "\") <> 0 Then
            txtBackupFolder.Text = txtBackupFolder.Text & "\"
          End If
        End If
      End If
      ' The SMTP user and password are required only when both error email and authentication are
      ' checked.
      If chkEnableErrorEmail.Checked = True Then
        If Len(txtTo.Text) = 0 Then
          TabControl1.SelectedTab = tpgEmail
          MessageBox.Show("Please enter TO email address.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
          txtTo.Focus()
          Exit Sub
        End If
        If Len(txtFrom.Text) = 0 Then
          TabControl1.SelectedTab = tpgEmail
          MessageBox.Show("Please enter FROM email address.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
          txtFrom.Focus()
          Exit Sub
        End If
        If Len(txtSMTPServer.Text) = 0 Then
          TabControl1.SelectedTab = tpgEmail
          MessageBox.Show("Please enter SMTP Server info.", _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
          txtSMTPServer.Focus()
          Exit Sub
        End If
        If chkAuthenticate.Checked = True Then
          If Len(txtSMTPUser.Text) = 0 Then
            TabControl1.SelectedTab = tpgEmail
            MessageBox.Show("Please enter SMTP User Name.", _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSMTPUser.Focus()
            Exit Sub
          End If
          If Len(txtSMTPPassword.Text) = 0 Then
            TabControl1.SelectedTab = tpgEmail
            MessageBox.Show("Please enter SMTP Password.", _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSMTPPassword.Focus()
            Exit Sub
          End If
        End If
      End If
      ' All checks have passed. Every control is copied back, including values on tabs whose
      ' feature is switched off.
      oReg.BackupLocation = txtLocalBackupLocation.Text
      oReg.OncePerDay = optOnce.Checked
      oReg.EveryHours = optEvery.Checked
      oReg.OncePerDayTime = dtpOnceTime.Value
      oReg.EveryNumber = nudHours.Value
      oReg.RemoveOn = chkRemoveBackups.Checked
      oReg.RemoveDays = nudRemoveDays.Value
      oReg.ZipFiles = chkZipFiles.Checked
      ' Inverse of the mapping in LoadTheForm: at most one of ZipPassword and ZipEncryption ends
      ' up True, and both are False whenever zipping is off.
      If chkZipFiles.Checked = False Then
        oReg.ZipPassword = False
        oReg.ZipEncryption = False
      Else
        If optLclNoSecurity.Checked Then
          oReg.ZipPassword = False
          oReg.ZipEncryption = False
        ElseIf optLclZipPwd.Checked Then
          oReg.ZipPassword = True
          oReg.ZipEncryption = False
        Else
          oReg.ZipPassword = False
          oReg.ZipEncryption = True
        End If
      End If
      oReg.RemoteBakOn = chkEnableRemoteBak.Checked
      oReg.RemoteUserName = txtRemoteUser.Text
      oReg.RemotePassword = txtRemotePassword.Text
      oReg.RemoteBakDays = nudRemoteDays.Value
      oReg.RemoteBakTime = dtpRemoteTime.Value
      oReg.RemoteBakFolder = txtBackupFolder.Text
      oReg.AESEncryption = optEncAES.Checked
      oReg.ErrorReportOn = chkEnableErrorEmail.Checked
      oReg.SuccessReportOn = chkSuccessfulSending.Checked
      oReg.ErrorTo = txtTo.Text
      oReg.ErrorFrom = txtFrom.Text
      oReg.ErrorSMTP = txtSMTPServer.Text
      oReg.ErrorAuthenticationOn = chkAuthenticate.Checked
      oReg.ErrorSMTPUser = txtSMTPUser.Text
      oReg.ErrorSMTPPassword = txtSMTPPassword.Text

      ' If SaveSettings throws, the Catch shows the error and the form stays open so the user can
      ' retry.
      oReg.SaveSettings()
      Me.Close()
    Catch ex As Exception
      MessageBox.Show("Error saving settings. Error: " & ex.Message, _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Try
  End Sub

  Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
    If fdbLocation.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
    ' Any dialog result other than OK, not only Cancel, leaves the text unchanged.
    txtLocalBackupLocation.Text = fdbLocation.SelectedPath & "\"
  End Sub

  Private Sub optOnce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOnce.CheckedChanged
    If optOnce.Checked = True Then
      dtpOnceTime.Enabled = True
      nudHours.Enabled = False
    Else
      dtpOnceTime.Enabled = False
      nudHours.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Reads optOnce rather than optEvery, so both radio handlers give the same result whichever one
  ''' fires.
  ''' </summary>
  Private Sub optEvery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEvery.CheckedChanged
    If optOnce.Checked = True Then
      dtpOnceTime.Enabled = True
      nudHours.Enabled = False
    Else
      dtpOnceTime.Enabled = False
      nudHours.Enabled = True
    End If
  End Sub

  Private Sub chkRemoveBackups_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveBackups.CheckedChanged
    nudRemoveDays.Enabled = chkRemoveBackups.Checked
  End Sub

  Private Sub chkEnableRemoteBak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableRemoteBak.CheckedChanged
    gbxRemoteFolder.Enabled = chkEnableRemoteBak.Checked
    gbxRemoteFreq.Enabled = chkEnableRemoteBak.Checked
    gbxRemoteSet.Enabled = chkEnableRemoteBak.Checked
  End Sub

  ''' <summary>
  ''' Turning off error email also clears and locks the success report box, so success reports are
  ''' never saved as on while error reporting is off.
  ''' </summary>
  Private Sub chkEnableErrorEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableErrorEmail.CheckedChanged
    gbxEmailSettings.Enabled = chkEnableErrorEmail.Checked
    cmdTest.Enabled = chkEnableErrorEmail.Checked
    If chkEnableErrorEmail.Checked = False Then
      chkSuccessfulSending.Checked = False
      chkSuccessfulSending.Enabled = False
    Else
      chkSuccessfulSending.Enabled = True
    End If

  End Sub

  Private Sub chkAuthenticate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuthenticate.CheckedChanged
    txtSMTPUser.Enabled = chkAuthenticate.Checked
    txtSMTPPassword.Enabled = chkAuthenticate.Checked
  End Sub

  Private Sub cmdBrowseFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFolders.Click
    If fbdFolders.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub
    txtBackupFolder.Text = fbdFolders.SelectedPath & "\"
  End Sub

  ''' <summary>
  ''' Sends using the values currently in the text boxes, even before they are saved. The From
  ''' address is also used as its display name. A malformed address or a failed send raises an
  ''' exception that is shown as "Failure".
  ''' </summary>
  Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
    Try
      Dim oMsg As System.Net.Mail.MailMessage
      Dim oSmtp As System.Net.Mail.SmtpClient

      oMsg = New System.Net.Mail.MailMessage

      oMsg.From = New System.Net.Mail.MailAddress( _
        txtFrom.Text, txtFrom.Text)
      oMsg.To.Add(txtTo.Text)

      oMsg.IsBodyHtml = False
      oMsg.Subject = "QuataRo Test Message"
      oMsg.Body = "This message was sent from QuataRo to test email settings."
      oMsg.Priority = System.Net.Mail.MailPriority.Normal

      oSmtp = New System.Net.Mail.SmtpClient(txtSMTPServer.Text)
      ' Credentials are attached only when authentication is checked; otherwise the client's
      ' default credentials setting is left as it is.
      If chkAuthenticate.Checked = True Then
        oSmtp.Credentials = New Net.NetworkCredential(txtSMTPUser.Text, txtSMTPPassword.Text)
      End If

      oSmtp.Send(oMsg)
      MessageBox.Show("Mail Sent Successful!", Application.ProductName, _
             MessageBoxButtons.OK, MessageBoxIcon.Information)
    Catch ex As Exception
      MessageBox.Show("Failure: " & ex.Message, Application.ProductName, _
             MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Unchecking zip forces the "no security" radio, which matches how cmdOk_Click stores both zip
  ''' flags as False.
  ''' </summary>
  Private Sub chkZipFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZipFiles.CheckedChanged
    If chkZipFiles.Checked = True Then
      optLclNoSecurity.Enabled = True
      optLclZipPwd.Enabled = True
      optLclAESEncryption.Enabled = True
    Else
      optLclNoSecurity.Enabled = False
      optLclZipPwd.Enabled = False
      optLclAESEncryption.Enabled = False
      optLclNoSecurity.Checked = True
    End If
  End Sub

  ''' <summary>
  ''' Rebuilds lvwServers from oReg. The displayed InstanceNameFormatted text is the key that
  ''' btnEdit passes to oReg.Server and btnDelete passes to oReg.Remove, and the duplicate checks
  ''' compare against it. EndUpdate runs in Finally, so the list is repainted even after an error.
  ''' </summary>
  Private Sub RefreshServers()
    Dim itmX As ListViewItem
    Dim clsServ As Common.clSettingsServers

    Try
      lvwServers.BeginUpdate()
      lvwServers.Items.Clear()

      For Each clsServ In oReg
        itmX = lvwServers.Items.Add(clsServ.InstanceNameFormatted, 0)
        itmX.SubItems.Add(clsServ.UserName)
        itmX.SubItems.Add(clsServ.PortNumber)
      Next

      ' Only disables Cancel. Nothing in this form enables it again, so once disabled it stays off
      ' while the form is open.
      If lvwServers.Items.Count = 0 Then
        Cancel_Button.Enabled = False
      End If

    Catch ex As Exception
      MessageBox.Show("Error reading settings. Error: " & ex.Message, _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.Close()
    Finally
      lvwServers.EndUpdate()
    End Try
  End Sub

  ''' <summary>
  ''' The err1 label loops back to the same dialog instance after a duplicate warning, so the user's
  ''' entries are kept until they fix them or cancel. A blank instance name is checked against the
  ''' "&lt;Default Instance&gt;" row. Comparisons ignore case: with "SQLEXPRESS" listed,
  ''' "sqlexpress" is rejected.
  ''' </summary>
  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    Dim oDlg As frmSettingsServ = Nothing
    Dim clsServ As Common.clSettingsServers

    Try
      oDlg = New frmSettingsServ
err1:
      If oDlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
      If Len(oDlg.txtInstance.Text) = 0 Then
        For Each itmX As ListViewItem In lvwServers.Items
          If StrComp(itmX.Text, "<Default Instance>", CompareMethod.Text) = 0 Then
            MessageBox.Show("Default instance is already defined. Please enter an instance name or cancel.", _
             Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo err1
          End If
        Next
      Else
        For Each itmX As ListViewItem In lvwServers.Items
          If StrComp(itmX.Text, oDlg.txtInstance.Text, CompareMethod.Text) = 0 Then
            MessageBox.Show("Instance name is already defined. Please choose another instance name or cancel.", _
             Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo err1
          End If
        Next
      End If
      ' A new server object is built only after the name passes the checks, then added to oReg and
      ' shown by RefreshServers.
      clsServ = New Common.clSettingsServers
      clsServ.InstanceName = oDlg.txtInstance.Text
      clsServ.UserName = oDlg.txtUserName.Text
      clsServ.Password = oDlg.txtPassword.Text
      clsServ.PortNumber = oDlg.nudPort.Value

      oReg.Add(clsServ)
      RefreshServers()
    Catch Ex As Exception
      MessageBox.Show("Error saving settings. Error: " & Ex.Message, _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

    Finally
      ' Runs on every exit, including Exit Sub when the dialog is cancelled, so the dialog is
      ' always disposed.
      If oDlg IsNot Nothing Then oDlg.Dispose()
    End Try

  End Sub

  ''' <summary>
  ''' Loads the selected server from oReg by its displayed text and pre-fills the dialog. The same
  ''' err1 loop and duplicate checks as btnNew_Click follow.
  ''' </summary>
  Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
    Dim oDlg As frmSettingsServ = Nothing
    Dim clsOld As Common.clSettingsServers

    If lvwServers.SelectedItems.Count = 0 Then Exit Sub
    Try
      clsOld = oReg.Server(lvwServers.SelectedItems(0).Text)
      oDlg = New frmSettingsServ
      oDlg.txtInstance.Text = clsOld.InstanceName
      oDlg.txtUserName.Text = clsOld.UserName
      oDlg.txtPassword.Text = clsOld.Password
      oDlg.nudPort.Value = clsOld.PortNumber
err1:
      If oDlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

      'Verify name is not already in use.
      If Len(oDlg.txtInstance.Text) = 0 Then
        For Each itmX As ListViewItem In lvwServers.Items
          ' Skips the row being edited, so saving without renaming, or changing only the case of
          ' the name, is not reported as a duplicate.
          If itmX.Index <> lvwServers.SelectedItems(0).Index Then
            If StrComp(itmX.Text, "<Default Instance>", CompareMethod.Text) = 0 Then
              MessageBox.Show("Default instance is already defined. Please enter an instance name or cancel.", _
               Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
              GoTo err1
            End If
          End If
        Next
      Else
        For Each itmX As ListViewItem In lvwServers.Items
          If itmX.Index <> lvwServers.SelectedItems(0).Index Then
            If StrComp(itmX.Text, oDlg.txtInstance.Text, CompareMethod.Text) = 0 Then
              MessageBox.Show("Instance name is already defined. Please choose another instance name or cancel.", _
               Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
              GoTo err1
            End If
          End If
        Next
      End If
      ' Changes are written into the object returned by oReg.Server. No Add or Remove call
      ' follows, and RefreshServers then rereads oReg.
      clsOld.InstanceName = oDlg.txtInstance.Text
      clsOld.UserName = oDlg.txtUserName.Text
      clsOld.Password = oDlg.txtPassword.Text
      clsOld.PortNumber = oDlg.nudPort.Value

      RefreshServers()
    Catch Ex As Exception
      MessageBox.Show("Error saving settings. Error: " & Ex.Message, _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

    Finally
      If oDlg IsNot Nothing Then oDlg.Dispose()
    End Try
  End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    If lvwServers.SelectedItems.Count = 0 Then Exit Sub

    Try
      ' Removal is keyed by the displayed text of the first selected row; only that one row is
      ' removed even if more are selected.
      oReg.Remove(lvwServers.SelectedItems(0).Text)

    RefreshServers()
    Catch ex As Exception
      MessageBox.Show("Error saving settings. Error: " & ex.Message, _
          Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Try
  End Sub

  Private Sub lvwServers_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwServers.ItemActivate
    ' Activating a row (for example by double-clicking it) runs the same path as the Edit button.
    btnEdit.PerformClick()
  End Sub
End Class
End Namespace
