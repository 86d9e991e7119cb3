' Handles activation of an item in the main menu list view. The item's Tag string decides which
' action runs: settings, starting a local or remote backup, restoring a company or sample company,
' decrypting a backup file, browsing the remote account, attaching or detaching a database,
' changing the server's sa password, online help, about, and the update check. Most database
' actions follow one path: check the service-running indicator, pick a server with
' frmInstancePicker, look up that server's connection string in clSettings, open a SqlConnection,
' hand it to clDBOpts, report the result, and close the connection in a Finally block. Company
' databases are named with a "paldb" prefix on top of the name the user sees or types.
#Region " Imports "

Option Explicit On

Imports System
Imports Microsoft
Imports System.Data
Imports System.Management
Imports System.IO
Imports NorreLio.QuataRo
Imports NorreLio.QuataRo.Common
Imports NorreLio.Obberen.Common
Imports NorreLio.Obberen.Common.Database

#End Region

Namespace NorreLio.QuataRoController
Partial Public Class frmMain_Menu
    Inherits System.Windows.Forms.Form

#Region " Menu "

    ''' <summary>
    ''' Runs for any activated list item, but acts only on the first selected item. Each Case either
    ''' finishes its action or leaves early with Exit Sub. Errors that a branch does not catch
    ''' itself reach the outer Catch at the end.
    ''' </summary>
    Private Sub lvwMenu_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwMenu.ItemActivate

        ' Activation can fire with nothing selected, and SelectedItems(0) below would then throw,
        ' so the handler returns at once.
        If lvwMenu.SelectedItems.Count = 0 Then Exit Sub

        Try

            ' Focus moves to txtFocus before any dialog opens.
            Me.txtFocus.Focus() 'remove focus from listview...

            ' Tag is compared against fixed strings, so a tag that matches no Case does nothing.
            ' Every tag string here must match the Tag set on the list items exactly.
            Select Case lvwMenu.SelectedItems(0).Tag
                Case "Settings"

                    ' Shown modally with this form as owner; nothing is read back from the
                    ' settings form here.
                    Dim frmSR As New frmSettings
                    frmSR.ShowDialog(Me)

                Case "RunLocalBackupsNow"

                    ' A fresh clSettings is read each time, so settings saved a moment ago in the
                    ' settings form are seen here.
                    Dim settingsRead As New clSettings()
                    ' Or evaluates both properties even when the first is already True; either one
                    ' being False blocks the backup. The service check comes after this one, so a
                    ' user with backups off and the service stopped sees only the settings
                    ' message.
                    If (settingsRead.LocalBakOn = False) Or (settingsRead.IsSetupCompleted = False) Then

                        MessageBox.Show("Please enable Local Backups under settings to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    ElseIf Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If

                    ' Only OK starts the backup; Cancel or closing the box falls through and does
                    ' nothing.
                    Dim dr As DialogResult = MessageBox.Show("Run local backups now?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If dr = Windows.Forms.DialogResult.OK Then

                        ' Sends the local backup command through ServControl. Nothing waits for a
                        ' result here, which is why the next message says the backup is in
                        ' progress and points to the Windows log instead of reporting success.
                        ServControl.ExecuteCommand(nlQuataRoCommand.Backup_Now_Local)

                        MessageBox.Show("Backup Now (Local) is in Progress. Please check your Windows log for status messages.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                ' Same flow as the local case, except that it checks the remote-backup flag and
                ' sends the remote command.
                Case "RunRemoteBackupsNow"

                    Dim settingsRead As New clSettings()
                    ' Remote backups need the remote account enabled and setup completed; the
                    ' message names the account as the thing to fix.
                    If (settingsRead.RemoteBakOn = False) Or (settingsRead.IsSetupCompleted = False) Then

                        MessageBox.Show("Please setup / enable MySpace account under settings to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    ElseIf Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If

                    Dim dr As DialogResult = MessageBox.Show("Run remote backups now?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If dr = Windows.Forms.DialogResult.OK Then

                        ServControl.ExecuteCommand(nlQuataRoCommand.Backup_Now_Remote)

                        MessageBox.Show("Backup Now (Remote) is in Progress. Please check your Windows log for status messages.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                ' Restores a backup over the database named inside the backup header, after the
                ' user confirms the header details.
                Case "RestoreCompany"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    Dim ofd As New Windows.Forms.OpenFileDialog

                    '---------------------------------------------
                    '************SET OPTIONS FOR DIALOG************
                    '---------------------------------------------

                    ofd.AddExtension = True
                    ' Both checks make the dialog reject names that do not exist, so ofd.FileName
                    ' refers to an existing file when OK is returned.
                    ofd.CheckFileExists = True
                    ofd.CheckPathExists = True
                    ofd.DefaultExt = ".palbk"
                    ' One filter entry covers both extensions; DefaultExt supplies ".palbk" when
                    ' AddExtension applies it to a typed name with no extension.
                    ofd.Filter = "Obberen Accounting Backup Files|*.bak;*.palbk"
                    ofd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ofd.Multiselect = False
                    ofd.ReadOnlyChecked = False
                    ofd.ShowHelp = False
                    ofd.ShowReadOnly = False
                    ofd.Title = "Open Company Backup File..."
                    '---------------------------------------------

                    If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                        '---------------------------------------------
                        '************SERVER SELECT DIALOG*************
                        '---------------------------------------------
                        Dim frm As New frmInstancePicker()
                        ' Cancelling the server picker ends the action before any connection is
                        ' made.
                        If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                        ' Declared outside the Try so the Finally block can close it even when
                        ' opening or restoring fails.
                        Dim sqlConnect As SqlClient.SqlConnection = Nothing

                        Try

                            Dim settings As New clSettings()
                            ' The text of the first selected row in the picker is the key into
                            ' settings.Server. If the picker returns OK with nothing selected,
                            ' SelectedItems(0) throws and the Catch below reports it as a restore
                            ' error.
                            Dim connectingString As String = settings.Server(frm.lvwServers.SelectedItems(0).Text).ReturnConnectString

                            sqlConnect = New SqlClient.SqlConnection(connectingString)
                            ' A newly created SqlConnection starts Closed, so this always opens
                            ' it.
                            If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                            ' The Server application value is used for restore, attach and detach.
                            ' The sample-data cases pass Business, Enterprise or Premium instead.
                            Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Server)

                            '---------------------------------------------
                            '************GET HEADER INFO*******************
                            '---------------------------------------------
                            Dim frmBackupInfo As New frmBackupInfo
                            ' RestoreHeaderListOnly reads the header of the chosen file without
                            ' restoring it. Its array is copied by position into the labels, so it
                            ' must hold at least ten elements (indexes 0 to 9); a shorter array
                            ' throws IndexOutOfRange, which the Catch reports as a restore error.
                            With frmBackupInfo

                                'prepare dialog details...
                                Dim detArray() As String = DBMaint.RestoreHeaderListOnly(ofd.FileName)

                                'assign values to dialog...
                                .lblDesc.Text = detArray(0)
                                .lblUser.Text = detArray(1)
                                .lblServer.Text = detArray(2)
                                .lblCoName.Text = detArray(3)
                                .lblDatabaseName.Text = detArray(4)
                                .lblCreated.Text = detArray(5)
                                .lblStart.Text = detArray(6)
                                .lblEnd.Text = detArray(7)
                                .lblCompatLvl.Text = detArray(8)
                                .lblMachine.Text = detArray(9)

                            End With

                            '---------------------------------------------
                            '************SHOW BACKUP INFO******************
                            '---------------------------------------------
                            If frmBackupInfo.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                            ' The target database name comes from lblDatabaseName, which holds
                            ' header element 4. The backup is therefore restored to the database
                            ' name recorded in the file, not to a name the user chooses.
                            ' Cancelling the info dialog above exits before this line, and the
                            ' Finally still closes the connection.
                            DBMaint.RestoreDB(frmBackupInfo.lblDatabaseName.Text, ofd.FileName)

                            MessageBox.Show("Restore Complete.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception

                            ' Any failure from connecting, reading the header or restoring ends up
                            ' here, and the message text is the same for each.
                            MessageBox.Show("Error during restore, the operation is terminated. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Finally

                            'close the sql connection...

                            Try
                                ' Errors while closing are swallowed so they cannot replace the
                                ' restore result the user has already been shown.
                                If sqlConnect IsNot Nothing Then sqlConnect.Close()
                            Catch : End Try

                        End Try

                    End If

                ' Like RestoreCompany, but the user picks a new company name first, and the backup
                ' is restored into a database built from that name.
                Case "RestoreCompanyAsNew"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    Dim ofd As New Windows.Forms.OpenFileDialog
                    ' Assigned only from frmCompanyNew below, before the server is picked, so a
                    ' cancelled name prompt never opens a connection.
                    Dim companyName As String

                    '---------------------------------------------
                    '************SET OPTIONS FOR DIALOG************
                    '---------------------------------------------
                    ofd.AddExtension = True
                    ofd.CheckFileExists = True
                    ofd.CheckPathExists = True
                    ofd.DefaultExt = ".palbk"
                    ofd.Filter = "Obberen Accounting Backup Files|*.bak;*.palbk"
                    ofd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ofd.Multiselect = False
                    ofd.ReadOnlyChecked = False
                    ofd.ShowHelp = False
                    ofd.ShowReadOnly = False
                    ofd.Title = "Open Company Backup File..."

                    If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                        '---------------------------------------------
                        '************PICK NEW COMPANY NAME*************
                        '---------------------------------------------
                        Dim frm As New frmCompanyNew
                        frm.Text = Application.ProductName
                        ' Both Cancel and an empty name end the action without a message.
                        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                            companyName = frm.txtName.Text
                            ' Len returns 0 for both an empty string and Nothing, so either case
                            ' aborts.
                            If Len(companyName) = 0 Then Exit Sub

                        Else
                            Exit Sub
                        End If
                        '---------------------------------------------

                        '---------------------------------------------
                        '************SERVER SELECT DIALOG*************
                        '---------------------------------------------
                        Dim frm2 As New frmInstancePicker()
                        ' The server is picked after the name, so cancelling here discards the
                        ' typed name.
                        If frm2.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                        Dim sqlConnect As SqlClient.SqlConnection = Nothing

                        Try

                            Dim settings As New clSettings()
                            Dim connectingString As String = settings.Server(frm2.lvwServers.SelectedItems(0).Text).ReturnConnectString

                            sqlConnect = New SqlClient.SqlConnection(connectingString)
                            If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                            Dim frmBackupInfo As New frmBackupInfo
                            ' frmBackupInfo is created before the header is read; its labels are
                            ' filled the same way as in RestoreCompany, so the same ten-element
                            ' requirement applies.
                            Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Server)

                            '---------------------------------------------
                            '************GET HEADER INFO*******************
                            '---------------------------------------------
                            With frmBackupInfo

                                'prepare dialog details...
                                Dim detArray() As String = DBMaint.RestoreHeaderListOnly(ofd.FileName)

                                'assign values to dialog...
                                .lblDesc.Text = detArray(0)
                                .lblUser.Text = detArray(1)
                                .lblServer.Text = detArray(2)
                                .lblCoName.Text = detArray(3)
                                .lblDatabaseName.Text = detArray(4)
                                .lblCreated.Text = detArray(5)
                                .lblStart.Text = detArray(6)
                                .lblEnd.Text = detArray(7)
                                .lblCompatLvl.Text = detArray(8)
                                .lblMachine.Text = detArray(9)

                            End With

                            '---------------------------------------------
                            '************SHOW BACKUP INFO******************
                            '---------------------------------------------
                            If frmBackupInfo.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                            ' The typed name gets the fixed prefix: for example, "Acme" becomes
                            ' "paldbAcme". The header's database name is shown only for
                            ' confirmation and is not used as the target here.
                            companyName = "paldb" & companyName

                            ' The argument order is file first, then name, which is the reverse of
                            ' RestoreDB above.
                            DBMaint.RestoreDBAsNew(ofd.FileName, companyName)

                            MessageBox.Show("Restore As New Company Complete.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception

                            MessageBox.Show("Error during restore, the operation is terminated. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Finally

                            'close the sql connection...

                            Try
                                If sqlConnect IsNot Nothing Then sqlConnect.Close()
                            Catch : End Try

                        End Try

                    End If

                ' Restores the Business sample company after a confirmation and a server pick;
                ' there is no file dialog because RestoreSampleDB supplies the data itself.
                Case "Business"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    If MessageBox.Show("Restore Sample Business Data?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    ' Declared before the picker so the Finally can test it; it stays Nothing if
                    ' the user cancels, because Exit Sub comes before the Try.
                    Dim sqlConnect As SqlClient.SqlConnection = Nothing

                    Dim frm As New frmInstancePicker()
                    ' Cancelling here leaves before the wait cursor is set, so there is no cursor
                    ' to reset.
                    If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Try

                        ' The wait cursor stays up while RestoreSampleDB runs; the Finally block
                        ' resets it on success and on error alike.
                        Cursor.Current = Cursors.WaitCursor

                        Dim settings As New clSettings()
                        Dim connectingString As String = settings.Server(frm.lvwServers.SelectedItems(0).Text).ReturnConnectString

                        sqlConnect = New SqlClient.SqlConnection(connectingString)
                        If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                        ' Each sample entry differs only in the ObberenApplication value passed
                        ' here, and that value decides which sample database RestoreSampleDB
                        ' loads.
                        Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Business)
                        DBMaint.RestoreSampleDB()

                        MessageBox.Show("Sample Business Company Restored Successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Catch ex As Exception

                        MessageBox.Show("Error during restore, the operation is terminated. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Finally

                        'close the sql connection...

                        Try
                            If sqlConnect IsNot Nothing Then sqlConnect.Close()
                        Catch : End Try
                        ' Reset after the connection closes, so the cursor returns to normal even
                        ' when the restore threw.
                        Cursor.Current = Cursors.Default

                    End Try

                ' Same flow as the Business case; only the confirmation text, the
                ' ObberenApplication value and the success text differ.
                Case "Enterprise"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    If MessageBox.Show("Restore Sample Enterprise Data?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Dim sqlConnect As SqlClient.SqlConnection = Nothing

                    Dim frm As New frmInstancePicker()
                    If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Try

                        Cursor.Current = Cursors.WaitCursor

                        Dim settings As New clSettings()
                        Dim connectingString As String = settings.Server(frm.lvwServers.SelectedItems(0).Text).ReturnConnectString

                        sqlConnect = New SqlClient.SqlConnection(connectingString)
                        If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                        ' Enterprise selects which sample set RestoreSampleDB loads for this case.
                        Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Enterprise)
                        DBMaint.RestoreSampleDB()

                        MessageBox.Show("Sample Enterprise Company Restored Successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Catch ex As Exception

                        MessageBox.Show("Error during restore, the operation is terminated. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Finally

                        'close the sql connection...

                        Try
                            If sqlConnect IsNot Nothing Then sqlConnect.Close()
                        Catch : End Try
                        Cursor.Current = Cursors.Default

                    End Try

                ' Same flow as the Business case, using the Premium sample set.
                Case "Premium"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    If MessageBox.Show("Restore Sample Premium Data?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Dim sqlConnect As SqlClient.SqlConnection = Nothing

                    Dim frm As New frmInstancePicker()
                    If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Try

                        Cursor.Current = Cursors.WaitCursor

                        Dim settings As New clSettings()
                        Dim connectingString As String = settings.Server(frm.lvwServers.SelectedItems(0).Text).ReturnConnectString

                        sqlConnect = New SqlClient.SqlConnection(connectingString)
                        If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                        ' Premium selects which sample set RestoreSampleDB loads for this case.
                        Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Premium)
                        DBMaint.RestoreSampleDB()

                        MessageBox.Show("Sample Premium Company Restored Successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Catch ex As Exception

                        MessageBox.Show("Error during restore, the operation is terminated. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Finally

                        'close the sql connection...

                        Try
                            If sqlConnect IsNot Nothing Then sqlConnect.Close()
                        Catch : End Try
                        Cursor.Current = Cursors.Default

                    End Try

                ' Decrypts a backup file chosen in ofdDecrypt into a ".zip" next to it, then
                ' optionally deletes the encrypted source. This branch has no inner Try, so a
                ' decryption failure (for example a wrong password) is reported by the outer Catch
                ' with its generic message.
                Case "DecryptBackupFile"

                    ' Reset on every use, so the dialog opens on the desktop each time rather than
                    ' in the last folder used.
                    ofdDecrypt.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    ' Shown without an owner, unlike most dialogs in this handler.
                    If ofdDecrypt.ShowDialog = Windows.Forms.DialogResult.OK Then

                        Dim sourceFileName As String = ofdDecrypt.FileName
                        'ask for password
                        Dim pwd As String = InputBox("Enter Password for Encrypted Backup File:", Application.ProductName)
                        ' InputBox returns an empty string both for Cancel and for an empty entry,
                        ' and either one ends the action.
                        If Len(pwd) = 0 Then Exit Sub

                        Dim destFileName As String = sourceFileName
                        ' Every ".enc" in the file name is removed, and then ".zip" is added. For
                        ' example, C:\Bak\co.palbk.enc becomes C:\Bak\co.palbk.zip. A file with no
                        ' ".enc" in its name just gets ".zip" added.
                        destFileName = Path.Combine(Path.GetDirectoryName(destFileName), Replace(Path.GetFileName(destFileName), ".enc", ""))
                        destFileName = destFileName & ".zip"

                        'decrypt the file
                        Dim encrypt As New clEncryptionF
                        ' The password typed above is passed straight to the decryption call. The
                        ' destination name comes from the renaming step above, so a file in the
                        ' same folder with that name is the target.
                        encrypt.EncryptOrDecryptFile(sourceFileName, destFileName, pwd, clEncryptionF.CryptoAction.ActionDecrypt)

                        ' Button2 makes "No" the default, so pressing Enter keeps the encrypted
                        ' file.
                        If MessageBox.Show("Delete Encrypted File?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                            'delete the file
                            Try
                                ' A failed delete is ignored and the success message below is
                                ' still shown, so the encrypted file may remain after the user
                                ' asked for it to be removed.
                                File.Delete(sourceFileName)
                            Catch
                                'hmm error?
                            End Try

                        End If

                        ' Reached only if the decryption call returned without throwing; the full
                        ' destination path is shown so the user can find the output.
                        MessageBox.Show("File Decrypted Successfully to: " & destFileName, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                ' Opens the remote file browser. It needs remote backups enabled and setup
                ' completed, but unlike most actions it does not check the service indicator.
                Case "MySpaceExplorer"

                    Dim settingsRead As New clSettings()
                    ' Or evaluates both flags; either one being False blocks the browser.
                    If (settingsRead.RemoteBakOn = False) Or (settingsRead.IsSetupCompleted = False) Then

                        MessageBox.Show("Please setup / enable MySpace account under settings to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If

                    Dim frmFM As New frmMySpace
                    frmFM.ShowDialog(Me)

                ' Attaches an existing database file on the chosen server under a "paldb"-prefixed
                ' company name.
                Case "AttachDatabase"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    Dim sqlConnect As SqlClient.SqlConnection = Nothing

                    '---------------------------------------------
                    '************SERVER SELECT DIALOG*************
                    '---------------------------------------------
                    Dim frm2 As New frmInstancePicker()
                    ' The server is picked first, because the file dialog below starts in that
                    ' server's data directory.
                    If frm2.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Try

                        Dim settings As New clSettings()
                        Dim connectingString As String = settings.Server(frm2.lvwServers.SelectedItems(0).Text).ReturnConnectString

                        sqlConnect = New SqlClient.SqlConnection(connectingString)
                        If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                        Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Server)

                        ' GetSQLDataDirectory runs against the open connection, so the dialog
                        ' starts in the chosen server's data folder. A failure here is reported as
                        ' an attach error.
                        ofdAttachLoc.InitialDirectory = DBMaint.GetSQLDataDirectory

                        If ofdAttachLoc.ShowDialog = Windows.Forms.DialogResult.OK Then

                            ' The full path of the chosen file is passed unchanged to
                            ' AttachDatabase.
                            Dim databaseLocation As String = ofdAttachLoc.FileName

                            '---------------------------------------------
                            '************PICK NEW COMPANY NAME*************
                            '---------------------------------------------
                            Dim frm As New frmCompanyNew
                            frm.Text = Application.ProductName
                            Dim companyName As String

                            ' Cancel or an empty name exits inside the Try, and the Finally still
                            ' closes the connection.
                            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                companyName = frm.txtName.Text
                                If Len(companyName) = 0 Then Exit Sub
                            Else
                                Exit Sub
                            End If
                            '---------------------------------------------

                            companyName = "paldb" & companyName

                            ' The typed name has already been prefixed, so "Acme" is attached as
                            ' "paldbAcme"; the location is the file the user picked.
                            DBMaint.AttachDatabase(companyName, databaseLocation)
                            MessageBox.Show("Database Attached Successfully!.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Catch ex As Exception

                        ' Unlike the other error boxes, this one uses DefaultDesktopOnly and is
                        ' not given this form as owner.
                        MessageBox.Show("Error during attach operation. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    Finally

                        'close the sql connection...

                        Try
                            If sqlConnect IsNot Nothing Then sqlConnect.Close()
                        Catch : End Try

                    End Try

                ' Lists the company databases on the chosen server, lets the user pick one, and
                ' detaches it.
                Case "DetachDatabase"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    Dim sqlConnect As SqlClient.SqlConnection = Nothing

                    '---------------------------------------------
                    '************SERVER SELECT DIALOG*************
                    '---------------------------------------------
                    Dim frm2 As New frmInstancePicker()
                    If frm2.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                    Try

                        Dim settings As New clSettings()
                        Dim connectingString As String = settings.Server(frm2.lvwServers.SelectedItems(0).Text).ReturnConnectString

                        sqlConnect = New SqlClient.SqlConnection(connectingString)
                        If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                        ' The list form is filled before it is shown, so its rows reflect the
                        ' server's state at the moment of the query.
                        Dim frmDetach As New frmDetachDatabase
                        Dim DBMaint As New NorreLio.Obberen.Common.Database.clDBOpts(sqlConnect, NorreLio.Obberen.Common.Database.clDBOpts.ObberenApplication.Server)

                        ' Reads every database on the instance with its creation date and state;
                        ' columns 0, 1 and 2 are read by position below, so the column order must
                        ' stay as written.
                        Dim sql2 As New SqlClient.SqlCommand("SELECT sys.databases.name, create_date, state_desc from sys.databases", sqlConnect)
                        Using dr2 As SqlClient.SqlDataReader = sql2.ExecuteReader
                            ' Each row that passes the filter becomes one list item; columns 1 and
                            ' 2 become sub-items.
                            While dr2.Read

                                'get the name of the company and put it in the lvwCos listbox.

                                Dim coName As String = CType(dr2(0), String)

                                ' sys.databases lists every database on the instance, including
                                ' system ones. Only names that pass IsObberenCompanyDatabase are
                                ' offered for detach.
                                If DBMaint.IsObberenCompanyDatabase(coName) = False Then Continue While

                                ' The list shows the name with its prefix removed, and the same
                                ' prefix is added back when the selection is read, so the two
                                ' steps must agree. Image index 0 is used for every row.
                                Dim listItem As ListViewItem = frmDetach.lvwCos.Items.Add(DBMaint.ReturnCoNameWithoutPrefix(coName), 0)
                                ' The creation date is shown in the "General Date" named format,
                                ' which depends on the current culture.
                                listItem.SubItems.Add(Format(CType(dr2(1), Date), "GENERAL DATE"))
                                listItem.SubItems.Add(CType(dr2(2), String))

                            End While
                            dr2.Close()
                        End Using

                        ' Cancelling exits inside the Try, so the Finally still closes the
                        ' connection.
                        If frmDetach.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                        ' Rebuilds the full database name from the shown text, for example "Acme"
                        ' back to "paldbAcme". If OK is returned with no row selected,
                        ' SelectedItems(0) throws and the detach error message reports it.
                        Dim companyName As String = "paldb" & frmDetach.lvwCos.SelectedItems(0).Text

                        ' Uses the same open connection that listed the databases.
                        DBMaint.DetachDatabase(companyName)

                        MessageBox.Show("Database Detached Successfully!.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Catch ex As Exception

                        MessageBox.Show("Error during detach operation. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Finally

                        'close the sql connection...

                        Try
                            If sqlConnect IsNot Nothing Then sqlConnect.Close()
                        Catch : End Try

                    End Try

                ' Changes the sa login password on a chosen server, and offers the password dialog
                ' again after every failure.
                Case "ChangeServerPassword"

                    '---------------------------------------------
                    '************TEST SERVICE STATUS************
                    '---------------------------------------------
                    If Me.picRunning.Visible = False Then

                        MessageBox.Show("Please start the QuataRo service to continue.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub

                    End If
                    '---------------------------------------------

                    Dim frmS As New frmServerPwd

' Target of the GoTo in the Catch below. The same frmS instance is shown again, so each retry
' reuses that form.
Start:

                    ' Shown without an owner. Cancel ends the action, and this is also how the
                    ' user leaves the retry loop.
                    If frmS.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        ' Declared inside the loop body, so each retry starts with a new Nothing
                        ' reference and a new connection.
                        Dim sqlConnect As SqlClient.SqlConnection = Nothing

                        '---------------------------------------------
                        '************SERVER SELECT DIALOG*************
                        '---------------------------------------------
                        Dim frm As New frmInstancePicker()
                        ' The server is picked on every retry, since the picker is created inside
                        ' the loop.
                        If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

                        Try

                            Dim settings As New clSettings()
                            Dim connectingString As String = settings.Server(frm.lvwServers.SelectedItems(0).Text).ReturnConnectString

                            sqlConnect = New SqlClient.SqlConnection(connectingString)
                            If sqlConnect.State = ConnectionState.Closed Then sqlConnect.Open()

                            ' Single quotes in both passwords are doubled so they stay inside the
                            ' T-SQL string literals; for example, ab'c is sent as 'ab''c'.
                            ' OLD_PASSWORD carries the current password taken from the form.
                            Dim sql2 As New SqlClient.SqlCommand("ALTER LOGIN sa WITH PASSWORD = '" & Replace(frmS.txtPassword.Text, "'", "''") & "' OLD_PASSWORD = '" & Replace(frmS.txtOldPassword.Text, "'", "''") & "'", sqlConnect)
                            ' Runs over the connection string stored for the chosen server, so
                            ' that login must be allowed to alter sa.
                            sql2.ExecuteNonQuery()

                            MessageBox.Show("Password Changed Successfully!.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception

                            MessageBox.Show("Error during password change operation. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Jumping out of the Catch still runs the Finally first, so the failed
                            ' connection is closed before the dialog shows again. The loop repeats
                            ' until the change succeeds or the user cancels a dialog.
                            GoTo Start

                        Finally

                            'close the sql connection...

                            Try
                                ' Close errors are ignored, as in the other branches.
                                If sqlConnect IsNot Nothing Then sqlConnect.Close()
                            Catch : End Try

                        End Try

                    End If

                ' Opens the online help address with the system's default handler.
                Case "OnlineDocumentation"

                    Try
                        ' Any failure to start the handler is swallowed, so nothing is shown if no
                        ' browser opens.
                        Process.Start("http://docs.example/onlinehelp/2013Server/")
                    Catch
                        'just stop if error redirecting
                    End Try

                ' Shown modally; nothing is read back.
                Case "About"

                    Dim frmSAbout As New frmSplashAbout
                    frmSAbout.ShowDialog(Me)

                ' The user must confirm a warning that the service has to be started again by hand
                ' after an update, and only then does the update check run. Errors thrown by the
                ' check reach the outer Catch.
                Case "Check4Updates"

                    '---------------------------------------------
                    '************WARN USER ABOUT CHECK*************
                    '---------------------------------------------
                    If MessageBox.Show("If a new update is found and installed, you must manually start the QuataRo again after updating is complete. You may optionally restart the computer or go into the new version of QuataRo and press start.", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    '---------------------------------------------

                    '-------------------------------------------------
                    '************CHECK FOR AVAILABLE UPDATE*************
                    '-------------------------------------------------
                    CheckForUpdates(False)
                    '-------------------------------------------------

            End Select

        Catch ex As Exception

            ' Catches failures that no branch handles itself, for example reading settings in the
            ' backup cases, decryption, or the update check, and shows them with one generic
            ' message.
            MessageBox.Show("An error has been reported. Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

End Class
End Namespace
