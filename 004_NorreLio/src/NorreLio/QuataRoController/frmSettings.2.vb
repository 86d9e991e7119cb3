' Fills the settings dialog from stored settings when it loads, and closes it again on Cancel.
' LoadTheForm first seeds a per-user copy of the server settings XML from the machine-wide folder
' if the user has none, then creates oReg and copies each stored value into the controls on every
' tab. Combo boxes are restored by exact text match after RefreshServers runs. Related-company and
' second-grid selections are parsed from delimited strings and replayed through the AfterEdit
' handlers, so dependent grid state updates as if the user had ticked each row. An error that
' escapes the per-section handlers shows a message and closes the form.
Imports NorreLio.QuataRo
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports NorreLio.QuataRoController.frmSettings
Namespace NorreLio.QuataRoController
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Form Load"

    Private Sub frmSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Everything is delegated to LoadTheForm, so the Load event does nothing else.
        LoadTheForm()

    End Sub

    ''' <summary>
    ''' The outer Try handles any failure by closing the form. The inner Try blocks around single
    ''' sections swallow their own errors, so a bad value there leaves that section partly filled
    ''' while the rest of the form still loads.
    ''' </summary>
    Private Sub LoadTheForm()

        Try

            'Copy server registry settings
            If Not IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\ServerProdSet14.xml") Then

                ' The copy happens only when the per-user file is missing and the machine-wide one
                ' exists, so an existing per-user file is never replaced.
                If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\ServerProdSet14.xml") Then

                    'Backup the file
                    Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"

                    ' The per-user Obberen folder may not exist yet on a first run, and it is
                    ' created before the copy goes into it.
                    If Not IO.Directory.Exists(sPath) Then
                        IO.Directory.CreateDirectory(sPath)
                    End If

                    Dim oComputer As New Microsoft.VisualBasic.Devices.Computer
                    ' Passing False means CopyFile throws if the destination already exists. The
                    ' check above normally prevents that, but any IO failure here reaches the
                    ' outer Catch and closes the dialog.
                    oComputer.FileSystem.CopyFile(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Obberen\ServerProdSet14.xml", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\ServerProdSet14.xml", False)


                End If

            End If


            Dim oInfo As New clHDDInfo
            ' The key is the value from GetSerialOrName with "ECOM" appended; for example,
            ' "ABC123" becomes "ABC123ECOM".
            txtEComKey.Text = oInfo.GetSerialOrName & "ECOM"

            ' Every later step reads from oReg, so it has to be created before any control is
            ' filled.
            oReg = New Common.clSettings

            'Check if this is the first time running. No setup completed
            If Not oReg.IsSetupCompleted Then
                ' When setup is incomplete, OK starts disabled and nothing in this routine enables
                ' it again.
                OK_Button.Enabled = False
            End If

            'Auto Backup Tab
            chkEnableLocalBak.Checked = oReg.LocalBakOn
            txtLocalBackupLocation.Text = oReg.BackupLocation

            ' If both stored flags are true and the two options share a container, checking
            ' optEvery second unchecks optOnce, so the later assignment wins.
            optOnce.Checked = oReg.OncePerDay
            optEvery.Checked = oReg.EveryHours

            dtpOnceTime.Value = oReg.OncePerDayTime
            ' NumericUpDown.Value throws if the stored number is outside the control's Minimum and
            ' Maximum. Outside the inner Try blocks, that sends the whole load to the outer Catch.
            nudHours.Value = oReg.EveryNumber

            chkRemoveBackups.Checked = oReg.RemoveOn
            nudRemoveDays.Value = oReg.RemoveDays

            'Security
            chkZipFiles.Checked = oReg.ZipFiles

            ' The order of tests sets the precedence: zipping off means no security, and zipping
            ' with neither flag also means no security. Password beats encryption when both are
            ' set, so ZipFiles=True, ZipPassword=True, ZipEncryption=True selects optLclZipPwd,
            ' and AES is chosen only when just the encryption flag is set.
            If oReg.ZipFiles = False Then
                optLclNoSecurity.Checked = True
            ElseIf Not oReg.ZipPassword And Not oReg.ZipEncryption Then
                optLclNoSecurity.Checked = True
            ElseIf oReg.ZipPassword = True Then
                optLclZipPwd.Checked = True
            Else
                'AES
                optLclAESEncryption.Checked = True
            End If


            chkEnableRemoteBak.Checked = oReg.RemoteBakOn
            txtRemoteUser.Text = oReg.RemoteUserName
            txtRemotePassword.Text = oReg.RemotePassword
            nudRemoteDays.Value = oReg.RemoteBakDays
            dtpRemoteTime.Value = oReg.RemoteBakTime
            txtBackupFolder.Text = oReg.RemoteBakFolder
            optEncAES.Checked = oReg.AESEncryption
            ' Setting the two options from the same flag, one negated, leaves exactly one of them
            ' checked.
            optEncZip.Checked = Not oReg.AESEncryption
            chkEnableErrorEmail.Checked = oReg.ErrorReportOn
            chkSuccessfulSending.Checked = oReg.SuccessReportOn
            txtTo.Text = oReg.ErrorTo
            txtFrom.Text = oReg.ErrorFrom
            txtSMTPServer.Text = oReg.ErrorSMTP
            chkAuthenticate.Checked = oReg.ErrorAuthenticationOn
            txtSMTPUser.Text = oReg.ErrorSMTPUser
            txtSMTPPassword.Text = oReg.ErrorSMTPPassword

            'Client Details
            RefreshServers()


            'ECOMMERCE
            chkEnableECommerce.Checked = oReg.ECommerceOn

            Try
                ' FindStringExact returns -1 when no item matches, which clears the selection. The
                ' Catch also falls back to no selection if the lookup itself throws.
                cboInstanceName.SelectedIndex = cboInstanceName.FindStringExact(oReg.ECommerceInstance)
            Catch
                cboInstanceName.SelectedIndex = -1
            End Try


            Try
                cboDatabaseName.SelectedIndex = cboDatabaseName.FindStringExact(oReg.ECommerceDatabase)
            Catch
                cboDatabaseName.SelectedIndex = -1
            End Try

            nudSyncInterval.Value = oReg.ECommerceTimeDelay
            nudSyncTimeout.Value = oReg.ECommerceTimeOut


            '-------------------- POD --------------------
            chkEnbImpPOD.Checked = oReg.ImportPODOn

            Try
                cboPODInstanceName.SelectedIndex = cboPODInstanceName.FindStringExact(oReg.PODInstance)
            Catch
                cboPODInstanceName.SelectedIndex = -1
            End Try


            Try
                cboPODDatabaseName.SelectedIndex = cboPODDatabaseName.FindStringExact(oReg.PODDatabase)
            Catch
                cboPODDatabaseName.SelectedIndex = -1
            End Try

            nudPODSyncInterval.Value = oReg.PODTimeDelay
            nudPODSyncTimeOut.Value = oReg.PODTimeOut
            txtImportPODFolderPath.Text = oReg.PODFolderPath

            '---------------EasyRoster-------------------
            chkEasyRosterSync.Checked = oReg.ERSyncOn
            Try
                cboEasyRosterInstanceName.SelectedIndex = cboEasyRosterInstanceName.FindStringExact(oReg.ERInstance)
            Catch

                cboEasyRosterInstanceName.SelectedIndex = -1
            End Try
            Try

                cboEasyRosterDBName.SelectedIndex = cboEasyRosterDBName.FindStringExact(oReg.ERDatabase)
            Catch
                cboEasyRosterDBName.SelectedIndex = -1
            End Try
            nudEasyRosterSyncInterval.Value = oReg.ERTimeDelay
            nudEasyRosterSyncTimeOut.Value = oReg.ERTimeOut



            '--------------------------Promtek Integration------------------------------------

            chkPromtekIntegration.Checked = oReg.PromtekIntegrationOn
            Try
                cboPromtekInstanceName.SelectedIndex = cboPromtekInstanceName.FindStringExact(oReg.PromtekInstance)
            Catch
                cboPromtekInstanceName.SelectedIndex = -1
            End Try
            Try

                cboPromtekDbName.SelectedIndex = cboPromtekDbName.FindStringExact(oReg.PromtekDatabase)
            Catch
                cboPromtekDbName.SelectedIndex = -1

            End Try
            nudPromtekSyncInterval.Value = oReg.PromtekTimeDelay
            nudPromtekSyncTimeOut.Value = oReg.PromtekTimeOut
            txtPromtekEmailTo.Text = oReg.PromtekEmailTo
            txtPromtekEmailFrom.Text = oReg.PromtekEmailFrom
            txtPromtekEmailServer.Text = oReg.PromtekSMTPServer
            chkPromtekMailAuthenticate.Checked = oReg.PromtekMailAuthenticate
            txtPromtekEmailUserId.Text = oReg.PromtekSMTPUserName
            txtPromtekEmailPassword.Text = oReg.PromtekSMTPUserPassword


            '----------------------Related Company Sync-----------------------
            Try
                chkRelatedCmpSync.Checked = oReg.RelatedCmpSyncOn
                ' The stored instances are a comma list, and a list item is selected only if its
                ' text equals an entry exactly, with no trimming. "A,B" selects items "A" and "B",
                ' but "A, B" would not match "B".
                Dim st() As String = (oReg.RelatedCompanyInstance.Split(","))
                Dim iCount = 0
                Dim index As Integer = 0
                ' This only selects items already in lbInstances, so the list must be filled
                ' before this point.
                iCount = lbInstances.Items.Count

                For index = 0 To iCount - 1
                    If (From nom In st Where nom = CStr(lbInstances.Items(index))).Count > 0 Then
                        lbInstances.SetSelected(index, True)
                    End If
                Next

                If Not String.IsNullOrWhiteSpace(oReg.RelatedCompanyDatabase) Then
                    Dim strstring() As String = {" $$$ "}
                    ' Each database entry is separated by " $$$ " and has the form
                    ' "instance,database $$ target || target", where each target is a comma list
                    ' of at least twelve fields.
                    Dim sDbs() As String = oReg.RelatedCompanyDatabase.Split(strstring, StringSplitOptions.None)
                    For j = 0 To sDbs.Count() - 1
                        Dim sDbintanceDB() = sDbs(j).Split(New String() {" $$ "}, StringSplitOptions.None)
                        Dim sDbInstancedb() = (sDbintanceDB(0).Trim().Split(","))

                        ' Row 0 is the header, so matching starts at row 1, comparing columns 3
                        ' and 4 against the trimmed instance and database names.
                        For index1 = 1 To flxDatabases.Rows.Count - 1
                            If flxDatabases(index1, 3) = sDbInstancedb(0).Trim() And flxDatabases(index1, 4) = sDbInstancedb(1).Trim() Then
                                flxDatabases(index1, 0) = True
                                flxDatabases.Select(index1, 0)
                                ' Replaying the edit and the row change after ticking the row lets
                                ' dependent state update for this database before its target
                                ' settings are matched in flxTarget below. Reversing the order
                                ' would leave the target rows unmatched.
                                AfterEdit(index1, 0)
                                flxDatabases_RowColChange(Nothing, Nothing)

                                ' An entry with no " $$ " part splits into one element, so the
                                ' database is ticked and no target settings are applied.
                                If Not sDbintanceDB.Length = 1 Then
                                    If Not String.IsNullOrWhiteSpace(sDbintanceDB(1)) Then
                                        Dim strstring1() As String = {" || "}
                                        Dim sTarget() As String = sDbintanceDB(1).Split(strstring1, StringSplitOptions.None)
                                        For k = 0 To sTarget.Count() - 1
                                            Dim sTargetser() = (sTarget(k).Trim().Split(","))
                                            For index2 = 1 To flxTarget.Rows.Count - 1
                                                ' A target row matches on columns 1, 2 and 6 against
                                                ' fields 0, 1 and 2, with PL_DatabasePrefix removed
                                                ' from field 1 before comparing.
                                                If flxTarget(index2, 1) = sTargetser(0).Trim() And flxTarget(index2, 2) = sTargetser(1).Replace(PL_DatabasePrefix, "").Trim() And flxTarget(index2, 6) = sTargetser(2).Trim() Then
                                                    ' Fields 5 to 9 are booleans mapped to columns 3, 4,
                                                    ' 8, 9 and 10, each followed by its AfterEdit_Target
                                                    ' call. CBool throws on non-boolean text, which
                                                    ' abandons the rest of the related-company restore
                                                    ' through the empty Catch.
                                                    flxTarget(index2, 3) = CBool(sTargetser(5))
                                                    AfterEdit_Target(index2, TargetCols.SyncItems)
                                                    flxTarget(index2, 4) = CBool(sTargetser(6))
                                                    AfterEdit_Target(index2, TargetCols.SyncOnHand)
                                                    flxTarget(index2, 8) = CBool(sTargetser(7))
                                                    AfterEdit_Target(index2, TargetCols.SyncCustomers)
                                                    flxTarget(index2, 9) = CBool(sTargetser(8))
                                                    AfterEdit_Target(index2, TargetCols.SyncCreditLimit)
                                                    flxTarget(index2, 10) = CBool(sTargetser(9))
                                                    AfterEdit_Target(index2, TargetCols.SyncPriceList)
                                                    ' When column 14 is false, the text fields 3, 4, 10
                                                    ' and 11 are not applied, and the loop exits with
                                                    ' only the boolean columns set.
                                                    If Not CBool(flxTarget(index2, 14)) Then Exit For
                                                    flxTarget(index2, 5) = sTargetser(3)
                                                    AfterEdit_Target(index2, TargetCols.LocationDisplay)
                                                    flxTarget(index2, 7) = sTargetser(4)
                                                    AfterEdit_Target(index2, TargetCols.TargetSupplier)
                                                    flxTarget(index2, 11) = sTargetser(10)
                                                    AfterEdit_Target(index2, TargetCols.PriceList)
                                                    flxTarget(index2, 13) = sTargetser(11)
                                                    AfterEdit_Target(index2, TargetCols.TargetPriceList)
                                                    ' Only the first matching target row receives the
                                                    ' settings.
                                                    Exit For
                                                End If
                                            Next

                                        Next
                                    End If
                                End If
                                ' Only the first grid row matching an instance and database pair
                                ' is ticked.
                                Exit For
                            End If
                        Next

                    Next

                End If
            Catch
            End Try


            ' These lines sit outside the swallowed block, so an out-of-range interval here closes
            ' the form through the outer Catch.
            nudRelatedCompanySyncInterval.Value = oReg.RelatedCompanyTimeDelay
            nudRelatedCompanySyncTimeout.Value = oReg.RelatedCompanyTimeOut


            'vectra Tab
            Try
                chkVectaSync.Checked = oReg.VectaSyncOn

                Try
                    cboVectaInstanceName.SelectedIndex = cboVectaInstanceName.FindStringExact(oReg.VectaInstance)
                Catch
                    cboVectaInstanceName.SelectedIndex = -1
                End Try

                If Not String.IsNullOrWhiteSpace(oReg.VectaDatabase) Then

                    ' These entries use "$$" with no surrounding spaces, and each is
                    ' "instance,database" after trimming. An entry without a comma throws on index
                    ' 1 and ends this section silently.
                    Dim sDbs() As String = oReg.VectaDatabase.Split(New String() {"$$"}, StringSplitOptions.None)
                    For j = 0 To sDbs.Count() - 1
                        Dim sDbintanceDB() = (sDbs(j).Trim().Split(","))
                        ' There is no Exit For here, so every grid row matching a pair is ticked,
                        ' not just the first.
                        For index1 = 1 To flxVectaDatabases.Rows.Count - 1
                            If flxVectaDatabases(index1, 3) = sDbintanceDB(0).Trim() And flxVectaDatabases(index1, 4) = sDbintanceDB(1).Trim() Then
                                flxVectaDatabases(index1, 0) = True
                                flxVectaDatabases.Select(index1, 0)
                                VectaAfterEdit(index1, 0)
                            End If
                        Next

                    Next

                End If
                ' Because these assignments are inside the section's empty Catch, any earlier
                ' failure in this tab leaves them unset without a message.
                optVectaOnce.Checked = oReg.VectaOncePerDay
                optVectaEvery.Checked = oReg.VectaEveryHours

                dtpVectaOnceTime.Value = oReg.VectaOncePerDayTime
                nudVectaHours.Value = oReg.VectaEveryNumber
                nudVectaTimeout.Value = oReg.VectaTimeOut
            Catch
            End Try

        Catch ex As Exception
            ' The message shows only the exception text, and the dialog then closes instead of
            ' showing half-filled settings.
            MessageBox.Show("Error reading settings. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub

#End Region

#Region "Cancel"

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closing from Cancel writes nothing back to oReg, so any edits made in the dialog are
        ' dropped.
        Me.Close()
    End Sub

#End Region


End Class
End Namespace
