Namespace Ralrario.QuataRo.Controller
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.nudHours = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtLocalBackupLocation = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.fdbLocation = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudRemoveDays = New System.Windows.Forms.NumericUpDown
        Me.chkRemoveBackups = New System.Windows.Forms.CheckBox
        Me.dtpOnceTime = New System.Windows.Forms.DateTimePicker
        Me.optEvery = New System.Windows.Forms.RadioButton
        Me.optOnce = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpgServer = New System.Windows.Forms.TabPage
        Me.lvwServers = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tpgLocal = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.optLclAESEncryption = New System.Windows.Forms.RadioButton
        Me.optLclZipPwd = New System.Windows.Forms.RadioButton
        Me.optLclNoSecurity = New System.Windows.Forms.RadioButton
        Me.chkZipFiles = New System.Windows.Forms.CheckBox
        Me.tpgRemote = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.optEncAES = New System.Windows.Forms.RadioButton
        Me.optEncZip = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.gbxRemoteFolder = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdBrowseFolders = New System.Windows.Forms.Button
        Me.txtBackupFolder = New System.Windows.Forms.TextBox
        Me.gbxRemoteFreq = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpRemoteTime = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudRemoteDays = New System.Windows.Forms.NumericUpDown
        Me.gbxRemoteSet = New System.Windows.Forms.GroupBox
        Me.txtRemotePassword = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtRemoteUser = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkEnableRemoteBak = New System.Windows.Forms.CheckBox
        Me.tpgEmail = New System.Windows.Forms.TabPage
        Me.cmdTest = New System.Windows.Forms.Button
        Me.chkSuccessfulSending = New System.Windows.Forms.CheckBox
        Me.gbxEmailSettings = New System.Windows.Forms.GroupBox
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSMTPUser = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkAuthenticate = New System.Windows.Forms.CheckBox
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSMTPServer = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkEnableErrorEmail = New System.Windows.Forms.CheckBox
        Me.tpgAgree = New System.Windows.Forms.TabPage
        Me.chkAgree = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.fbdFolders = New System.Windows.Forms.FolderBrowserDialog
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.btnEdit = New System.Windows.Forms.ToolStripButton
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        CType(Me.nudHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudRemoveDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tpgServer.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tpgLocal.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpgRemote.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbxRemoteFolder.SuspendLayout()
        Me.gbxRemoteFreq.SuspendLayout()
        CType(Me.nudRemoteDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxRemoteSet.SuspendLayout()
        Me.tpgEmail.SuspendLayout()
        Me.gbxEmailSettings.SuspendLayout()
        Me.tpgAgree.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'nudHours
        '
        Me.nudHours.Enabled = False
        Me.nudHours.Location = New System.Drawing.Point(117, 43)
        Me.nudHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudHours.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudHours.Name = "nudHours"
        Me.nudHours.Size = New System.Drawing.Size(54, 22)
        Me.nudHours.TabIndex = 3
        Me.nudHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudHours.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.nudHours.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtLocalBackupLocation)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 122)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backup Location"
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(13, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(446, 55)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'txtLocalBackupLocation
        '
        Me.txtLocalBackupLocation.Location = New System.Drawing.Point(16, 28)
        Me.txtLocalBackupLocation.Name = "txtLocalBackupLocation"
        Me.txtLocalBackupLocation.Size = New System.Drawing.Size(407, 22)
        Me.txtLocalBackupLocation.TabIndex = 1
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(429, 28)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(30, 20)
        Me.cmdBrowse.TabIndex = 0
        Me.cmdBrowse.Text = "***"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'fdbLocation
        '
        Me.fdbLocation.Description = "Select Backup Location Folder"
        Me.fdbLocation.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.nudRemoveDays)
        Me.GroupBox3.Controls.Add(Me.chkRemoveBackups)
        Me.GroupBox3.Controls.Add(Me.dtpOnceTime)
        Me.GroupBox3.Controls.Add(Me.optEvery)
        Me.GroupBox3.Controls.Add(Me.optOnce)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.nudHours)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 134)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(479, 109)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Backup Frequency"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Days"
        '
        'nudRemoveDays
        '
        Me.nudRemoveDays.Enabled = False
        Me.nudRemoveDays.Location = New System.Drawing.Point(158, 77)
        Me.nudRemoveDays.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudRemoveDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRemoveDays.Name = "nudRemoveDays"
        Me.nudRemoveDays.Size = New System.Drawing.Size(54, 22)
        Me.nudRemoveDays.TabIndex = 6
        Me.nudRemoveDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudRemoveDays.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.nudRemoveDays.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'chkRemoveBackups
        '
        Me.chkRemoveBackups.AutoSize = True
        Me.chkRemoveBackups.Location = New System.Drawing.Point(16, 78)
        Me.chkRemoveBackups.Name = "chkRemoveBackups"
        Me.chkRemoveBackups.Size = New System.Drawing.Size(140, 17)
        Me.chkRemoveBackups.TabIndex = 5
        Me.chkRemoveBackups.Text = "Remove Backups After"
        Me.chkRemoveBackups.UseVisualStyleBackColor = True
        '
        'dtpOnceTime
        '
        Me.dtpOnceTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpOnceTime.Location = New System.Drawing.Point(117, 17)
        Me.dtpOnceTime.Name = "dtpOnceTime"
        Me.dtpOnceTime.ShowUpDown = True
        Me.dtpOnceTime.Size = New System.Drawing.Size(102, 22)
        Me.dtpOnceTime.TabIndex = 1
        Me.dtpOnceTime.Value = New Date(2007, 5, 11, 17, 0, 0, 0)
        '
        'optEvery
        '
        Me.optEvery.AutoSize = True
        Me.optEvery.Location = New System.Drawing.Point(16, 43)
        Me.optEvery.Name = "optEvery"
        Me.optEvery.Size = New System.Drawing.Size(54, 17)
        Me.optEvery.TabIndex = 2
        Me.optEvery.Text = "Every:"
        Me.optEvery.UseVisualStyleBackColor = True
        '
        'optOnce
        '
        Me.optOnce.AutoSize = True
        Me.optOnce.Checked = True
        Me.optOnce.Location = New System.Drawing.Point(16, 19)
        Me.optOnce.Name = "optOnce"
        Me.optOnce.Size = New System.Drawing.Size(96, 17)
        Me.optOnce.TabIndex = 0
        Me.optOnce.TabStop = True
        Me.optOnce.Text = "Once Per Day:"
        Me.optOnce.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(177, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Hours"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpgServer)
        Me.TabControl1.Controls.Add(Me.tpgLocal)
        Me.TabControl1.Controls.Add(Me.tpgRemote)
        Me.TabControl1.Controls.Add(Me.tpgEmail)
        Me.TabControl1.Controls.Add(Me.tpgAgree)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(543, 352)
        Me.TabControl1.TabIndex = 0
        '
        'tpgServer
        '
        Me.tpgServer.Controls.Add(Me.lvwServers)
        Me.tpgServer.Controls.Add(Me.ToolStrip1)
        Me.tpgServer.Location = New System.Drawing.Point(4, 22)
        Me.tpgServer.Name = "tpgServer"
        Me.tpgServer.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgServer.Size = New System.Drawing.Size(535, 326)
        Me.tpgServer.TabIndex = 4
        Me.tpgServer.Text = "Servers"
        Me.tpgServer.UseVisualStyleBackColor = True
        '
        'lvwServers
        '
        Me.lvwServers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lvwServers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwServers.FullRowSelect = True
        Me.lvwServers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwServers.HideSelection = False
        Me.lvwServers.Location = New System.Drawing.Point(3, 28)
        Me.lvwServers.MultiSelect = False
        Me.lvwServers.Name = "lvwServers"
        Me.lvwServers.Size = New System.Drawing.Size(529, 295)
        Me.lvwServers.SmallImageList = Me.ImageList1
        Me.lvwServers.TabIndex = 0
        Me.lvwServers.UseCompatibleStateImageBehavior = False
        Me.lvwServers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Instance Name"
        Me.ColumnHeader2.Width = 250
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "User Name"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Port"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 100
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "PC Workstation.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnEdit, Me.ToolStripSeparator2, Me.btnDelete})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(529, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tpgLocal
        '
        Me.tpgLocal.Controls.Add(Me.GroupBox5)
        Me.tpgLocal.Controls.Add(Me.GroupBox1)
        Me.tpgLocal.Controls.Add(Me.GroupBox3)
        Me.tpgLocal.Location = New System.Drawing.Point(4, 22)
        Me.tpgLocal.Name = "tpgLocal"
        Me.tpgLocal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgLocal.Size = New System.Drawing.Size(535, 326)
        Me.tpgLocal.TabIndex = 0
        Me.tpgLocal.Text = "Local Backup"
        Me.tpgLocal.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.optLclAESEncryption)
        Me.GroupBox5.Controls.Add(Me.optLclZipPwd)
        Me.GroupBox5.Controls.Add(Me.optLclNoSecurity)
        Me.GroupBox5.Controls.Add(Me.chkZipFiles)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 249)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(479, 71)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Backup File Handling"
        '
        'optLclAESEncryption
        '
        Me.optLclAESEncryption.AutoSize = True
        Me.optLclAESEncryption.Location = New System.Drawing.Point(269, 42)
        Me.optLclAESEncryption.Name = "optLclAESEncryption"
        Me.optLclAESEncryption.Size = New System.Drawing.Size(204, 17)
        Me.optLclAESEncryption.TabIndex = 3
        Me.optLclAESEncryption.TabStop = True
        Me.optLclAESEncryption.Text = "Use AES-256bit Encryption (Strong)"
        Me.optLclAESEncryption.UseVisualStyleBackColor = True
        '
        'optLclZipPwd
        '
        Me.optLclZipPwd.AutoSize = True
        Me.optLclZipPwd.Location = New System.Drawing.Point(110, 42)
        Me.optLclZipPwd.Name = "optLclZipPwd"
        Me.optLclZipPwd.Size = New System.Drawing.Size(153, 17)
        Me.optLclZipPwd.TabIndex = 2
        Me.optLclZipPwd.TabStop = True
        Me.optLclZipPwd.Text = "Use Zip Password (Weak)"
        Me.optLclZipPwd.UseVisualStyleBackColor = True
        '
        'optLclNoSecurity
        '
        Me.optLclNoSecurity.AutoSize = True
        Me.optLclNoSecurity.Location = New System.Drawing.Point(21, 42)
        Me.optLclNoSecurity.Name = "optLclNoSecurity"
        Me.optLclNoSecurity.Size = New System.Drawing.Size(83, 17)
        Me.optLclNoSecurity.TabIndex = 1
        Me.optLclNoSecurity.TabStop = True
        Me.optLclNoSecurity.Text = "No Security"
        Me.optLclNoSecurity.UseVisualStyleBackColor = True
        '
        'chkZipFiles
        '
        Me.chkZipFiles.AutoSize = True
        Me.chkZipFiles.Checked = True
        Me.chkZipFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipFiles.Location = New System.Drawing.Point(16, 19)
        Me.chkZipFiles.Name = "chkZipFiles"
        Me.chkZipFiles.Size = New System.Drawing.Size(207, 17)
        Me.chkZipFiles.TabIndex = 0
        Me.chkZipFiles.Text = "Zip Backup Files to Save Disk Space"
        Me.chkZipFiles.UseVisualStyleBackColor = True
        '
        'tpgRemote
        '
        Me.tpgRemote.Controls.Add(Me.GroupBox6)
        Me.tpgRemote.Controls.Add(Me.Label8)
        Me.tpgRemote.Controls.Add(Me.gbxRemoteFolder)
        Me.tpgRemote.Controls.Add(Me.gbxRemoteFreq)
        Me.tpgRemote.Controls.Add(Me.gbxRemoteSet)
        Me.tpgRemote.Controls.Add(Me.chkEnableRemoteBak)
        Me.tpgRemote.Location = New System.Drawing.Point(4, 22)
        Me.tpgRemote.Name = "tpgRemote"
        Me.tpgRemote.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgRemote.Size = New System.Drawing.Size(535, 326)
        Me.tpgRemote.TabIndex = 1
        Me.tpgRemote.Text = "Remote Backup"
        Me.tpgRemote.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.optEncAES)
        Me.GroupBox6.Controls.Add(Me.optEncZip)
        Me.GroupBox6.Location = New System.Drawing.Point(301, 103)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(217, 68)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Security / Encryption"
        '
        'optEncAES
        '
        Me.optEncAES.AutoSize = True
        Me.optEncAES.Location = New System.Drawing.Point(17, 40)
        Me.optEncAES.Name = "optEncAES"
        Me.optEncAES.Size = New System.Drawing.Size(124, 17)
        Me.optEncAES.TabIndex = 1
        Me.optEncAES.TabStop = True
        Me.optEncAES.Text = "AES-256bit (Strong)"
        Me.optEncAES.UseVisualStyleBackColor = True
        '
        'optEncZip
        '
        Me.optEncZip.AutoSize = True
        Me.optEncZip.Location = New System.Drawing.Point(17, 17)
        Me.optEncZip.Name = "optEncZip"
        Me.optEncZip.Size = New System.Drawing.Size(131, 17)
        Me.optEncZip.TabIndex = 0
        Me.optEncZip.TabStop = True
        Me.optEncZip.Text = "Zip Password (Weak)"
        Me.optEncZip.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(9, 270)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(509, 48)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'gbxRemoteFolder
        '
        Me.gbxRemoteFolder.Controls.Add(Me.Label7)
        Me.gbxRemoteFolder.Controls.Add(Me.cmdBrowseFolders)
        Me.gbxRemoteFolder.Controls.Add(Me.txtBackupFolder)
        Me.gbxRemoteFolder.Enabled = False
        Me.gbxRemoteFolder.Location = New System.Drawing.Point(12, 177)
        Me.gbxRemoteFolder.Name = "gbxRemoteFolder"
        Me.gbxRemoteFolder.Size = New System.Drawing.Size(506, 90)
        Me.gbxRemoteFolder.TabIndex = 4
        Me.gbxRemoteFolder.TabStop = False
        Me.gbxRemoteFolder.Text = "Backup Files Contained in a Folder (Location)"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(14, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(429, 44)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'cmdBrowseFolders
        '
        Me.cmdBrowseFolders.Location = New System.Drawing.Point(449, 18)
        Me.cmdBrowseFolders.Name = "cmdBrowseFolders"
        Me.cmdBrowseFolders.Size = New System.Drawing.Size(30, 20)
        Me.cmdBrowseFolders.TabIndex = 1
        Me.cmdBrowseFolders.Text = "***"
        Me.cmdBrowseFolders.UseVisualStyleBackColor = True
        '
        'txtBackupFolder
        '
        Me.txtBackupFolder.Location = New System.Drawing.Point(17, 19)
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.Size = New System.Drawing.Size(426, 22)
        Me.txtBackupFolder.TabIndex = 0
        '
        'gbxRemoteFreq
        '
        Me.gbxRemoteFreq.Controls.Add(Me.Label6)
        Me.gbxRemoteFreq.Controls.Add(Me.dtpRemoteTime)
        Me.gbxRemoteFreq.Controls.Add(Me.Label5)
        Me.gbxRemoteFreq.Controls.Add(Me.nudRemoteDays)
        Me.gbxRemoteFreq.Enabled = False
        Me.gbxRemoteFreq.Location = New System.Drawing.Point(12, 103)
        Me.gbxRemoteFreq.Name = "gbxRemoteFreq"
        Me.gbxRemoteFreq.Size = New System.Drawing.Size(283, 68)
        Me.gbxRemoteFreq.TabIndex = 2
        Me.gbxRemoteFreq.TabStop = False
        Me.gbxRemoteFreq.Text = "Backup Frequency"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Every:"
        '
        'dtpRemoteTime
        '
        Me.dtpRemoteTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpRemoteTime.Location = New System.Drawing.Point(168, 19)
        Me.dtpRemoteTime.Name = "dtpRemoteTime"
        Me.dtpRemoteTime.ShowUpDown = True
        Me.dtpRemoteTime.Size = New System.Drawing.Size(102, 22)
        Me.dtpRemoteTime.TabIndex = 1
        Me.dtpRemoteTime.Value = New Date(2008, 5, 23, 20, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(119, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Days at"
        '
        'nudRemoteDays
        '
        Me.nudRemoteDays.Location = New System.Drawing.Point(59, 19)
        Me.nudRemoteDays.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.nudRemoteDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRemoteDays.Name = "nudRemoteDays"
        Me.nudRemoteDays.Size = New System.Drawing.Size(54, 22)
        Me.nudRemoteDays.TabIndex = 0
        Me.nudRemoteDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudRemoteDays.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.nudRemoteDays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'gbxRemoteSet
        '
        Me.gbxRemoteSet.Controls.Add(Me.txtRemotePassword)
        Me.gbxRemoteSet.Controls.Add(Me.Label11)
        Me.gbxRemoteSet.Controls.Add(Me.txtRemoteUser)
        Me.gbxRemoteSet.Controls.Add(Me.Label12)
        Me.gbxRemoteSet.Enabled = False
        Me.gbxRemoteSet.Location = New System.Drawing.Point(12, 39)
        Me.gbxRemoteSet.Name = "gbxRemoteSet"
        Me.gbxRemoteSet.Size = New System.Drawing.Size(506, 58)
        Me.gbxRemoteSet.TabIndex = 1
        Me.gbxRemoteSet.TabStop = False
        Me.gbxRemoteSet.Text = "Obberen My Space Account Settings"
        '
        'txtRemotePassword
        '
        Me.txtRemotePassword.Location = New System.Drawing.Point(311, 19)
        Me.txtRemotePassword.Name = "txtRemotePassword"
        Me.txtRemotePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRemotePassword.Size = New System.Drawing.Size(150, 22)
        Me.txtRemotePassword.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(246, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Password:"
        '
        'txtRemoteUser
        '
        Me.txtRemoteUser.Location = New System.Drawing.Point(85, 19)
        Me.txtRemoteUser.Name = "txtRemoteUser"
        Me.txtRemoteUser.Size = New System.Drawing.Size(155, 22)
        Me.txtRemoteUser.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "User Name:"
        '
        'chkEnableRemoteBak
        '
        Me.chkEnableRemoteBak.AutoSize = True
        Me.chkEnableRemoteBak.Location = New System.Drawing.Point(12, 16)
        Me.chkEnableRemoteBak.Name = "chkEnableRemoteBak"
        Me.chkEnableRemoteBak.Size = New System.Drawing.Size(149, 17)
        Me.chkEnableRemoteBak.TabIndex = 0
        Me.chkEnableRemoteBak.Text = "Enable Remote Backups"
        Me.chkEnableRemoteBak.UseVisualStyleBackColor = True
        '
        'tpgEmail
        '
        Me.tpgEmail.Controls.Add(Me.cmdTest)
        Me.tpgEmail.Controls.Add(Me.chkSuccessfulSending)
        Me.tpgEmail.Controls.Add(Me.gbxEmailSettings)
        Me.tpgEmail.Controls.Add(Me.chkEnableErrorEmail)
        Me.tpgEmail.Location = New System.Drawing.Point(4, 22)
        Me.tpgEmail.Name = "tpgEmail"
        Me.tpgEmail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgEmail.Size = New System.Drawing.Size(535, 326)
        Me.tpgEmail.TabIndex = 2
        Me.tpgEmail.Text = "Email Reporting"
        Me.tpgEmail.UseVisualStyleBackColor = True
        '
        'cmdTest
        '
        Me.cmdTest.Enabled = False
        Me.cmdTest.Location = New System.Drawing.Point(373, 40)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(102, 23)
        Me.cmdTest.TabIndex = 2
        Me.cmdTest.Text = "Test Settings"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'chkSuccessfulSending
        '
        Me.chkSuccessfulSending.AutoSize = True
        Me.chkSuccessfulSending.Location = New System.Drawing.Point(25, 39)
        Me.chkSuccessfulSending.Name = "chkSuccessfulSending"
        Me.chkSuccessfulSending.Size = New System.Drawing.Size(192, 17)
        Me.chkSuccessfulSending.TabIndex = 1
        Me.chkSuccessfulSending.Text = "Send Successful Backup Reports"
        Me.chkSuccessfulSending.UseVisualStyleBackColor = True
        '
        'gbxEmailSettings
        '
        Me.gbxEmailSettings.Controls.Add(Me.txtSMTPPassword)
        Me.gbxEmailSettings.Controls.Add(Me.Label9)
        Me.gbxEmailSettings.Controls.Add(Me.txtSMTPUser)
        Me.gbxEmailSettings.Controls.Add(Me.Label10)
        Me.gbxEmailSettings.Controls.Add(Me.chkAuthenticate)
        Me.gbxEmailSettings.Controls.Add(Me.txtFrom)
        Me.gbxEmailSettings.Controls.Add(Me.Label15)
        Me.gbxEmailSettings.Controls.Add(Me.Label16)
        Me.gbxEmailSettings.Controls.Add(Me.txtSMTPServer)
        Me.gbxEmailSettings.Controls.Add(Me.Label17)
        Me.gbxEmailSettings.Controls.Add(Me.Label18)
        Me.gbxEmailSettings.Controls.Add(Me.txtTo)
        Me.gbxEmailSettings.Controls.Add(Me.Label19)
        Me.gbxEmailSettings.Controls.Add(Me.Label20)
        Me.gbxEmailSettings.Enabled = False
        Me.gbxEmailSettings.Location = New System.Drawing.Point(12, 69)
        Me.gbxEmailSettings.Name = "gbxEmailSettings"
        Me.gbxEmailSettings.Size = New System.Drawing.Size(463, 229)
        Me.gbxEmailSettings.TabIndex = 3
        Me.gbxEmailSettings.TabStop = False
        Me.gbxEmailSettings.Text = "Email Settings"
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.Enabled = False
        Me.txtSMTPPassword.Location = New System.Drawing.Point(172, 194)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPassword.Size = New System.Drawing.Size(183, 22)
        Me.txtSMTPPassword.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(97, 197)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Password:"
        '
        'txtSMTPUser
        '
        Me.txtSMTPUser.Enabled = False
        Me.txtSMTPUser.Location = New System.Drawing.Point(172, 168)
        Me.txtSMTPUser.Name = "txtSMTPUser"
        Me.txtSMTPUser.Size = New System.Drawing.Size(183, 22)
        Me.txtSMTPUser.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(97, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "User:"
        '
        'chkAuthenticate
        '
        Me.chkAuthenticate.AutoSize = True
        Me.chkAuthenticate.Location = New System.Drawing.Point(100, 151)
        Me.chkAuthenticate.Name = "chkAuthenticate"
        Me.chkAuthenticate.Size = New System.Drawing.Size(233, 17)
        Me.chkAuthenticate.TabIndex = 3
        Me.chkAuthenticate.Text = "My SMTP Server Requires Authentication"
        Me.chkAuthenticate.UseVisualStyleBackColor = True
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(100, 62)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(347, 22)
        Me.txtFrom.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(97, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Tip: Enter your email address"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Email From:"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.Location = New System.Drawing.Point(100, 101)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(347, 22)
        Me.txtSMTPServer.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label17.Location = New System.Drawing.Point(97, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(185, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Tip: Should be: smtp.yourhost.com"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "SMTP Server:"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(100, 23)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(347, 22)
        Me.txtTo.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label19.Location = New System.Drawing.Point(97, 46)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(264, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Tip: Seperate multiple addresses using a comma ','"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 26)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Email To:"
        '
        'chkEnableErrorEmail
        '
        Me.chkEnableErrorEmail.AutoSize = True
        Me.chkEnableErrorEmail.Location = New System.Drawing.Point(12, 16)
        Me.chkEnableErrorEmail.Name = "chkEnableErrorEmail"
        Me.chkEnableErrorEmail.Size = New System.Drawing.Size(162, 17)
        Me.chkEnableErrorEmail.TabIndex = 0
        Me.chkEnableErrorEmail.Text = "Enable Email Error Reports"
        Me.chkEnableErrorEmail.UseVisualStyleBackColor = True
        '
        'tpgAgree
        '
        Me.tpgAgree.Controls.Add(Me.chkAgree)
        Me.tpgAgree.Controls.Add(Me.Label13)
        Me.tpgAgree.Controls.Add(Me.Label14)
        Me.tpgAgree.Location = New System.Drawing.Point(4, 22)
        Me.tpgAgree.Name = "tpgAgree"
        Me.tpgAgree.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAgree.Size = New System.Drawing.Size(535, 326)
        Me.tpgAgree.TabIndex = 3
        Me.tpgAgree.Text = "Service Agreement"
        Me.tpgAgree.UseVisualStyleBackColor = True
        '
        'chkAgree
        '
        Me.chkAgree.Location = New System.Drawing.Point(9, 229)
        Me.chkAgree.Name = "chkAgree"
        Me.chkAgree.Size = New System.Drawing.Size(508, 34)
        Me.chkAgree.TabIndex = 5
        Me.chkAgree.Text = "I agree to all terms and conditions stated herein and wish to use the automated b" & _
            "ackup systems of Obberen Accounting."
        Me.chkAgree.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(9, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(508, 179)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = resources.GetString("Label13.Text")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(379, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Service Agreement for use of Obberen Accounting automated backup systems."
        '
        'fbdFolders
        '
        Me.fbdFolders.Description = "Please select the folder to backup:"
        Me.fbdFolders.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(409, 370)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.Control
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(51, 22)
        Me.btnNew.Text = "New"
        '
        'btnEdit
        '
        Me.btnEdit.Image = My.Resources.Resources.Edit_Pen
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(47, 22)
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 22)
        Me.btnDelete.Text = "Delete"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(567, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuataRo Settings"
        Me.TopMost = True
        CType(Me.nudHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudRemoveDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tpgServer.ResumeLayout(False)
        Me.tpgServer.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tpgLocal.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tpgRemote.ResumeLayout(False)
        Me.tpgRemote.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbxRemoteFolder.ResumeLayout(False)
        Me.gbxRemoteFolder.PerformLayout()
        Me.gbxRemoteFreq.ResumeLayout(False)
        Me.gbxRemoteFreq.PerformLayout()
        CType(Me.nudRemoteDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxRemoteSet.ResumeLayout(False)
        Me.gbxRemoteSet.PerformLayout()
        Me.tpgEmail.ResumeLayout(False)
        Me.tpgEmail.PerformLayout()
        Me.gbxEmailSettings.ResumeLayout(False)
        Me.gbxEmailSettings.PerformLayout()
        Me.tpgAgree.ResumeLayout(False)
        Me.tpgAgree.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nudHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLocalBackupLocation As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents fdbLocation As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optEvery As System.Windows.Forms.RadioButton
    Friend WithEvents optOnce As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpOnceTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRemoveBackups As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudRemoveDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpgLocal As System.Windows.Forms.TabPage
    Friend WithEvents tpgRemote As System.Windows.Forms.TabPage
    Friend WithEvents tpgEmail As System.Windows.Forms.TabPage
    Friend WithEvents chkEnableRemoteBak As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableErrorEmail As System.Windows.Forms.CheckBox
    Friend WithEvents gbxRemoteFolder As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowseFolders As System.Windows.Forms.Button
    Friend WithEvents txtBackupFolder As System.Windows.Forms.TextBox
    Friend WithEvents gbxRemoteFreq As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpRemoteTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudRemoteDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbxRemoteSet As System.Windows.Forms.GroupBox
    Friend WithEvents txtRemotePassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtRemoteUser As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents gbxEmailSettings As System.Windows.Forms.GroupBox
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUser As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkAuthenticate As System.Windows.Forms.CheckBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tpgAgree As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAgree As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents fbdFolders As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkSuccessfulSending As System.Windows.Forms.CheckBox
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents tpgServer As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkZipFiles As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents optEncAES As System.Windows.Forms.RadioButton
    Friend WithEvents optEncZip As System.Windows.Forms.RadioButton
    Friend WithEvents optLclAESEncryption As System.Windows.Forms.RadioButton
    Friend WithEvents optLclZipPwd As System.Windows.Forms.RadioButton
    Friend WithEvents optLclNoSecurity As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvwServers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
End Namespace
