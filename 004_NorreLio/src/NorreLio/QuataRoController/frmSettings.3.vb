' Settings dialog logic for backup, reporting and sync options. On OK it checks the tabs' inputs
' in a fixed order, copies every control value into oReg and then calls oReg.SaveSettings. The
' other handlers keep dependent controls enabled or disabled, send test emails with the values
' currently typed, and add servers. Servers live in oReg, which is enumerated as clSettingsServers
' items. RefreshServers rebuilds the server list from oReg and feeds the instance names to every
' instance picker. The related-company and Vecta selections are read from lstMainCompany and
' lstVectaCompany, which are filled elsewhere in the class.
Imports NorreLio.QuataRo.Common
Imports System.Net.Mail

Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run top to bottom and stop at the first failure. Each failure switches the tab
    ''' control to the offending page, shows a warning and returns without saving, so the form stays
    ''' open. Only when every check passes are the values written and the form closed. Any exception
    ''' while saving is reported and also leaves the form open.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Both strings start as Nothing. With the & operator Nothing acts as an empty string, but
        ' Substring on Nothing throws, which is why the trims below sit in their own Try blocks.
        Dim bsRelatedCompany As String, bsVectaCompanies As String
        Try
            'line by line validation. bleh :(
            'Server
            If lvwServers.Items.Count = 0 Then
                ' The tab control used to switch pages throughout this handler is
                ' cboERInstanceName.
                cboERInstanceName.SelectedTab = tpgServer
                MessageBox.Show("Please enter at least one server to backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            'service agreement. You must agree to the terms!!
            If chkAgree.Checked = False Then
                cboERInstanceName.SelectedTab = tpgAgree
                MessageBox.Show("Please signify you agree to the automated backup service agreement by checking the box on the service agreement tab.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            'local
            If chkEnableLocalBak.Checked = True Then
                ' Directory.Exists returns False for an empty path, so a blank location fails
                ' here. That guarantees the text has at least one character by the time its last
                ' character is read below.
                If IO.Directory.Exists(txtLocalBackupLocation.Text) = False Then
                    cboERInstanceName.SelectedTab = tpgLocal
                    MessageBox.Show("Local backup folder location does not exist.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtLocalBackupLocation.Focus()
                    Exit Sub
                Else
                    ' Mid with start Len(text) and length 1 yields the last character. For
                    ' example, "D:\Backups" ends in "s", so it becomes "D:\Backups\";
                    ' "D:\Backups\" is left unchanged.
                    If StrComp(Mid(txtLocalBackupLocation.Text, Len(txtLocalBackupLocation.Text), 1), "\") <> 0 Then
                        txtLocalBackupLocation.Text = txtLocalBackupLocation.Text & "\"
                    End If
                End If
            End If
            'remote
            If chkEnableRemoteBak.Checked = True Then
                If Len(txtRemoteUser.Text) = 0 Then
                    cboERInstanceName.SelectedTab = tpgRemote
                    MessageBox.Show("Please enter My Space User Name.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtRemoteUser.Focus()
                    Exit Sub
                ElseIf Len(txtRemotePassword.Text) = 0 Then
                    cboERInstanceName.SelectedTab = tpgRemote
                    MessageBox.Show("Please enter My Space Password.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtRemotePassword.Focus()
                    Exit Sub
                End If
                ' The remote copy of a local folder is optional: an empty folder passes. Only a
                ' non-empty path must exist, and it then gets the same trailing-backslash
                ' treatment as the local path.
                If Len(txtBackupFolder.Text) > 0 Then
                    If IO.Directory.Exists(txtBackupFolder.Text) = False Then
                        cboERInstanceName.SelectedTab = tpgRemote
                        MessageBox.Show("Remote backup of local folder - local folder does not exist.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtBackupFolder.Focus()
                        Exit Sub
                    Else
                        If StrComp(Mid(txtBackupFolder.Text, Len(txtBackupFolder.Text), 1), "\") <> 0 Then
                            txtBackupFolder.Text = txtBackupFolder.Text & "\"
                        End If
                    End If
                End If
            End If
            'error emails
            If chkEnableErrorEmail.Checked = True Then
                If Len(txtTo.Text) = 0 Then
                    cboERInstanceName.SelectedTab = tpgEmail
                    MessageBox.Show("Please enter TO email address.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtTo.Focus()
                    Exit Sub
                ElseIf Len(txtFrom.Text) = 0 Then
                    cboERInstanceName.SelectedTab = tpgEmail
                    MessageBox.Show("Please enter FROM email address.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtFrom.Focus()
                    Exit Sub
                ElseIf Len(txtSMTPServer.Text) = 0 Then
                    cboERInstanceName.SelectedTab = tpgEmail
                    MessageBox.Show("Please enter SMTP Server info.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtSMTPServer.Focus()
                    Exit Sub
                ElseIf chkAuthenticate.Checked = True Then
                    If Len(txtSMTPUser.Text) = 0 Then
                        cboERInstanceName.SelectedTab = tpgEmail
                        MessageBox.Show("Please enter SMTP User Name.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtSMTPUser.Focus()
                        Exit Sub
                    ElseIf Len(txtSMTPPassword.Text) = 0 Then
                        cboERInstanceName.SelectedTab = tpgEmail
                        MessageBox.Show("Please enter SMTP Password.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtSMTPPassword.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' String.IsNullOrEmpty on the combo text means a name typed in, not just one picked
            ' from the list, also satisfies this check.
            If chkEasyRosterSync.Checked AndAlso String.IsNullOrEmpty(cboEasyRosterDBName.Text) Then
                cboERInstanceName.SelectedTab = tpgEasyRoster
                MessageBox.Show("Please select Database Name.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboEasyRosterDBName.Focus()
                Exit Sub
            End If
            ' check for Promtek Integration
            If chkPromtekIntegration.Checked AndAlso String.IsNullOrEmpty(cboPromtekDbName.Text) Then
                cboERInstanceName.SelectedTab = tpgPromtek
                MessageBox.Show("Please select Database Name.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboPromtekDbName.Focus()
                Exit Sub
            End If

            'Related cmp Instance and Database check
            If chkRelatedCmpSync.Checked AndAlso lbInstances.SelectedItems.Count = 0 Then
                cboERInstanceName.SelectedTab = tpgVRCI
                MessageBox.Show("Please Select Instances to Sync companies.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                lbInstances.Focus()
                Exit Sub
            End If

            ' Vecta needs an instance chosen from the list (SelectedIndex, not typed text) and at
            ' least one company marked in lstVectaCompany. Because of that second check, the Vecta
            ' string built below always has at least one entry.
            If chkVectaSync.Checked Then
                If cboVectaInstanceName.SelectedIndex = -1 Then
                    cboERInstanceName.SelectedTab = tpgVecta
                    MessageBox.Show("Please Select an Instance for Vecta Sync.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboVectaInstanceName.Focus()
                    Exit Sub
                End If

                Dim nCount As Integer = 0
                ' Row 0 of the grid is skipped; counting starts at row 1.
                For i = 1 To flxVectaDatabases.Rows.Count - 1
                    If CBool(flxVectaDatabases(i, 0)) Then
                        nCount = nCount + 1
                    End If
                Next
                ' The selection test reads bitSelected from lstVectaCompany rather than the grid
                ' cells.
                If (lstVectaCompany.Where(Function(x) x.bitSelected).Count = 0) Then
                    cboERInstanceName.SelectedTab = tpgVecta
                    MessageBox.Show("Please select Database Names for Vecta Sync.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    flxVectaDatabases.Focus()
                    Exit Sub
                End If
            End If

            'we made it through the ruff data!! Save the new registry settings.
            'Local
            oReg.LocalBakOn = chkEnableLocalBak.Checked
            ' Validation appends a backslash only when local backup is enabled, so a disabled
            ' location is saved exactly as typed.
            oReg.BackupLocation = txtLocalBackupLocation.Text
            oReg.OncePerDay = optOnce.Checked
            oReg.EveryHours = optEvery.Checked
            oReg.OncePerDayTime = dtpOnceTime.Value
            oReg.EveryNumber = nudHours.Value
            oReg.RemoveOn = chkRemoveBackups.Checked
            oReg.RemoveDays = nudRemoveDays.Value
            oReg.ZipFiles = chkZipFiles.Checked
            ' Four cases map onto two flags, and at most one flag ends up True. Zip off or "no
            ' security" gives both False; the password option gives ZipPassword only; anything
            ' else, which is the AES option, gives ZipEncryption only.
            If chkZipFiles.Checked = False Then
                oReg.ZipPassword = False
                oReg.ZipEncryption = False
            ElseIf optLclNoSecurity.Checked = True Then
                oReg.ZipPassword = False
                oReg.ZipEncryption = False
            ElseIf optLclZipPwd.Checked = True Then
                oReg.ZipPassword = True
                oReg.ZipEncryption = False
            Else
                oReg.ZipPassword = False
                oReg.ZipEncryption = True
            End If

            'Remote
            oReg.RemoteBakOn = chkEnableRemoteBak.Checked
            oReg.RemoteUserName = txtRemoteUser.Text
            oReg.RemotePassword = txtRemotePassword.Text
            oReg.RemoteBakDays = nudRemoteDays.Value
            oReg.RemoteBakTime = dtpRemoteTime.Value
            oReg.RemoteBakFolder = txtBackupFolder.Text
            ' This flag comes from the remote tab's optEncAES, separate from the local zip AES
            ' option handled above.
            oReg.AESEncryption = optEncAES.Checked
            'Email
            oReg.ErrorReportOn = chkEnableErrorEmail.Checked
            ' chkSuccessfulSending is forced off and disabled whenever error email is off (see
            ' chkEnableErrorEmail_CheckedChanged), so SuccessReportOn cannot be saved True while
            ' ErrorReportOn is False.
            oReg.SuccessReportOn = chkSuccessfulSending.Checked
            oReg.ErrorTo = txtTo.Text
            oReg.ErrorFrom = txtFrom.Text
            oReg.ErrorSMTP = txtSMTPServer.Text
            oReg.ErrorAuthenticationOn = chkAuthenticate.Checked
            oReg.ErrorSMTPUser = txtSMTPUser.Text
            oReg.ErrorSMTPPassword = txtSMTPPassword.Text
            'ECommerce
            oReg.ECommerceOn = chkEnableECommerce.Checked
            ' ECommerce, POD and Promtek email fields are saved as typed. None of them are
            ' validated above.
            oReg.ECommerceInstance = cboInstanceName.Text
            oReg.ECommerceDatabase = cboDatabaseName.Text
            oReg.ECommerceTimeDelay = nudSyncInterval.Value
            oReg.ECommerceTimeOut = nudSyncTimeout.Value
            'Import POD 
            oReg.ImportPODOn = chkEnbImpPOD.Checked
            oReg.PODInstance = cboPODInstanceName.Text
            oReg.PODDatabase = cboPODDatabaseName.Text
            oReg.PODTimeDelay = nudPODSyncInterval.Value
            oReg.PODTimeOut = nudPODSyncTimeOut.Value
            oReg.PODFolderPath = txtImportPODFolderPath.Text
            'EasyRoster
            oReg.ERSyncOn = chkEasyRosterSync.Checked
            oReg.ERInstance = cboEasyRosterInstanceName.Text
            oReg.ERDatabase = cboEasyRosterDBName.Text
            oReg.ERTimeDelay = nudEasyRosterSyncInterval.Value
            oReg.ERTimeOut = nudEasyRosterSyncTimeOut.Value
            ' promtek integration
            oReg.PromtekIntegrationOn = chkPromtekIntegration.Checked
            oReg.PromtekInstance = cboPromtekInstanceName.Text
            oReg.PromtekDatabase = cboPromtekDbName.Text
            oReg.PromtekTimeDelay = nudPromtekSyncInterval.Value
            oReg.PromtekTimeOut = nudPromtekSyncTimeOut.Value
            oReg.PromtekEmailTo = txtPromtekEmailTo.Text
            oReg.PromtekEmailFrom = txtPromtekEmailFrom.Text
            oReg.PromtekSMTPServer = txtPromtekEmailServer.Text
            oReg.PromtekMailAuthenticate = chkPromtekMailAuthenticate.Checked
            oReg.PromtekSMTPUserName = txtPromtekEmailUserId.Text
            oReg.PromtekSMTPUserPassword = txtPromtekEmailPassword.Text
            ' Related Company Sync
            oReg.RelatedCmpSyncOn = chkRelatedCmpSync.Checked
            ' Selected instances are joined with ", ", e.g. "SRV1, SRV2\SQL". An empty selection
            ' gives an empty string.
            oReg.RelatedCompanyInstance = String.Join(", ", lbInstances.SelectedItems.Cast(Of String).ToArray)
            If chkRelatedCmpSync.Checked Then
                ' For each marked main company this writes "instance,database $$ ". It then writes
                ' one record per related company that has at least one sync flag set. A record
                ' holds instance, database, locations, alias and vendor code, then the five flags
                ' as True/False, then either "pricelist,target" or an extra comma, and ends with "
                ' || ". Main companies are closed with " $$$ ".
                For idxMain = 0 To lstMainCompany.Count - 1
                    If lstMainCompany(idxMain).bitSelected Then
                        bsRelatedCompany = bsRelatedCompany & lstMainCompany(idxMain).strInstanceName & "," & lstMainCompany(idxMain).strDatabaseName & " $$ "
                        If lstMainCompany(idxMain).lstRelatedCmp IsNot Nothing Then
                            For idxRel = 0 To lstMainCompany(idxMain).lstRelatedCmp.Count - 1
                                If lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitItemSync Or lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitOnHandSync _
                                Or lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitCustomerSync Or lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitCreditSync Or lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitPricelistSync Then
                                    bsRelatedCompany = bsRelatedCompany & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strInstanceName & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strDatabaseName & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strLocations & ","
                                    bsRelatedCompany = bsRelatedCompany & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strLocationAlias & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strVendCode & ","
                                    bsRelatedCompany = bsRelatedCompany & lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitItemSync.ToString & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitOnHandSync.ToString & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitCustomerSync.ToString & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitCreditSync.ToString & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitPricelistSync.ToString & ","
                                    ' IIf evaluates both branches before choosing. With pricelist
                                    ' sync off, the record ends in two commas (",,"), so the field
                                    ' count stays the same and the two pricelist fields are empty.
                                    bsRelatedCompany += IIf(lstMainCompany(idxMain).lstRelatedCmp(idxRel).bitPricelistSync, lstMainCompany(idxMain).lstRelatedCmp(idxRel).strPriceList & "," & lstMainCompany(idxMain).lstRelatedCmp(idxRel).strTargetPriceList, ",") + " || "

                                End If

                            Next
                            ' This runs whenever lstRelatedCmp exists, even if no record was
                            ' added. Three characters are cut from the end of " || " or of " $$ ",
                            ' which leaves that separator's leading space. For example, "A,D1 $$ "
                            ' becomes "A,D1 ".
                            bsRelatedCompany = bsRelatedCompany.Substring(0, bsRelatedCompany.Length - 3)
                        End If
                        bsRelatedCompany = bsRelatedCompany & " $$$ "
                    End If
                Next
                Try
                    ' Four characters are cut from the end of the final " $$$ ", again leaving its
                    ' leading space. If no main company was marked, the string is still Nothing,
                    ' Substring throws, and the catch stores an empty string.
                    bsRelatedCompany = bsRelatedCompany.Substring(0, bsRelatedCompany.Length - 4)
                Catch ex As Exception
                    bsRelatedCompany = ""
                End Try
            End If
            ' When related-company sync is off, bsRelatedCompany was never assigned and Nothing is
            ' stored.
            oReg.RelatedCompanyDatabase = bsRelatedCompany
            oReg.RelatedCompanyTimeDelay = nudRelatedCompanySyncInterval.Value
            oReg.RelatedCompanyTimeOut = nudRelatedCompanySyncTimeout.Value

            'Vecta Sync
            oReg.VectaSyncOn = chkVectaSync.Checked
            oReg.VectaInstance = cboVectaInstanceName.Text

            If chkVectaSync.Checked Then
                ' Each marked company adds "instance,database$$". The last two characters are then
                ' removed, so two companies give "S1,DbA$$S1,DbB" with no trailing separator.
                For idx = 0 To lstVectaCompany.Count - 1
                    If lstVectaCompany(idx).bitSelected Then
                        bsVectaCompanies = bsVectaCompanies & lstVectaCompany(idx).strInstanceName & "," & lstVectaCompany(idx).strDatabaseName & "$$"
                    End If
                Next
                Try
                    bsVectaCompanies = bsVectaCompanies.Substring(0, bsVectaCompanies.Length - 2)
                Catch ex As Exception
                    bsVectaCompanies = ""
                End Try
            End If
            ' As with the related-company string, this stays Nothing when Vecta sync is off.
            oReg.VectaDatabase = bsVectaCompanies
            oReg.VectaOncePerDay = optVectaOnce.Checked
            oReg.VectaEveryHours = optVectaEvery.Checked
            oReg.VectaOncePerDayTime = dtpVectaOnceTime.Value
            oReg.VectaEveryNumber = nudVectaHours.Value
            oReg.VectaTimeOut = nudVectaTimeout.Value


            'And.... save
            oReg.SaveSettings()

            'close
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Error saving settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' Only an OK result updates the text. A backslash is always appended to the chosen path.
        If fdbLocation.ShowDialog(Me) = DialogResult.OK Then txtLocalBackupLocation.Text = fdbLocation.SelectedPath & "\"
    End Sub

    ''' <summary>
    ''' The once-a-day time and the hourly count are mutually exclusive inputs, so exactly one of
    ''' them is enabled.
    ''' </summary>
    Private Sub optOnce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOnce.CheckedChanged
        If optOnce.Checked = True Then
            dtpOnceTime.Enabled = True
            nudHours.Enabled = False
        Else
            dtpOnceTime.Enabled = False
            nudHours.Enabled = True
        End If
    End Sub

    Private Sub optEvery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEvery.CheckedChanged
        ' Both radio handlers read optOnce.Checked, not their own control. Whichever event fires
        ' last, the enabled state therefore matches the once-a-day option.
        If optOnce.Checked = True Then
            dtpOnceTime.Enabled = True
            nudHours.Enabled = False
        Else
            dtpOnceTime.Enabled = False
            nudHours.Enabled = True
        End If
    End Sub

    Private Sub chkRemoveBackups_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveBackups.CheckedChanged
        ' The retention day count is editable only while removal of old backups is on.
        nudRemoveDays.Enabled = chkRemoveBackups.Checked
    End Sub

    Private Sub optVectaOnce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVectaOnce.CheckedChanged
        If optVectaOnce.Checked Then
            dtpVectaOnceTime.Enabled = True
            nudVectaHours.Enabled = False
        Else
            dtpVectaOnceTime.Enabled = False
            nudVectaHours.Enabled = True
        End If
    End Sub

    Private Sub optVectaEvery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVectaEvery.CheckedChanged
        ' Like optEvery_CheckedChanged, this reads optVectaOnce so both Vecta radio events give
        ' the same result.
        If optVectaOnce.Checked Then
            dtpVectaOnceTime.Enabled = True
            nudVectaHours.Enabled = False
        Else
            dtpVectaOnceTime.Enabled = False
            nudVectaHours.Enabled = True
        End If
    End Sub

    Private Sub chkEnableLocalBak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableLocalBak.CheckedChanged
        ' The three local-backup group boxes follow the checkbox. Disabling them keeps their
        ' values, which are still saved by the OK handler.
        gbxBackupLocation.Enabled = chkEnableLocalBak.Checked
        gbxBackupFrequency.Enabled = chkEnableLocalBak.Checked
        gbxBackupFileHandling.Enabled = chkEnableLocalBak.Checked
    End Sub

    Private Sub chkEnableRemoteBak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableRemoteBak.CheckedChanged
        gbxRemoteFolder.Enabled = chkEnableRemoteBak.Checked
        gbxRemoteFreq.Enabled = chkEnableRemoteBak.Checked
        gbxRemoteSet.Enabled = chkEnableRemoteBak.Checked
    End Sub

    Private Sub chkEnableErrorEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableErrorEmail.CheckedChanged
        ' The test button is enabled only while error email is on.
        gbxEmailSettings.Enabled = chkEnableErrorEmail.Checked
        cmdTest.Enabled = chkEnableErrorEmail.Checked
        ' Turning error email off also unchecks and locks the success-report option. Turning it
        ' back on re-enables it but leaves it unchecked.
        If chkEnableErrorEmail.Checked = False Then
            chkSuccessfulSending.Checked = False
            chkSuccessfulSending.Enabled = False
        Else
            chkSuccessfulSending.Enabled = True
        End If
    End Sub

    Private Sub chkAuthenticate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuthenticate.CheckedChanged
        ' Credentials are editable only when authentication is checked, matching the validation in
        ' the OK handler, which requires them only in that case.
        txtSMTPUser.Enabled = chkAuthenticate.Checked
        txtSMTPPassword.Enabled = chkAuthenticate.Checked
    End Sub

    Private Sub cmdBrowseFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFolders.Click
        ' Unlike cmdBrowse_Click, any result other than Cancel is accepted here before the
        ' backslash is appended.
        If fbdFolders.ShowDialog(Me) <> DialogResult.Cancel Then txtBackupFolder.Text = fbdFolders.SelectedPath & "\"
    End Sub

    ''' <summary>
    ''' Sends one plain-text message using the values currently in the email tab, before anything is
    ''' saved. The From address doubles as its display name. Credentials are attached only when
    ''' authentication is checked. Invalid addresses, an empty server name or a failed send all
    ''' raise exceptions, which are shown as "Failure" with the exception message.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Try
            Dim mail As New MailMessage
            mail.From = New MailAddress(txtFrom.Text, txtFrom.Text)
            mail.To.Add(txtTo.Text)
            mail.IsBodyHtml = False
            mail.Subject = "QuataRo Test Message"
            mail.Body = "This message was sent from QuataRo to test email settings."
            mail.Priority = MailPriority.Normal
            Dim smtp As New SmtpClient(txtSMTPServer.Text)
            If chkAuthenticate.Checked = True Then
                smtp.Credentials = New System.Net.NetworkCredential(txtSMTPUser.Text, txtSMTPPassword.Text)
            End If
            smtp.Send(mail)
            MessageBox.Show("Mail Sent Successful!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Failure: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same test as cmdTest_Click, but built from the Promtek email fields and their own
    ''' authentication checkbox.
    ''' </summary>
    Private Sub cmdPromtekEmailTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPromtekEmailTest.Click
        Try
            Dim mail As New MailMessage
            mail.From = New MailAddress(txtPromtekEmailFrom.Text, txtPromtekEmailFrom.Text)
            mail.To.Add(txtPromtekEmailTo.Text)
            mail.IsBodyHtml = False
            mail.Subject = "QuataRo Test Message"
            mail.Body = "This message was sent from QuataRo to test email settings."
            mail.Priority = MailPriority.Normal
            Dim smtp As New SmtpClient(txtPromtekEmailServer.Text)
            If chkPromtekMailAuthenticate.Checked = True Then
                smtp.Credentials = New System.Net.NetworkCredential(txtPromtekEmailUserId.Text, txtPromtekEmailPassword.Text)
            End If
            smtp.Send(mail)
            MessageBox.Show("Mail Sent Successful!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Failure: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' With zipping off, all three security options are locked and "no security" is selected. Being
    ''' radio buttons, that clears the other two, so the form reflects the both-False flags the OK
    ''' handler saves in that case.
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
    ''' The list view is cleared and refilled from oReg, but the instance combos and list box are
    ''' never cleared. Entries are only appended when missing, and Contains prevents duplicates
    ''' across repeated refreshes.
    ''' </summary>
    Private Sub RefreshServers()
        Try
            lvwServers.BeginUpdate()
            lvwServers.Items.Clear()
            Dim oS As clSettingsServers
            ' Each server row shows the formatted instance name with user name and port as
            ' sub-items.
            For Each oS In oReg
                Dim oLI As ListViewItem = lvwServers.Items.Add(oS.InstanceNameFormatted, 0)
                oLI.SubItems.Add(oS.UserName)
                oLI.SubItems.Add(oS.PortNumber)
                If Not cboInstanceName.Items.Contains(oS.InstanceNameFormatted) Then cboInstanceName.Items.Add(oS.InstanceNameFormatted)
                If Not cboPODInstanceName.Items.Contains(oS.InstanceNameFormatted) Then cboPODInstanceName.Items.Add(oS.InstanceNameFormatted)
                If Not cboEasyRosterInstanceName.Items.Contains(oS.InstanceNameFormatted) Then cboEasyRosterInstanceName.Items.Add(oS.InstanceNameFormatted)
                If Not cboPromtekInstanceName.Items.Contains(oS.InstanceNameFormatted) Then cboPromtekInstanceName.Items.Add(oS.InstanceNameFormatted)
                'Vecta Related Company Sync Populations
                If Not lbInstances.Items.Contains(oS.InstanceNameFormatted) Then lbInstances.Items.Add(oS.InstanceNameFormatted)
                'Vecta Sync combo population
                If Not cboVectaInstanceName.Items.Contains(oS.InstanceNameFormatted) Then cboVectaInstanceName.Items.Add(oS.InstanceNameFormatted)
            Next

            'the ok button cannot be enabled when no servers exist
            If lvwServers.Items.Count = 0 Then OK_Button.Enabled = False Else OK_Button.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Error reading settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A read failure closes the dialog. The Finally block still calls EndUpdate to balance
            ' BeginUpdate.
            Me.Close()
        Finally
            lvwServers.EndUpdate()
        End Try
    End Sub


    ''' <summary>
    ''' Shows the server entry dialog until the user cancels or enters an instance not already
    ''' listed, then adds it to oReg and refreshes the lists. This handler does not call
    ''' SaveSettings; that happens in the OK handler.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Using frm As New frmSettingsServ
            Dim oS As clSettingsServers
' A duplicate jumps back here and shows the same frm instance again, so the user's typed values
' are still there to correct. Any result other than OK leaves without adding anything.
Check:
1:          If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

            'dup check!!!
            If Len(frm.txtInstance.Text) = 0 Then
                For Each oItem As ListViewItem In lvwServers.Items
                    ' An empty instance name is matched against the list text "<Default
                    ' Instance>". The comparison is case-insensitive, as is the named-instance
                    ' check below, so "sql1" and "SQL1" count as the same.
                    If StrComp(oItem.Text, "<Default Instance>", CompareMethod.Text) = 0 Then
                        MessageBox.Show("Default instance is already defined. Please enter an instance name or cancel.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Check
                    End If
                Next
            Else
                For Each oItem As ListViewItem In lvwServers.Items
                    If StrComp(oItem.Text, frm.txtInstance.Text, CompareMethod.Text) = 0 Then
                        MessageBox.Show("Instance name is already defined. Please choose another instance name or cancel.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Check
                    End If
                Next
            End If

            oS = New clSettingsServers
            oS.InstanceName = frm.txtInstance.Text
            oS.UserName = frm.txtUserName.Text
            oS.Password = frm.txtPassword.Text
            ' The port is taken from the numeric up-down's Decimal value and assigned to
            ' PortNumber.
            oS.PortNumber = frm.nudPort.Value
            oReg.Add(oS)

            Call RefreshServers()
            End Using
        Catch ex As Exception
            MessageBox.Show("Error saving settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
End Namespace
