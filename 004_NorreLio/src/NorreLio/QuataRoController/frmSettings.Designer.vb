Namespace NorreLio.QuataRoController
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
		Me.nudHours = New System.Windows.Forms.NumericUpDown
		Me.gbxBackupLocation = New System.Windows.Forms.GroupBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.txtLocalBackupLocation = New System.Windows.Forms.TextBox
		Me.cmdBrowse = New System.Windows.Forms.Button
		Me.fdbLocation = New System.Windows.Forms.FolderBrowserDialog
		Me.gbxBackupFrequency = New System.Windows.Forms.GroupBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.nudRemoveDays = New System.Windows.Forms.NumericUpDown
		Me.chkRemoveBackups = New System.Windows.Forms.CheckBox
		Me.dtpOnceTime = New System.Windows.Forms.DateTimePicker
		Me.optEvery = New System.Windows.Forms.RadioButton
		Me.optOnce = New System.Windows.Forms.RadioButton
		Me.Label3 = New System.Windows.Forms.Label
		Me.cboERInstanceName = New System.Windows.Forms.TabControl
		Me.tpgServer = New System.Windows.Forms.TabPage
		Me.lvwServers = New System.Windows.Forms.ListView
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.btnNew = New System.Windows.Forms.ToolStripButton
		Me.btnEdit = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.btnDelete = New System.Windows.Forms.ToolStripButton
		Me.tpgLocal = New System.Windows.Forms.TabPage
		Me.chkEnableLocalBak = New System.Windows.Forms.CheckBox
		Me.gbxBackupFileHandling = New System.Windows.Forms.GroupBox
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
		Me.tpgECommerce = New System.Windows.Forms.TabPage
		Me.gbxEComKey = New System.Windows.Forms.GroupBox
		Me.txtEComKey = New System.Windows.Forms.TextBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.gbxEComServerSettings = New System.Windows.Forms.GroupBox
		Me.Label240 = New System.Windows.Forms.Label
		Me.nudSyncTimeout = New System.Windows.Forms.NumericUpDown
		Me.Label241 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.nudSyncInterval = New System.Windows.Forms.NumericUpDown
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.cboDatabaseName = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.cboInstanceName = New System.Windows.Forms.ComboBox
		Me.chkEnableECommerce = New System.Windows.Forms.CheckBox
		Me.tpgPOD = New System.Windows.Forms.TabPage
		Me.gbPODServerSettings = New System.Windows.Forms.GroupBox
		Me.Label23 = New System.Windows.Forms.Label
		Me.lblPODMinute = New System.Windows.Forms.Label
		Me.nudPODSyncTimeOut = New System.Windows.Forms.NumericUpDown
		Me.nudPODSyncInterval = New System.Windows.Forms.NumericUpDown
		Me.cboPODDatabaseName = New System.Windows.Forms.ComboBox
		Me.cboPODInstanceName = New System.Windows.Forms.ComboBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.lblPODSyncInterval = New System.Windows.Forms.Label
		Me.lblPODDatabaseName = New System.Windows.Forms.Label
		Me.txtPODInstanceName = New System.Windows.Forms.Label
		Me.chkEnbImpPOD = New System.Windows.Forms.CheckBox
		Me.gbImportPOD = New System.Windows.Forms.GroupBox
		Me.cmdBrowsePOD = New System.Windows.Forms.Button
		Me.txtImportPODFolderPath = New System.Windows.Forms.TextBox
		Me.tpgEasyRoster = New System.Windows.Forms.TabPage
		Me.chkEasyRosterSync = New System.Windows.Forms.CheckBox
		Me.gbxEasyRosterServerSettings = New System.Windows.Forms.GroupBox
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.nudEasyRosterSyncTimeOut = New System.Windows.Forms.NumericUpDown
		Me.nudEasyRosterSyncInterval = New System.Windows.Forms.NumericUpDown
		Me.cboEasyRosterDBName = New System.Windows.Forms.ComboBox
		Me.cboEasyRosterInstanceName = New System.Windows.Forms.ComboBox
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.tpgPromtek = New System.Windows.Forms.TabPage
		Me.chkPromtekIntegration = New System.Windows.Forms.CheckBox
		Me.gbEmailSettings = New System.Windows.Forms.GroupBox
		Me.cmdPromtekEmailTest = New System.Windows.Forms.Button
		Me.txtPromtekEmailPassword = New System.Windows.Forms.TextBox
		Me.lblPromtekEmailPassword = New System.Windows.Forms.Label
		Me.txtPromtekEmailUserId = New System.Windows.Forms.TextBox
		Me.lblPromtekEmailUserId = New System.Windows.Forms.Label
		Me.chkPromtekMailAuthenticate = New System.Windows.Forms.CheckBox
		Me.txtPromtekEmailFrom = New System.Windows.Forms.TextBox
		Me.Label37 = New System.Windows.Forms.Label
		Me.lblPromtekEmailFrom = New System.Windows.Forms.Label
		Me.txtPromtekEmailServer = New System.Windows.Forms.TextBox
		Me.Label39 = New System.Windows.Forms.Label
		Me.lblPromtekEmailServer = New System.Windows.Forms.Label
		Me.txtPromtekEmailTo = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.lblPromtekEmailTo = New System.Windows.Forms.Label
		Me.gbPromtekServerSettings = New System.Windows.Forms.GroupBox
		Me.lblPromtekSyncTimeOutSec = New System.Windows.Forms.Label
		Me.lblPromtekSyncIntervalMin = New System.Windows.Forms.Label
		Me.nudPromtekSyncTimeOut = New System.Windows.Forms.NumericUpDown
		Me.nudPromtekSyncInterval = New System.Windows.Forms.NumericUpDown
		Me.cboPromtekDbName = New System.Windows.Forms.ComboBox
		Me.lblPromtekSyncTimeOut = New System.Windows.Forms.Label
		Me.lblPromtekSyncInterval = New System.Windows.Forms.Label
		Me.lblPromtekDbName = New System.Windows.Forms.Label
		Me.cboPromtekInstanceName = New System.Windows.Forms.ComboBox
		Me.lblPromtekInstanceName = New System.Windows.Forms.Label
		Me.tpgVRCI = New System.Windows.Forms.TabPage
		Me.gpRelatedCompanyServerSettings = New System.Windows.Forms.GroupBox
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.lblSelectedDatabase = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.flxTarget = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.gbxECOMSync = New System.Windows.Forms.GroupBox
		Me.chkSyncItemOnHand = New System.Windows.Forms.CheckBox
		Me.chkSyncCustomers = New System.Windows.Forms.CheckBox
		Me.chkSyncItems = New System.Windows.Forms.CheckBox
		Me.flxDatabases = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.lbInstances = New System.Windows.Forms.ListBox
		Me.lblRelatedCompanySyncTimeoutSec = New System.Windows.Forms.Label
		Me.nudRelatedCompanySyncTimeout = New System.Windows.Forms.NumericUpDown
		Me.lblRelatedCompanySyncTimeout = New System.Windows.Forms.Label
		Me.lblRelatedCompanySyncIntervalMin = New System.Windows.Forms.Label
		Me.nudRelatedCompanySyncInterval = New System.Windows.Forms.NumericUpDown
		Me.lblRelatedCompanySyncInterval = New System.Windows.Forms.Label
		Me.lblRelatedCompanyDatabaseName = New System.Windows.Forms.Label
		Me.lblRelatedCompanyInstanceName = New System.Windows.Forms.Label
		Me.chkRelatedCmpSync = New System.Windows.Forms.CheckBox
		Me.tpgVecta = New System.Windows.Forms.TabPage
		Me.gbxVectaServerSettings = New System.Windows.Forms.GroupBox
		Me.gbxVectaCompanySetup = New System.Windows.Forms.GroupBox
		Me.cboVectaInstanceName = New System.Windows.Forms.ComboBox
		Me.gbxVectaSyncFrequency = New System.Windows.Forms.GroupBox
		Me.Label40 = New System.Windows.Forms.Label
		Me.nudVectaTimeout = New System.Windows.Forms.NumericUpDown
		Me.Label41 = New System.Windows.Forms.Label
		Me.dtpVectaOnceTime = New System.Windows.Forms.DateTimePicker
		Me.optVectaEvery = New System.Windows.Forms.RadioButton
		Me.optVectaOnce = New System.Windows.Forms.RadioButton
		Me.Label45 = New System.Windows.Forms.Label
		Me.nudVectaHours = New System.Windows.Forms.NumericUpDown
		Me.flxVectaDatabases = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.chkVectaSync = New System.Windows.Forms.CheckBox
		Me.tpgAgree = New System.Windows.Forms.TabPage
		Me.chkAgree = New System.Windows.Forms.CheckBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.fbdFolders = New System.Windows.Forms.FolderBrowserDialog
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
		Me.OK_Button = New System.Windows.Forms.Button
		Me.Cancel_Button = New System.Windows.Forms.Button
		Me.fbdImportPODFolder = New System.Windows.Forms.FolderBrowserDialog
		CType(Me.nudHours, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbxBackupLocation.SuspendLayout()
		Me.gbxBackupFrequency.SuspendLayout()
		CType(Me.nudRemoveDays, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.cboERInstanceName.SuspendLayout()
		Me.tpgServer.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.tpgLocal.SuspendLayout()
		Me.gbxBackupFileHandling.SuspendLayout()
		Me.tpgRemote.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.gbxRemoteFolder.SuspendLayout()
		Me.gbxRemoteFreq.SuspendLayout()
		CType(Me.nudRemoteDays, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbxRemoteSet.SuspendLayout()
		Me.tpgEmail.SuspendLayout()
		Me.gbxEmailSettings.SuspendLayout()
		Me.tpgECommerce.SuspendLayout()
		Me.gbxEComKey.SuspendLayout()
		Me.gbxEComServerSettings.SuspendLayout()
		CType(Me.nudSyncTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudSyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tpgPOD.SuspendLayout()
		Me.gbPODServerSettings.SuspendLayout()
		CType(Me.nudPODSyncTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudPODSyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbImportPOD.SuspendLayout()
		Me.tpgEasyRoster.SuspendLayout()
		Me.gbxEasyRosterServerSettings.SuspendLayout()
		CType(Me.nudEasyRosterSyncTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudEasyRosterSyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tpgPromtek.SuspendLayout()
		Me.gbEmailSettings.SuspendLayout()
		Me.gbPromtekServerSettings.SuspendLayout()
		CType(Me.nudPromtekSyncTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudPromtekSyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tpgVRCI.SuspendLayout()
		Me.gpRelatedCompanyServerSettings.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		CType(Me.flxTarget, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.gbxECOMSync.SuspendLayout()
		CType(Me.flxDatabases, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudRelatedCompanySyncTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudRelatedCompanySyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tpgVecta.SuspendLayout()
		Me.gbxVectaServerSettings.SuspendLayout()
		Me.gbxVectaCompanySetup.SuspendLayout()
		Me.gbxVectaSyncFrequency.SuspendLayout()
		CType(Me.nudVectaTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nudVectaHours, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.flxVectaDatabases, System.ComponentModel.ISupportInitialize).BeginInit()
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
		'gbxBackupLocation
		'
		Me.gbxBackupLocation.Controls.Add(Me.Label21)
		Me.gbxBackupLocation.Controls.Add(Me.txtLocalBackupLocation)
		Me.gbxBackupLocation.Controls.Add(Me.cmdBrowse)
		Me.gbxBackupLocation.Enabled = False
		Me.gbxBackupLocation.Location = New System.Drawing.Point(9, 39)
		Me.gbxBackupLocation.Name = "gbxBackupLocation"
		Me.gbxBackupLocation.Size = New System.Drawing.Size(557, 122)
		Me.gbxBackupLocation.TabIndex = 1
		Me.gbxBackupLocation.TabStop = False
		Me.gbxBackupLocation.Text = "Backup Location"
		'
		'Label21
		'
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label21.Location = New System.Drawing.Point(13, 60)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(538, 55)
		Me.Label21.TabIndex = 2
		Me.Label21.Text = resources.GetString("Label21.Text")
		'
		'txtLocalBackupLocation
		'
		Me.txtLocalBackupLocation.Location = New System.Drawing.Point(16, 28)
		Me.txtLocalBackupLocation.Name = "txtLocalBackupLocation"
		Me.txtLocalBackupLocation.Size = New System.Drawing.Size(499, 22)
		Me.txtLocalBackupLocation.TabIndex = 1
		'
		'cmdBrowse
		'
		Me.cmdBrowse.Location = New System.Drawing.Point(521, 27)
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
		'gbxBackupFrequency
		'
		Me.gbxBackupFrequency.Controls.Add(Me.Label4)
		Me.gbxBackupFrequency.Controls.Add(Me.nudRemoveDays)
		Me.gbxBackupFrequency.Controls.Add(Me.chkRemoveBackups)
		Me.gbxBackupFrequency.Controls.Add(Me.dtpOnceTime)
		Me.gbxBackupFrequency.Controls.Add(Me.optEvery)
		Me.gbxBackupFrequency.Controls.Add(Me.optOnce)
		Me.gbxBackupFrequency.Controls.Add(Me.Label3)
		Me.gbxBackupFrequency.Controls.Add(Me.nudHours)
		Me.gbxBackupFrequency.Enabled = False
		Me.gbxBackupFrequency.Location = New System.Drawing.Point(9, 167)
		Me.gbxBackupFrequency.Name = "gbxBackupFrequency"
		Me.gbxBackupFrequency.Size = New System.Drawing.Size(557, 109)
		Me.gbxBackupFrequency.TabIndex = 2
		Me.gbxBackupFrequency.TabStop = False
		Me.gbxBackupFrequency.Text = "Backup Frequency"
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
		Me.chkRemoveBackups.Size = New System.Drawing.Size(139, 17)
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
		'cboERInstanceName
		'
		Me.cboERInstanceName.Controls.Add(Me.tpgServer)
		Me.cboERInstanceName.Controls.Add(Me.tpgLocal)
		Me.cboERInstanceName.Controls.Add(Me.tpgRemote)
		Me.cboERInstanceName.Controls.Add(Me.tpgEmail)
		Me.cboERInstanceName.Controls.Add(Me.tpgECommerce)
		Me.cboERInstanceName.Controls.Add(Me.tpgPOD)
		Me.cboERInstanceName.Controls.Add(Me.tpgEasyRoster)
		Me.cboERInstanceName.Controls.Add(Me.tpgPromtek)
		Me.cboERInstanceName.Controls.Add(Me.tpgVRCI)
		Me.cboERInstanceName.Controls.Add(Me.tpgVecta)
		Me.cboERInstanceName.Controls.Add(Me.tpgAgree)
		Me.cboERInstanceName.Location = New System.Drawing.Point(12, 12)
		Me.cboERInstanceName.Name = "cboERInstanceName"
		Me.cboERInstanceName.SelectedIndex = 0
		Me.cboERInstanceName.Size = New System.Drawing.Size(1293, 555)
		Me.cboERInstanceName.TabIndex = 0
		'
		'tpgServer
		'
		Me.tpgServer.Controls.Add(Me.lvwServers)
		Me.tpgServer.Controls.Add(Me.ToolStrip1)
		Me.tpgServer.Location = New System.Drawing.Point(4, 22)
		Me.tpgServer.Name = "tpgServer"
		Me.tpgServer.Padding = New System.Windows.Forms.Padding(3)
		Me.tpgServer.Size = New System.Drawing.Size(1285, 529)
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
		Me.lvwServers.Location = New System.Drawing.Point(3, 30)
		Me.lvwServers.MultiSelect = False
		Me.lvwServers.Name = "lvwServers"
		Me.lvwServers.Size = New System.Drawing.Size(1279, 496)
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
		Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
		Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnEdit, Me.ToolStripSeparator2, Me.btnDelete})
		Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
		Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
		Me.ToolStrip1.Size = New System.Drawing.Size(1279, 27)
		Me.ToolStrip1.TabIndex = 1
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'btnNew
		'
		Me.btnNew.Image = My.Resources.Resources._New
		Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnNew.Name = "btnNew"
		Me.btnNew.Size = New System.Drawing.Size(55, 24)
		Me.btnNew.Text = "New"
		'
		'btnEdit
		'
		Me.btnEdit.Image = My.Resources.Resources.Edit_Pen
		Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnEdit.Name = "btnEdit"
		Me.btnEdit.Size = New System.Drawing.Size(51, 24)
		Me.btnEdit.Text = "Edit"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
		'
		'btnDelete
		'
		Me.btnDelete.Image = My.Resources.Resources.Delete
		Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.Size = New System.Drawing.Size(64, 24)
		Me.btnDelete.Text = "Delete"
		'
		'tpgLocal
		'
		Me.tpgLocal.Controls.Add(Me.chkEnableLocalBak)
		Me.tpgLocal.Controls.Add(Me.gbxBackupFileHandling)
		Me.tpgLocal.Controls.Add(Me.gbxBackupLocation)
		Me.tpgLocal.Controls.Add(Me.gbxBackupFrequency)
		Me.tpgLocal.Location = New System.Drawing.Point(4, 22)
		Me.tpgLocal.Name = "tpgLocal"
		Me.tpgLocal.Padding = New System.Windows.Forms.Padding(3)
		Me.tpgLocal.Size = New System.Drawing.Size(1285, 529)
		Me.tpgLocal.TabIndex = 0
		Me.tpgLocal.Text = "Local Backup"
		Me.tpgLocal.UseVisualStyleBackColor = True
		'
		'chkEnableLocalBak
		'
		Me.chkEnableLocalBak.AutoSize = True
		Me.chkEnableLocalBak.Location = New System.Drawing.Point(12, 16)
		Me.chkEnableLocalBak.Name = "chkEnableLocalBak"
		Me.chkEnableLocalBak.Size = New System.Drawing.Size(135, 17)
		Me.chkEnableLocalBak.TabIndex = 0
		Me.chkEnableLocalBak.Text = "Enable Local Backups"
		Me.chkEnableLocalBak.UseVisualStyleBackColor = True
		'
		'gbxBackupFileHandling
		'
		Me.gbxBackupFileHandling.Controls.Add(Me.optLclAESEncryption)
		Me.gbxBackupFileHandling.Controls.Add(Me.optLclZipPwd)
		Me.gbxBackupFileHandling.Controls.Add(Me.optLclNoSecurity)
		Me.gbxBackupFileHandling.Controls.Add(Me.chkZipFiles)
		Me.gbxBackupFileHandling.Enabled = False
		Me.gbxBackupFileHandling.Location = New System.Drawing.Point(9, 282)
		Me.gbxBackupFileHandling.Name = "gbxBackupFileHandling"
		Me.gbxBackupFileHandling.Size = New System.Drawing.Size(557, 71)
		Me.gbxBackupFileHandling.TabIndex = 3
		Me.gbxBackupFileHandling.TabStop = False
		Me.gbxBackupFileHandling.Text = "Backup File Handling"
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
		Me.chkZipFiles.Size = New System.Drawing.Size(206, 17)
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
		Me.tpgRemote.Size = New System.Drawing.Size(1285, 529)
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
		Me.GroupBox6.Size = New System.Drawing.Size(265, 68)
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
		Me.Label8.Size = New System.Drawing.Size(551, 48)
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
		Me.gbxRemoteFolder.Size = New System.Drawing.Size(554, 90)
		Me.gbxRemoteFolder.TabIndex = 4
		Me.gbxRemoteFolder.TabStop = False
		Me.gbxRemoteFolder.Text = "Backup Files Contained in a Folder (Location)"
		'
		'Label7
		'
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label7.Location = New System.Drawing.Point(14, 42)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(534, 44)
		Me.Label7.TabIndex = 2
		Me.Label7.Text = resources.GetString("Label7.Text")
		'
		'cmdBrowseFolders
		'
		Me.cmdBrowseFolders.Location = New System.Drawing.Point(518, 18)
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
		Me.txtBackupFolder.Size = New System.Drawing.Size(495, 22)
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
		Me.gbxRemoteSet.Size = New System.Drawing.Size(554, 58)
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
		Me.chkEnableRemoteBak.Size = New System.Drawing.Size(148, 17)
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
		Me.tpgEmail.Size = New System.Drawing.Size(1285, 529)
		Me.tpgEmail.TabIndex = 2
		Me.tpgEmail.Text = "Email Reporting"
		Me.tpgEmail.UseVisualStyleBackColor = True
		'
		'cmdTest
		'
		Me.cmdTest.Enabled = False
		Me.cmdTest.Location = New System.Drawing.Point(464, 40)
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
		Me.chkSuccessfulSending.Size = New System.Drawing.Size(191, 17)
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
		Me.gbxEmailSettings.Size = New System.Drawing.Size(554, 229)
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
		Me.chkAuthenticate.Size = New System.Drawing.Size(234, 17)
		Me.chkAuthenticate.TabIndex = 3
		Me.chkAuthenticate.Text = "My SMTP Server Requires Authentication"
		Me.chkAuthenticate.UseVisualStyleBackColor = True
		'
		'txtFrom
		'
		Me.txtFrom.Location = New System.Drawing.Point(100, 62)
		Me.txtFrom.Name = "txtFrom"
		Me.txtFrom.Size = New System.Drawing.Size(435, 22)
		Me.txtFrom.TabIndex = 1
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label15.Location = New System.Drawing.Point(97, 85)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(155, 13)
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
		Me.txtSMTPServer.Size = New System.Drawing.Size(435, 22)
		Me.txtSMTPServer.TabIndex = 2
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label17.Location = New System.Drawing.Point(97, 124)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(186, 13)
		Me.Label17.TabIndex = 11
		Me.Label17.Text = "Tip: Should be: smtp.yourhost.com"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Location = New System.Drawing.Point(20, 104)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(72, 13)
		Me.Label18.TabIndex = 8
		Me.Label18.Text = "SMTP Server:"
		'
		'txtTo
		'
		Me.txtTo.Location = New System.Drawing.Point(100, 23)
		Me.txtTo.Name = "txtTo"
		Me.txtTo.Size = New System.Drawing.Size(435, 22)
		Me.txtTo.TabIndex = 0
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label19.Location = New System.Drawing.Point(97, 46)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(265, 13)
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
		Me.chkEnableErrorEmail.Size = New System.Drawing.Size(364, 17)
		Me.chkEnableErrorEmail.TabIndex = 0
		Me.chkEnableErrorEmail.Text = "Enable Backup Error Reports And eCommerce Error Reports Emails"
		Me.chkEnableErrorEmail.UseVisualStyleBackColor = True
		'
		'tpgECommerce
		'
		Me.tpgECommerce.Controls.Add(Me.gbxEComKey)
		Me.tpgECommerce.Controls.Add(Me.gbxEComServerSettings)
		Me.tpgECommerce.Controls.Add(Me.chkEnableECommerce)
		Me.tpgECommerce.Location = New System.Drawing.Point(4, 22)
		Me.tpgECommerce.Name = "tpgECommerce"
		Me.tpgECommerce.Size = New System.Drawing.Size(1285, 529)
		Me.tpgECommerce.TabIndex = 5
		Me.tpgECommerce.Text = "eCommerce"
		Me.tpgECommerce.UseVisualStyleBackColor = True
		'
		'gbxEComKey
		'
		Me.gbxEComKey.Controls.Add(Me.txtEComKey)
		Me.gbxEComKey.Controls.Add(Me.Label24)
		Me.gbxEComKey.Location = New System.Drawing.Point(12, 185)
		Me.gbxEComKey.Name = "gbxEComKey"
		Me.gbxEComKey.Size = New System.Drawing.Size(547, 58)
		Me.gbxEComKey.TabIndex = 2
		Me.gbxEComKey.TabStop = False
		'
		'txtEComKey
		'
		Me.txtEComKey.Enabled = False
		Me.txtEComKey.Location = New System.Drawing.Point(119, 21)
		Me.txtEComKey.MaxLength = 100
		Me.txtEComKey.Name = "txtEComKey"
		Me.txtEComKey.Size = New System.Drawing.Size(205, 22)
		Me.txtEComKey.TabIndex = 0
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(17, 24)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(89, 13)
		Me.Label24.TabIndex = 1
		Me.Label24.Text = "eCommerce Key:"
		'
		'gbxEComServerSettings
		'
		Me.gbxEComServerSettings.Controls.Add(Me.Label240)
		Me.gbxEComServerSettings.Controls.Add(Me.nudSyncTimeout)
		Me.gbxEComServerSettings.Controls.Add(Me.Label241)
		Me.gbxEComServerSettings.Controls.Add(Me.Label27)
		Me.gbxEComServerSettings.Controls.Add(Me.nudSyncInterval)
		Me.gbxEComServerSettings.Controls.Add(Me.Label22)
		Me.gbxEComServerSettings.Controls.Add(Me.Label2)
		Me.gbxEComServerSettings.Controls.Add(Me.cboDatabaseName)
		Me.gbxEComServerSettings.Controls.Add(Me.Label1)
		Me.gbxEComServerSettings.Controls.Add(Me.cboInstanceName)
		Me.gbxEComServerSettings.Enabled = False
		Me.gbxEComServerSettings.Location = New System.Drawing.Point(12, 39)
		Me.gbxEComServerSettings.Name = "gbxEComServerSettings"
		Me.gbxEComServerSettings.Size = New System.Drawing.Size(547, 140)
		Me.gbxEComServerSettings.TabIndex = 1
		Me.gbxEComServerSettings.TabStop = False
		Me.gbxEComServerSettings.Text = "Server Settings"
		'
		'Label240
		'
		Me.Label240.AutoSize = True
		Me.Label240.Location = New System.Drawing.Point(187, 105)
		Me.Label240.Name = "Label240"
		Me.Label240.Size = New System.Drawing.Size(49, 13)
		Me.Label240.TabIndex = 9
		Me.Label240.Text = "seconds"
		'
		'nudSyncTimeout
		'
		Me.nudSyncTimeout.Location = New System.Drawing.Point(126, 103)
		Me.nudSyncTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudSyncTimeout.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudSyncTimeout.Name = "nudSyncTimeout"
		Me.nudSyncTimeout.Size = New System.Drawing.Size(55, 22)
		Me.nudSyncTimeout.TabIndex = 3
		Me.nudSyncTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudSyncTimeout.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'Label241
		'
		Me.Label241.AutoSize = True
		Me.Label241.Location = New System.Drawing.Point(17, 105)
		Me.Label241.Name = "Label241"
		Me.Label241.Size = New System.Drawing.Size(105, 13)
		Me.Label241.TabIndex = 7
		Me.Label241.Text = "Sync Timeout Time:"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Location = New System.Drawing.Point(187, 77)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(54, 13)
		Me.Label27.TabIndex = 8
		Me.Label27.Text = "minute(s)"
		'
		'nudSyncInterval
		'
		Me.nudSyncInterval.Location = New System.Drawing.Point(126, 75)
		Me.nudSyncInterval.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
		Me.nudSyncInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudSyncInterval.Name = "nudSyncInterval"
		Me.nudSyncInterval.Size = New System.Drawing.Size(55, 22)
		Me.nudSyncInterval.TabIndex = 2
		Me.nudSyncInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudSyncInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(17, 77)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(74, 13)
		Me.Label22.TabIndex = 6
		Me.Label22.Text = "Sync Interval:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(17, 51)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(90, 13)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "Database Name:"
		'
		'cboDatabaseName
		'
		Me.cboDatabaseName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboDatabaseName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboDatabaseName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDatabaseName.FormattingEnabled = True
		Me.cboDatabaseName.Location = New System.Drawing.Point(126, 48)
		Me.cboDatabaseName.Name = "cboDatabaseName"
		Me.cboDatabaseName.Size = New System.Drawing.Size(205, 21)
		Me.cboDatabaseName.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(17, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(85, 13)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Instance Name:"
		'
		'cboInstanceName
		'
		Me.cboInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboInstanceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboInstanceName.FormattingEnabled = True
		Me.cboInstanceName.Location = New System.Drawing.Point(126, 21)
		Me.cboInstanceName.Name = "cboInstanceName"
		Me.cboInstanceName.Size = New System.Drawing.Size(205, 21)
		Me.cboInstanceName.TabIndex = 0
		'
		'chkEnableECommerce
		'
		Me.chkEnableECommerce.AutoSize = True
		Me.chkEnableECommerce.Location = New System.Drawing.Point(12, 16)
		Me.chkEnableECommerce.Name = "chkEnableECommerce"
		Me.chkEnableECommerce.Size = New System.Drawing.Size(123, 17)
		Me.chkEnableECommerce.TabIndex = 0
		Me.chkEnableECommerce.Text = "Enable eCommerce"
		Me.chkEnableECommerce.UseVisualStyleBackColor = True
		'
		'tpgPOD
		'
		Me.tpgPOD.Controls.Add(Me.gbPODServerSettings)
		Me.tpgPOD.Controls.Add(Me.chkEnbImpPOD)
		Me.tpgPOD.Controls.Add(Me.gbImportPOD)
		Me.tpgPOD.Location = New System.Drawing.Point(4, 22)
		Me.tpgPOD.Name = "tpgPOD"
		Me.tpgPOD.Size = New System.Drawing.Size(1285, 529)
		Me.tpgPOD.TabIndex = 6
		Me.tpgPOD.Text = "POD"
		Me.tpgPOD.UseVisualStyleBackColor = True
		'
		'gbPODServerSettings
		'
		Me.gbPODServerSettings.Controls.Add(Me.Label23)
		Me.gbPODServerSettings.Controls.Add(Me.lblPODMinute)
		Me.gbPODServerSettings.Controls.Add(Me.nudPODSyncTimeOut)
		Me.gbPODServerSettings.Controls.Add(Me.nudPODSyncInterval)
		Me.gbPODServerSettings.Controls.Add(Me.cboPODDatabaseName)
		Me.gbPODServerSettings.Controls.Add(Me.cboPODInstanceName)
		Me.gbPODServerSettings.Controls.Add(Me.Label28)
		Me.gbPODServerSettings.Controls.Add(Me.lblPODSyncInterval)
		Me.gbPODServerSettings.Controls.Add(Me.lblPODDatabaseName)
		Me.gbPODServerSettings.Controls.Add(Me.txtPODInstanceName)
		Me.gbPODServerSettings.Enabled = False
		Me.gbPODServerSettings.Location = New System.Drawing.Point(12, 39)
		Me.gbPODServerSettings.Name = "gbPODServerSettings"
		Me.gbPODServerSettings.Size = New System.Drawing.Size(547, 140)
		Me.gbPODServerSettings.TabIndex = 1
		Me.gbPODServerSettings.TabStop = False
		Me.gbPODServerSettings.Text = "Server Settings"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Location = New System.Drawing.Point(187, 105)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(49, 13)
		Me.Label23.TabIndex = 9
		Me.Label23.Text = "seconds"
		'
		'lblPODMinute
		'
		Me.lblPODMinute.AutoSize = True
		Me.lblPODMinute.Location = New System.Drawing.Point(187, 77)
		Me.lblPODMinute.Name = "lblPODMinute"
		Me.lblPODMinute.Size = New System.Drawing.Size(54, 13)
		Me.lblPODMinute.TabIndex = 8
		Me.lblPODMinute.Text = "minute(s)"
		'
		'nudPODSyncTimeOut
		'
		Me.nudPODSyncTimeOut.Location = New System.Drawing.Point(126, 103)
		Me.nudPODSyncTimeOut.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudPODSyncTimeOut.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudPODSyncTimeOut.Name = "nudPODSyncTimeOut"
		Me.nudPODSyncTimeOut.Size = New System.Drawing.Size(55, 22)
		Me.nudPODSyncTimeOut.TabIndex = 7
		Me.nudPODSyncTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudPODSyncTimeOut.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'nudPODSyncInterval
		'
		Me.nudPODSyncInterval.Location = New System.Drawing.Point(126, 75)
		Me.nudPODSyncInterval.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
		Me.nudPODSyncInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudPODSyncInterval.Name = "nudPODSyncInterval"
		Me.nudPODSyncInterval.Size = New System.Drawing.Size(55, 22)
		Me.nudPODSyncInterval.TabIndex = 6
		Me.nudPODSyncInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudPODSyncInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'cboPODDatabaseName
		'
		Me.cboPODDatabaseName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboPODDatabaseName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPODDatabaseName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPODDatabaseName.FormattingEnabled = True
		Me.cboPODDatabaseName.Location = New System.Drawing.Point(126, 48)
		Me.cboPODDatabaseName.Name = "cboPODDatabaseName"
		Me.cboPODDatabaseName.Size = New System.Drawing.Size(205, 21)
		Me.cboPODDatabaseName.TabIndex = 5
		'
		'cboPODInstanceName
		'
		Me.cboPODInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboPODInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPODInstanceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPODInstanceName.FormattingEnabled = True
		Me.cboPODInstanceName.Location = New System.Drawing.Point(126, 21)
		Me.cboPODInstanceName.Name = "cboPODInstanceName"
		Me.cboPODInstanceName.Size = New System.Drawing.Size(205, 21)
		Me.cboPODInstanceName.TabIndex = 4
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.Location = New System.Drawing.Point(17, 105)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(105, 13)
		Me.Label28.TabIndex = 3
		Me.Label28.Text = "Sync Timeout Time:"
		'
		'lblPODSyncInterval
		'
		Me.lblPODSyncInterval.AutoSize = True
		Me.lblPODSyncInterval.Location = New System.Drawing.Point(17, 77)
		Me.lblPODSyncInterval.Name = "lblPODSyncInterval"
		Me.lblPODSyncInterval.Size = New System.Drawing.Size(74, 13)
		Me.lblPODSyncInterval.TabIndex = 2
		Me.lblPODSyncInterval.Text = "Sync Interval:"
		'
		'lblPODDatabaseName
		'
		Me.lblPODDatabaseName.AutoSize = True
		Me.lblPODDatabaseName.Location = New System.Drawing.Point(17, 51)
		Me.lblPODDatabaseName.Name = "lblPODDatabaseName"
		Me.lblPODDatabaseName.Size = New System.Drawing.Size(90, 13)
		Me.lblPODDatabaseName.TabIndex = 1
		Me.lblPODDatabaseName.Text = "Database Name:"
		'
		'txtPODInstanceName
		'
		Me.txtPODInstanceName.AutoSize = True
		Me.txtPODInstanceName.Location = New System.Drawing.Point(17, 24)
		Me.txtPODInstanceName.Name = "txtPODInstanceName"
		Me.txtPODInstanceName.Size = New System.Drawing.Size(85, 13)
		Me.txtPODInstanceName.TabIndex = 0
		Me.txtPODInstanceName.Text = "Instance Name:"
		'
		'chkEnbImpPOD
		'
		Me.chkEnbImpPOD.Location = New System.Drawing.Point(12, 16)
		Me.chkEnbImpPOD.Name = "chkEnbImpPOD"
		Me.chkEnbImpPOD.Size = New System.Drawing.Size(138, 17)
		Me.chkEnbImpPOD.TabIndex = 0
		Me.chkEnbImpPOD.Text = "Enable POD Imports"
		Me.chkEnbImpPOD.UseVisualStyleBackColor = True
		'
		'gbImportPOD
		'
		Me.gbImportPOD.Controls.Add(Me.cmdBrowsePOD)
		Me.gbImportPOD.Controls.Add(Me.txtImportPODFolderPath)
		Me.gbImportPOD.Enabled = False
		Me.gbImportPOD.Location = New System.Drawing.Point(12, 185)
		Me.gbImportPOD.Name = "gbImportPOD"
		Me.gbImportPOD.Size = New System.Drawing.Size(547, 58)
		Me.gbImportPOD.TabIndex = 0
		Me.gbImportPOD.TabStop = False
		Me.gbImportPOD.Text = "Import PODs"
		'
		'cmdBrowsePOD
		'
		Me.cmdBrowsePOD.Location = New System.Drawing.Point(494, 28)
		Me.cmdBrowsePOD.Name = "cmdBrowsePOD"
		Me.cmdBrowsePOD.Size = New System.Drawing.Size(30, 24)
		Me.cmdBrowsePOD.TabIndex = 1
		Me.cmdBrowsePOD.Text = "***"
		Me.cmdBrowsePOD.UseVisualStyleBackColor = True
		'
		'txtImportPODFolderPath
		'
		Me.txtImportPODFolderPath.Location = New System.Drawing.Point(16, 28)
		Me.txtImportPODFolderPath.Name = "txtImportPODFolderPath"
		Me.txtImportPODFolderPath.Size = New System.Drawing.Size(472, 22)
		Me.txtImportPODFolderPath.TabIndex = 0
		'
		'tpgEasyRoster
		'
		Me.tpgEasyRoster.Controls.Add(Me.chkEasyRosterSync)
		Me.tpgEasyRoster.Controls.Add(Me.gbxEasyRosterServerSettings)
		Me.tpgEasyRoster.Location = New System.Drawing.Point(4, 22)
		Me.tpgEasyRoster.Name = "tpgEasyRoster"
		Me.tpgEasyRoster.Size = New System.Drawing.Size(1285, 529)
		Me.tpgEasyRoster.TabIndex = 7
		Me.tpgEasyRoster.Text = "Easy Roster Sync"
		Me.tpgEasyRoster.UseVisualStyleBackColor = True
		'
		'chkEasyRosterSync
		'
		Me.chkEasyRosterSync.AutoSize = True
		Me.chkEasyRosterSync.Location = New System.Drawing.Point(12, 16)
		Me.chkEasyRosterSync.Name = "chkEasyRosterSync"
		Me.chkEasyRosterSync.Size = New System.Drawing.Size(148, 17)
		Me.chkEasyRosterSync.TabIndex = 0
		Me.chkEasyRosterSync.Text = "Enable Easy Roster Sync"
		Me.chkEasyRosterSync.UseVisualStyleBackColor = True
		'
		'gbxEasyRosterServerSettings
		'
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label25)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label26)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.nudEasyRosterSyncTimeOut)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.nudEasyRosterSyncInterval)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.cboEasyRosterDBName)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.cboEasyRosterInstanceName)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label29)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label30)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label31)
		Me.gbxEasyRosterServerSettings.Controls.Add(Me.Label32)
		Me.gbxEasyRosterServerSettings.Enabled = False
		Me.gbxEasyRosterServerSettings.Location = New System.Drawing.Point(12, 39)
		Me.gbxEasyRosterServerSettings.Name = "gbxEasyRosterServerSettings"
		Me.gbxEasyRosterServerSettings.Size = New System.Drawing.Size(547, 140)
		Me.gbxEasyRosterServerSettings.TabIndex = 1
		Me.gbxEasyRosterServerSettings.TabStop = False
		Me.gbxEasyRosterServerSettings.Text = "Server Settings"
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Location = New System.Drawing.Point(187, 106)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(49, 13)
		Me.Label25.TabIndex = 9
		Me.Label25.Text = "seconds"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Location = New System.Drawing.Point(187, 78)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(54, 13)
		Me.Label26.TabIndex = 8
		Me.Label26.Text = "minute(s)"
		'
		'nudEasyRosterSyncTimeOut
		'
		Me.nudEasyRosterSyncTimeOut.Location = New System.Drawing.Point(126, 103)
		Me.nudEasyRosterSyncTimeOut.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudEasyRosterSyncTimeOut.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudEasyRosterSyncTimeOut.Name = "nudEasyRosterSyncTimeOut"
		Me.nudEasyRosterSyncTimeOut.Size = New System.Drawing.Size(55, 22)
		Me.nudEasyRosterSyncTimeOut.TabIndex = 7
		Me.nudEasyRosterSyncTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudEasyRosterSyncTimeOut.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'nudEasyRosterSyncInterval
		'
		Me.nudEasyRosterSyncInterval.Location = New System.Drawing.Point(126, 75)
		Me.nudEasyRosterSyncInterval.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
		Me.nudEasyRosterSyncInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudEasyRosterSyncInterval.Name = "nudEasyRosterSyncInterval"
		Me.nudEasyRosterSyncInterval.Size = New System.Drawing.Size(55, 22)
		Me.nudEasyRosterSyncInterval.TabIndex = 6
		Me.nudEasyRosterSyncInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudEasyRosterSyncInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'cboEasyRosterDBName
		'
		Me.cboEasyRosterDBName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboEasyRosterDBName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboEasyRosterDBName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEasyRosterDBName.FormattingEnabled = True
		Me.cboEasyRosterDBName.Location = New System.Drawing.Point(126, 48)
		Me.cboEasyRosterDBName.Name = "cboEasyRosterDBName"
		Me.cboEasyRosterDBName.Size = New System.Drawing.Size(205, 21)
		Me.cboEasyRosterDBName.TabIndex = 5
		'
		'cboEasyRosterInstanceName
		'
		Me.cboEasyRosterInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboEasyRosterInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboEasyRosterInstanceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEasyRosterInstanceName.FormattingEnabled = True
		Me.cboEasyRosterInstanceName.Location = New System.Drawing.Point(125, 21)
		Me.cboEasyRosterInstanceName.Name = "cboEasyRosterInstanceName"
		Me.cboEasyRosterInstanceName.Size = New System.Drawing.Size(205, 21)
		Me.cboEasyRosterInstanceName.TabIndex = 4
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Location = New System.Drawing.Point(17, 106)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(105, 13)
		Me.Label29.TabIndex = 3
		Me.Label29.Text = "Sync Timeout Time:"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(17, 78)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(74, 13)
		Me.Label30.TabIndex = 2
		Me.Label30.Text = "Sync Interval:"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(17, 51)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(90, 13)
		Me.Label31.TabIndex = 1
		Me.Label31.Text = "Database Name:"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Location = New System.Drawing.Point(17, 24)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(85, 13)
		Me.Label32.TabIndex = 0
		Me.Label32.Text = "Instance Name:"
		'
		'tpgPromtek
		'
		Me.tpgPromtek.Controls.Add(Me.chkPromtekIntegration)
		Me.tpgPromtek.Controls.Add(Me.gbEmailSettings)
		Me.tpgPromtek.Controls.Add(Me.gbPromtekServerSettings)
		Me.tpgPromtek.Location = New System.Drawing.Point(4, 22)
		Me.tpgPromtek.Name = "tpgPromtek"
		Me.tpgPromtek.Size = New System.Drawing.Size(1285, 529)
		Me.tpgPromtek.TabIndex = 8
		Me.tpgPromtek.Text = "Promtek"
		Me.tpgPromtek.UseVisualStyleBackColor = True
		'
		'chkPromtekIntegration
		'
		Me.chkPromtekIntegration.AutoSize = True
		Me.chkPromtekIntegration.Location = New System.Drawing.Point(12, 16)
		Me.chkPromtekIntegration.Name = "chkPromtekIntegration"
		Me.chkPromtekIntegration.Size = New System.Drawing.Size(167, 17)
		Me.chkPromtekIntegration.TabIndex = 0
		Me.chkPromtekIntegration.Text = "Enable Promtek Integration"
		Me.chkPromtekIntegration.UseVisualStyleBackColor = True
		'
		'gbEmailSettings
		'
		Me.gbEmailSettings.Controls.Add(Me.cmdPromtekEmailTest)
		Me.gbEmailSettings.Controls.Add(Me.txtPromtekEmailPassword)
		Me.gbEmailSettings.Controls.Add(Me.lblPromtekEmailPassword)
		Me.gbEmailSettings.Controls.Add(Me.txtPromtekEmailUserId)
		Me.gbEmailSettings.Controls.Add(Me.lblPromtekEmailUserId)
		Me.gbEmailSettings.Controls.Add(Me.chkPromtekMailAuthenticate)
		Me.gbEmailSettings.Controls.Add(Me.txtPromtekEmailFrom)
		Me.gbEmailSettings.Controls.Add(Me.Label37)
		Me.gbEmailSettings.Controls.Add(Me.lblPromtekEmailFrom)
		Me.gbEmailSettings.Controls.Add(Me.txtPromtekEmailServer)
		Me.gbEmailSettings.Controls.Add(Me.Label39)
		Me.gbEmailSettings.Controls.Add(Me.lblPromtekEmailServer)
		Me.gbEmailSettings.Controls.Add(Me.txtPromtekEmailTo)
		Me.gbEmailSettings.Controls.Add(Me.Label33)
		Me.gbEmailSettings.Controls.Add(Me.lblPromtekEmailTo)
		Me.gbEmailSettings.Enabled = False
		Me.gbEmailSettings.Location = New System.Drawing.Point(12, 185)
		Me.gbEmailSettings.Name = "gbEmailSettings"
		Me.gbEmailSettings.Size = New System.Drawing.Size(547, 229)
		Me.gbEmailSettings.TabIndex = 2
		Me.gbEmailSettings.TabStop = False
		Me.gbEmailSettings.Text = "Email Settings"
		'
		'cmdPromtekEmailTest
		'
		Me.cmdPromtekEmailTest.Location = New System.Drawing.Point(433, 192)
		Me.cmdPromtekEmailTest.Name = "cmdPromtekEmailTest"
		Me.cmdPromtekEmailTest.Size = New System.Drawing.Size(102, 23)
		Me.cmdPromtekEmailTest.TabIndex = 4
		Me.cmdPromtekEmailTest.Text = "Test Settings"
		Me.cmdPromtekEmailTest.UseVisualStyleBackColor = True
		'
		'txtPromtekEmailPassword
		'
		Me.txtPromtekEmailPassword.Enabled = False
		Me.txtPromtekEmailPassword.Location = New System.Drawing.Point(172, 194)
		Me.txtPromtekEmailPassword.Name = "txtPromtekEmailPassword"
		Me.txtPromtekEmailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPromtekEmailPassword.Size = New System.Drawing.Size(183, 22)
		Me.txtPromtekEmailPassword.TabIndex = 5
		'
		'lblPromtekEmailPassword
		'
		Me.lblPromtekEmailPassword.AutoSize = True
		Me.lblPromtekEmailPassword.Location = New System.Drawing.Point(97, 197)
		Me.lblPromtekEmailPassword.Name = "lblPromtekEmailPassword"
		Me.lblPromtekEmailPassword.Size = New System.Drawing.Size(59, 13)
		Me.lblPromtekEmailPassword.TabIndex = 13
		Me.lblPromtekEmailPassword.Text = "Password:"
		'
		'txtPromtekEmailUserId
		'
		Me.txtPromtekEmailUserId.Enabled = False
		Me.txtPromtekEmailUserId.Location = New System.Drawing.Point(172, 168)
		Me.txtPromtekEmailUserId.Name = "txtPromtekEmailUserId"
		Me.txtPromtekEmailUserId.Size = New System.Drawing.Size(183, 22)
		Me.txtPromtekEmailUserId.TabIndex = 4
		'
		'lblPromtekEmailUserId
		'
		Me.lblPromtekEmailUserId.AutoSize = True
		Me.lblPromtekEmailUserId.Location = New System.Drawing.Point(97, 171)
		Me.lblPromtekEmailUserId.Name = "lblPromtekEmailUserId"
		Me.lblPromtekEmailUserId.Size = New System.Drawing.Size(33, 13)
		Me.lblPromtekEmailUserId.TabIndex = 12
		Me.lblPromtekEmailUserId.Text = "User:"
		'
		'chkPromtekMailAuthenticate
		'
		Me.chkPromtekMailAuthenticate.AutoSize = True
		Me.chkPromtekMailAuthenticate.Location = New System.Drawing.Point(100, 151)
		Me.chkPromtekMailAuthenticate.Name = "chkPromtekMailAuthenticate"
		Me.chkPromtekMailAuthenticate.Size = New System.Drawing.Size(234, 17)
		Me.chkPromtekMailAuthenticate.TabIndex = 3
		Me.chkPromtekMailAuthenticate.Text = "My SMTP Server Requires Authentication"
		Me.chkPromtekMailAuthenticate.UseVisualStyleBackColor = True
		'
		'txtPromtekEmailFrom
		'
		Me.txtPromtekEmailFrom.Location = New System.Drawing.Point(100, 62)
		Me.txtPromtekEmailFrom.Name = "txtPromtekEmailFrom"
		Me.txtPromtekEmailFrom.Size = New System.Drawing.Size(435, 22)
		Me.txtPromtekEmailFrom.TabIndex = 1
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label37.Location = New System.Drawing.Point(97, 85)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(155, 13)
		Me.Label37.TabIndex = 10
		Me.Label37.Text = "Tip: Enter your email address"
		'
		'lblPromtekEmailFrom
		'
		Me.lblPromtekEmailFrom.AutoSize = True
		Me.lblPromtekEmailFrom.Location = New System.Drawing.Point(20, 65)
		Me.lblPromtekEmailFrom.Name = "lblPromtekEmailFrom"
		Me.lblPromtekEmailFrom.Size = New System.Drawing.Size(66, 13)
		Me.lblPromtekEmailFrom.TabIndex = 7
		Me.lblPromtekEmailFrom.Text = "Email From:"
		'
		'txtPromtekEmailServer
		'
		Me.txtPromtekEmailServer.Location = New System.Drawing.Point(100, 101)
		Me.txtPromtekEmailServer.Name = "txtPromtekEmailServer"
		Me.txtPromtekEmailServer.Size = New System.Drawing.Size(435, 22)
		Me.txtPromtekEmailServer.TabIndex = 2
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label39.Location = New System.Drawing.Point(97, 124)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(186, 13)
		Me.Label39.TabIndex = 11
		Me.Label39.Text = "Tip: Should be: smtp.yourhost.com"
		'
		'lblPromtekEmailServer
		'
		Me.lblPromtekEmailServer.AutoSize = True
		Me.lblPromtekEmailServer.Location = New System.Drawing.Point(20, 104)
		Me.lblPromtekEmailServer.Name = "lblPromtekEmailServer"
		Me.lblPromtekEmailServer.Size = New System.Drawing.Size(72, 13)
		Me.lblPromtekEmailServer.TabIndex = 8
		Me.lblPromtekEmailServer.Text = "SMTP Server:"
		'
		'txtPromtekEmailTo
		'
		Me.txtPromtekEmailTo.Location = New System.Drawing.Point(100, 23)
		Me.txtPromtekEmailTo.Name = "txtPromtekEmailTo"
		Me.txtPromtekEmailTo.Size = New System.Drawing.Size(435, 22)
		Me.txtPromtekEmailTo.TabIndex = 0
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.Label33.Location = New System.Drawing.Point(97, 46)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(265, 13)
		Me.Label33.TabIndex = 9
		Me.Label33.Text = "Tip: Seperate multiple addresses using a comma ','"
		'
		'lblPromtekEmailTo
		'
		Me.lblPromtekEmailTo.AutoSize = True
		Me.lblPromtekEmailTo.Location = New System.Drawing.Point(20, 26)
		Me.lblPromtekEmailTo.Name = "lblPromtekEmailTo"
		Me.lblPromtekEmailTo.Size = New System.Drawing.Size(52, 13)
		Me.lblPromtekEmailTo.TabIndex = 6
		Me.lblPromtekEmailTo.Text = "Email To:"
		'
		'gbPromtekServerSettings
		'
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekSyncTimeOutSec)
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekSyncIntervalMin)
		Me.gbPromtekServerSettings.Controls.Add(Me.nudPromtekSyncTimeOut)
		Me.gbPromtekServerSettings.Controls.Add(Me.nudPromtekSyncInterval)
		Me.gbPromtekServerSettings.Controls.Add(Me.cboPromtekDbName)
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekSyncTimeOut)
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekSyncInterval)
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekDbName)
		Me.gbPromtekServerSettings.Controls.Add(Me.cboPromtekInstanceName)
		Me.gbPromtekServerSettings.Controls.Add(Me.lblPromtekInstanceName)
		Me.gbPromtekServerSettings.Enabled = False
		Me.gbPromtekServerSettings.Location = New System.Drawing.Point(12, 39)
		Me.gbPromtekServerSettings.Name = "gbPromtekServerSettings"
		Me.gbPromtekServerSettings.Size = New System.Drawing.Size(547, 140)
		Me.gbPromtekServerSettings.TabIndex = 1
		Me.gbPromtekServerSettings.TabStop = False
		Me.gbPromtekServerSettings.Text = "Server Settings"
		'
		'lblPromtekSyncTimeOutSec
		'
		Me.lblPromtekSyncTimeOutSec.AutoSize = True
		Me.lblPromtekSyncTimeOutSec.Location = New System.Drawing.Point(187, 106)
		Me.lblPromtekSyncTimeOutSec.Name = "lblPromtekSyncTimeOutSec"
		Me.lblPromtekSyncTimeOutSec.Size = New System.Drawing.Size(49, 13)
		Me.lblPromtekSyncTimeOutSec.TabIndex = 17
		Me.lblPromtekSyncTimeOutSec.Text = "seconds"
		'
		'lblPromtekSyncIntervalMin
		'
		Me.lblPromtekSyncIntervalMin.AutoSize = True
		Me.lblPromtekSyncIntervalMin.Location = New System.Drawing.Point(187, 78)
		Me.lblPromtekSyncIntervalMin.Name = "lblPromtekSyncIntervalMin"
		Me.lblPromtekSyncIntervalMin.Size = New System.Drawing.Size(54, 13)
		Me.lblPromtekSyncIntervalMin.TabIndex = 16
		Me.lblPromtekSyncIntervalMin.Text = "minute(s)"
		'
		'nudPromtekSyncTimeOut
		'
		Me.nudPromtekSyncTimeOut.Location = New System.Drawing.Point(126, 103)
		Me.nudPromtekSyncTimeOut.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudPromtekSyncTimeOut.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudPromtekSyncTimeOut.Name = "nudPromtekSyncTimeOut"
		Me.nudPromtekSyncTimeOut.Size = New System.Drawing.Size(55, 22)
		Me.nudPromtekSyncTimeOut.TabIndex = 3
		Me.nudPromtekSyncTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudPromtekSyncTimeOut.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'nudPromtekSyncInterval
		'
		Me.nudPromtekSyncInterval.Location = New System.Drawing.Point(126, 75)
		Me.nudPromtekSyncInterval.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
		Me.nudPromtekSyncInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudPromtekSyncInterval.Name = "nudPromtekSyncInterval"
		Me.nudPromtekSyncInterval.Size = New System.Drawing.Size(55, 22)
		Me.nudPromtekSyncInterval.TabIndex = 2
		Me.nudPromtekSyncInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudPromtekSyncInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'cboPromtekDbName
		'
		Me.cboPromtekDbName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboPromtekDbName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPromtekDbName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPromtekDbName.FormattingEnabled = True
		Me.cboPromtekDbName.Location = New System.Drawing.Point(126, 48)
		Me.cboPromtekDbName.Name = "cboPromtekDbName"
		Me.cboPromtekDbName.Size = New System.Drawing.Size(205, 21)
		Me.cboPromtekDbName.TabIndex = 1
		'
		'lblPromtekSyncTimeOut
		'
		Me.lblPromtekSyncTimeOut.AutoSize = True
		Me.lblPromtekSyncTimeOut.Location = New System.Drawing.Point(17, 106)
		Me.lblPromtekSyncTimeOut.Name = "lblPromtekSyncTimeOut"
		Me.lblPromtekSyncTimeOut.Size = New System.Drawing.Size(105, 13)
		Me.lblPromtekSyncTimeOut.TabIndex = 12
		Me.lblPromtekSyncTimeOut.Text = "Sync Timeout Time:"
		'
		'lblPromtekSyncInterval
		'
		Me.lblPromtekSyncInterval.AutoSize = True
		Me.lblPromtekSyncInterval.Location = New System.Drawing.Point(17, 78)
		Me.lblPromtekSyncInterval.Name = "lblPromtekSyncInterval"
		Me.lblPromtekSyncInterval.Size = New System.Drawing.Size(74, 13)
		Me.lblPromtekSyncInterval.TabIndex = 11
		Me.lblPromtekSyncInterval.Text = "Sync Interval:"
		'
		'lblPromtekDbName
		'
		Me.lblPromtekDbName.AutoSize = True
		Me.lblPromtekDbName.Location = New System.Drawing.Point(17, 51)
		Me.lblPromtekDbName.Name = "lblPromtekDbName"
		Me.lblPromtekDbName.Size = New System.Drawing.Size(90, 13)
		Me.lblPromtekDbName.TabIndex = 10
		Me.lblPromtekDbName.Text = "Database Name:"
		'
		'cboPromtekInstanceName
		'
		Me.cboPromtekInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboPromtekInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPromtekInstanceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPromtekInstanceName.FormattingEnabled = True
		Me.cboPromtekInstanceName.Location = New System.Drawing.Point(125, 21)
		Me.cboPromtekInstanceName.Name = "cboPromtekInstanceName"
		Me.cboPromtekInstanceName.Size = New System.Drawing.Size(206, 21)
		Me.cboPromtekInstanceName.TabIndex = 0
		'
		'lblPromtekInstanceName
		'
		Me.lblPromtekInstanceName.AutoSize = True
		Me.lblPromtekInstanceName.Location = New System.Drawing.Point(17, 24)
		Me.lblPromtekInstanceName.Name = "lblPromtekInstanceName"
		Me.lblPromtekInstanceName.Size = New System.Drawing.Size(85, 13)
		Me.lblPromtekInstanceName.TabIndex = 5
		Me.lblPromtekInstanceName.Text = "Instance Name:"
		'
		'tpgVRCI
		'
		Me.tpgVRCI.Controls.Add(Me.gpRelatedCompanyServerSettings)
		Me.tpgVRCI.Location = New System.Drawing.Point(4, 22)
		Me.tpgVRCI.Name = "tpgVRCI"
		Me.tpgVRCI.Padding = New System.Windows.Forms.Padding(3)
		Me.tpgVRCI.Size = New System.Drawing.Size(1285, 529)
		Me.tpgVRCI.TabIndex = 9
		Me.tpgVRCI.Text = "Related Company Server Setup"
		Me.tpgVRCI.UseVisualStyleBackColor = True
		'
		'gpRelatedCompanyServerSettings
		'
		Me.gpRelatedCompanyServerSettings.Controls.Add(Me.GroupBox4)
		Me.gpRelatedCompanyServerSettings.Controls.Add(Me.chkRelatedCmpSync)
		Me.gpRelatedCompanyServerSettings.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gpRelatedCompanyServerSettings.Location = New System.Drawing.Point(3, 3)
		Me.gpRelatedCompanyServerSettings.Name = "gpRelatedCompanyServerSettings"
		Me.gpRelatedCompanyServerSettings.Size = New System.Drawing.Size(1279, 523)
		Me.gpRelatedCompanyServerSettings.TabIndex = 0
		Me.gpRelatedCompanyServerSettings.TabStop = False
		Me.gpRelatedCompanyServerSettings.Text = "Server Settings"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.lblSelectedDatabase)
		Me.GroupBox4.Controls.Add(Me.Label35)
		Me.GroupBox4.Controls.Add(Me.Label34)
		Me.GroupBox4.Controls.Add(Me.flxTarget)
		Me.GroupBox4.Controls.Add(Me.gbxECOMSync)
		Me.GroupBox4.Controls.Add(Me.flxDatabases)
		Me.GroupBox4.Controls.Add(Me.lbInstances)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanySyncTimeoutSec)
		Me.GroupBox4.Controls.Add(Me.nudRelatedCompanySyncTimeout)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanySyncTimeout)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanySyncIntervalMin)
		Me.GroupBox4.Controls.Add(Me.nudRelatedCompanySyncInterval)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanySyncInterval)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanyDatabaseName)
		Me.GroupBox4.Controls.Add(Me.lblRelatedCompanyInstanceName)
		Me.GroupBox4.Enabled = False
		Me.GroupBox4.Location = New System.Drawing.Point(6, 49)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(1254, 457)
		Me.GroupBox4.TabIndex = 19
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Related Company Setup"
		'
		'lblSelectedDatabase
		'
		Me.lblSelectedDatabase.AutoSize = True
		Me.lblSelectedDatabase.Location = New System.Drawing.Point(109, 212)
		Me.lblSelectedDatabase.Name = "lblSelectedDatabase"
		Me.lblSelectedDatabase.Size = New System.Drawing.Size(0, 13)
		Me.lblSelectedDatabase.TabIndex = 48
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Location = New System.Drawing.Point(-1, 211)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(100, 13)
		Me.Label35.TabIndex = 47
		Me.Label35.Text = "Current Database:"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.Location = New System.Drawing.Point(3, 237)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(96, 13)
		Me.Label34.TabIndex = 46
		Me.Label34.Text = "Source Database:"
		'
		'flxTarget
		'
		Me.flxTarget.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
		Me.flxTarget.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
		Me.flxTarget.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.flxTarget.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.flxTarget.ColumnInfo = resources.GetString("flxTarget.ColumnInfo")
		Me.flxTarget.ExtendLastCol = True
		Me.flxTarget.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
		Me.flxTarget.Location = New System.Drawing.Point(109, 233)
		Me.flxTarget.Name = "flxTarget"
		Me.flxTarget.Rows.Count = 13
		Me.flxTarget.Rows.DefaultSize = 21
		Me.flxTarget.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.flxTarget.Size = New System.Drawing.Size(1124, 151)
		Me.flxTarget.StyleInfo = resources.GetString("flxTarget.StyleInfo")
		Me.flxTarget.TabIndex = 45
		Me.flxTarget.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'gbxECOMSync
		'
		Me.gbxECOMSync.Controls.Add(Me.chkSyncItemOnHand)
		Me.gbxECOMSync.Controls.Add(Me.chkSyncCustomers)
		Me.gbxECOMSync.Controls.Add(Me.chkSyncItems)
		Me.gbxECOMSync.Enabled = False
		Me.gbxECOMSync.Location = New System.Drawing.Point(537, 72)
		Me.gbxECOMSync.Name = "gbxECOMSync"
		Me.gbxECOMSync.Size = New System.Drawing.Size(188, 88)
		Me.gbxECOMSync.TabIndex = 44
		Me.gbxECOMSync.TabStop = False
		Me.gbxECOMSync.Text = "Synchronize"
		Me.gbxECOMSync.Visible = False
		'
		'chkSyncItemOnHand
		'
		Me.chkSyncItemOnHand.AutoSize = True
		Me.chkSyncItemOnHand.Location = New System.Drawing.Point(13, 37)
		Me.chkSyncItemOnHand.Name = "chkSyncItemOnHand"
		Me.chkSyncItemOnHand.Size = New System.Drawing.Size(158, 17)
		Me.chkSyncItemOnHand.TabIndex = 1
		Me.chkSyncItemOnHand.Text = "Enable Item Onhand Sync"
		Me.chkSyncItemOnHand.UseVisualStyleBackColor = True
		'
		'chkSyncCustomers
		'
		Me.chkSyncCustomers.AutoSize = True
		Me.chkSyncCustomers.Location = New System.Drawing.Point(13, 60)
		Me.chkSyncCustomers.Name = "chkSyncCustomers"
		Me.chkSyncCustomers.Size = New System.Drawing.Size(139, 17)
		Me.chkSyncCustomers.TabIndex = 2
		Me.chkSyncCustomers.Text = "Enable Customer Sync"
		Me.chkSyncCustomers.UseVisualStyleBackColor = True
		'
		'chkSyncItems
		'
		Me.chkSyncItems.AutoSize = True
		Me.chkSyncItems.Location = New System.Drawing.Point(13, 16)
		Me.chkSyncItems.Name = "chkSyncItems"
		Me.chkSyncItems.Size = New System.Drawing.Size(112, 17)
		Me.chkSyncItems.TabIndex = 0
		Me.chkSyncItems.Text = "Enable Item Sync"
		Me.chkSyncItems.UseVisualStyleBackColor = True
		'
		'flxDatabases
		'
		Me.flxDatabases.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
		Me.flxDatabases.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
		Me.flxDatabases.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.flxDatabases.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.flxDatabases.ColumnInfo = resources.GetString("flxDatabases.ColumnInfo")
		Me.flxDatabases.ExtendLastCol = True
		Me.flxDatabases.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
		Me.flxDatabases.Location = New System.Drawing.Point(112, 72)
		Me.flxDatabases.Name = "flxDatabases"
		Me.flxDatabases.Rows.Count = 13
		Me.flxDatabases.Rows.DefaultSize = 21
		Me.flxDatabases.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.flxDatabases.Size = New System.Drawing.Size(285, 133)
		Me.flxDatabases.StyleInfo = resources.GetString("flxDatabases.StyleInfo")
		Me.flxDatabases.TabIndex = 34
		Me.flxDatabases.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'lbInstances
		'
		Me.lbInstances.FormattingEnabled = True
		Me.lbInstances.Location = New System.Drawing.Point(109, 18)
		Me.lbInstances.Name = "lbInstances"
		Me.lbInstances.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lbInstances.Size = New System.Drawing.Size(206, 30)
		Me.lbInstances.TabIndex = 43
		'
		'lblRelatedCompanySyncTimeoutSec
		'
		Me.lblRelatedCompanySyncTimeoutSec.AutoSize = True
		Me.lblRelatedCompanySyncTimeoutSec.Location = New System.Drawing.Point(170, 428)
		Me.lblRelatedCompanySyncTimeoutSec.Name = "lblRelatedCompanySyncTimeoutSec"
		Me.lblRelatedCompanySyncTimeoutSec.Size = New System.Drawing.Size(49, 13)
		Me.lblRelatedCompanySyncTimeoutSec.TabIndex = 42
		Me.lblRelatedCompanySyncTimeoutSec.Text = "seconds"
		'
		'nudRelatedCompanySyncTimeout
		'
		Me.nudRelatedCompanySyncTimeout.Location = New System.Drawing.Point(109, 426)
		Me.nudRelatedCompanySyncTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudRelatedCompanySyncTimeout.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudRelatedCompanySyncTimeout.Name = "nudRelatedCompanySyncTimeout"
		Me.nudRelatedCompanySyncTimeout.Size = New System.Drawing.Size(55, 22)
		Me.nudRelatedCompanySyncTimeout.TabIndex = 41
		Me.nudRelatedCompanySyncTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudRelatedCompanySyncTimeout.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'lblRelatedCompanySyncTimeout
		'
		Me.lblRelatedCompanySyncTimeout.AutoSize = True
		Me.lblRelatedCompanySyncTimeout.Location = New System.Drawing.Point(4, 430)
		Me.lblRelatedCompanySyncTimeout.Name = "lblRelatedCompanySyncTimeout"
		Me.lblRelatedCompanySyncTimeout.Size = New System.Drawing.Size(105, 13)
		Me.lblRelatedCompanySyncTimeout.TabIndex = 40
		Me.lblRelatedCompanySyncTimeout.Text = "Sync Timeout Time:"
		'
		'lblRelatedCompanySyncIntervalMin
		'
		Me.lblRelatedCompanySyncIntervalMin.AutoSize = True
		Me.lblRelatedCompanySyncIntervalMin.Location = New System.Drawing.Point(170, 402)
		Me.lblRelatedCompanySyncIntervalMin.Name = "lblRelatedCompanySyncIntervalMin"
		Me.lblRelatedCompanySyncIntervalMin.Size = New System.Drawing.Size(54, 13)
		Me.lblRelatedCompanySyncIntervalMin.TabIndex = 39
		Me.lblRelatedCompanySyncIntervalMin.Text = "minute(s)"
		'
		'nudRelatedCompanySyncInterval
		'
		Me.nudRelatedCompanySyncInterval.Location = New System.Drawing.Point(109, 398)
		Me.nudRelatedCompanySyncInterval.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
		Me.nudRelatedCompanySyncInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudRelatedCompanySyncInterval.Name = "nudRelatedCompanySyncInterval"
		Me.nudRelatedCompanySyncInterval.Size = New System.Drawing.Size(55, 22)
		Me.nudRelatedCompanySyncInterval.TabIndex = 38
		Me.nudRelatedCompanySyncInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudRelatedCompanySyncInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
		'
		'lblRelatedCompanySyncInterval
		'
		Me.lblRelatedCompanySyncInterval.AutoSize = True
		Me.lblRelatedCompanySyncInterval.Location = New System.Drawing.Point(4, 402)
		Me.lblRelatedCompanySyncInterval.Name = "lblRelatedCompanySyncInterval"
		Me.lblRelatedCompanySyncInterval.Size = New System.Drawing.Size(74, 13)
		Me.lblRelatedCompanySyncInterval.TabIndex = 37
		Me.lblRelatedCompanySyncInterval.Text = "Sync Interval:"
		'
		'lblRelatedCompanyDatabaseName
		'
		Me.lblRelatedCompanyDatabaseName.AutoSize = True
		Me.lblRelatedCompanyDatabaseName.Location = New System.Drawing.Point(3, 75)
		Me.lblRelatedCompanyDatabaseName.Name = "lblRelatedCompanyDatabaseName"
		Me.lblRelatedCompanyDatabaseName.Size = New System.Drawing.Size(93, 13)
		Me.lblRelatedCompanyDatabaseName.TabIndex = 36
		Me.lblRelatedCompanyDatabaseName.Text = "Target Database:"
		'
		'lblRelatedCompanyInstanceName
		'
		Me.lblRelatedCompanyInstanceName.AutoSize = True
		Me.lblRelatedCompanyInstanceName.Location = New System.Drawing.Point(3, 21)
		Me.lblRelatedCompanyInstanceName.Name = "lblRelatedCompanyInstanceName"
		Me.lblRelatedCompanyInstanceName.Size = New System.Drawing.Size(85, 13)
		Me.lblRelatedCompanyInstanceName.TabIndex = 35
		Me.lblRelatedCompanyInstanceName.Text = "Instance Name:"
		'
		'chkRelatedCmpSync
		'
		Me.chkRelatedCmpSync.AutoSize = True
		Me.chkRelatedCmpSync.Location = New System.Drawing.Point(15, 22)
		Me.chkRelatedCmpSync.Name = "chkRelatedCmpSync"
		Me.chkRelatedCmpSync.Size = New System.Drawing.Size(180, 17)
		Me.chkRelatedCmpSync.TabIndex = 18
		Me.chkRelatedCmpSync.Text = "Enable Related Company Sync"
		Me.chkRelatedCmpSync.UseVisualStyleBackColor = True
		'
		'tpgVecta
		'
		Me.tpgVecta.Controls.Add(Me.gbxVectaServerSettings)
		Me.tpgVecta.Location = New System.Drawing.Point(4, 22)
		Me.tpgVecta.Name = "tpgVecta"
		Me.tpgVecta.Padding = New System.Windows.Forms.Padding(3)
		Me.tpgVecta.Size = New System.Drawing.Size(1285, 529)
		Me.tpgVecta.TabIndex = 10
		Me.tpgVecta.Text = "Vecta Sync"
		Me.tpgVecta.UseVisualStyleBackColor = True
		'
		'gbxVectaServerSettings
		'
		Me.gbxVectaServerSettings.Controls.Add(Me.gbxVectaCompanySetup)
		Me.gbxVectaServerSettings.Controls.Add(Me.chkVectaSync)
		Me.gbxVectaServerSettings.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbxVectaServerSettings.Location = New System.Drawing.Point(3, 3)
		Me.gbxVectaServerSettings.Name = "gbxVectaServerSettings"
		Me.gbxVectaServerSettings.Size = New System.Drawing.Size(1279, 523)
		Me.gbxVectaServerSettings.TabIndex = 0
		Me.gbxVectaServerSettings.TabStop = False
		Me.gbxVectaServerSettings.Text = "Server Settings"
		'
		'gbxVectaCompanySetup
		'
		Me.gbxVectaCompanySetup.Controls.Add(Me.cboVectaInstanceName)
		Me.gbxVectaCompanySetup.Controls.Add(Me.gbxVectaSyncFrequency)
		Me.gbxVectaCompanySetup.Controls.Add(Me.flxVectaDatabases)
		Me.gbxVectaCompanySetup.Controls.Add(Me.Label36)
		Me.gbxVectaCompanySetup.Controls.Add(Me.Label38)
		Me.gbxVectaCompanySetup.Enabled = False
		Me.gbxVectaCompanySetup.Location = New System.Drawing.Point(6, 49)
		Me.gbxVectaCompanySetup.Name = "gbxVectaCompanySetup"
		Me.gbxVectaCompanySetup.Size = New System.Drawing.Size(1254, 457)
		Me.gbxVectaCompanySetup.TabIndex = 1
		Me.gbxVectaCompanySetup.TabStop = False
		Me.gbxVectaCompanySetup.Text = "Vecta Company Setup"
		'
		'cboVectaInstanceName
		'
		Me.cboVectaInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboVectaInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboVectaInstanceName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboVectaInstanceName.FormattingEnabled = True
		Me.cboVectaInstanceName.Location = New System.Drawing.Point(119, 21)
		Me.cboVectaInstanceName.Name = "cboVectaInstanceName"
		Me.cboVectaInstanceName.Size = New System.Drawing.Size(205, 21)
		Me.cboVectaInstanceName.TabIndex = 0
		'
		'gbxVectaSyncFrequency
		'
		Me.gbxVectaSyncFrequency.Controls.Add(Me.Label40)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.nudVectaTimeout)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.Label41)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.dtpVectaOnceTime)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.optVectaEvery)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.optVectaOnce)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.Label45)
		Me.gbxVectaSyncFrequency.Controls.Add(Me.nudVectaHours)
		Me.gbxVectaSyncFrequency.Location = New System.Drawing.Point(9, 273)
		Me.gbxVectaSyncFrequency.Name = "gbxVectaSyncFrequency"
		Me.gbxVectaSyncFrequency.Size = New System.Drawing.Size(391, 112)
		Me.gbxVectaSyncFrequency.TabIndex = 4
		Me.gbxVectaSyncFrequency.TabStop = False
		Me.gbxVectaSyncFrequency.Text = "Sync Frequency"
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Location = New System.Drawing.Point(177, 78)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(49, 13)
		Me.Label40.TabIndex = 7
		Me.Label40.Text = "seconds"
		'
		'nudVectaTimeout
		'
		Me.nudVectaTimeout.Location = New System.Drawing.Point(116, 77)
		Me.nudVectaTimeout.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
		Me.nudVectaTimeout.Minimum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.nudVectaTimeout.Name = "nudVectaTimeout"
		Me.nudVectaTimeout.Size = New System.Drawing.Size(55, 22)
		Me.nudVectaTimeout.TabIndex = 4
		Me.nudVectaTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudVectaTimeout.Value = New Decimal(New Integer() {120, 0, 0, 0})
		'
		'Label41
		'
		Me.Label41.AutoSize = True
		Me.Label41.Location = New System.Drawing.Point(13, 78)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(79, 13)
		Me.Label41.TabIndex = 5
		Me.Label41.Text = "Timeout Time:"
		'
		'dtpVectaOnceTime
		'
		Me.dtpVectaOnceTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.dtpVectaOnceTime.Location = New System.Drawing.Point(117, 21)
		Me.dtpVectaOnceTime.Name = "dtpVectaOnceTime"
		Me.dtpVectaOnceTime.ShowUpDown = True
		Me.dtpVectaOnceTime.Size = New System.Drawing.Size(98, 22)
		Me.dtpVectaOnceTime.TabIndex = 1
		Me.dtpVectaOnceTime.Value = New Date(2007, 5, 11, 17, 0, 0, 0)
		'
		'optVectaEvery
		'
		Me.optVectaEvery.AutoSize = True
		Me.optVectaEvery.Location = New System.Drawing.Point(16, 49)
		Me.optVectaEvery.Name = "optVectaEvery"
		Me.optVectaEvery.Size = New System.Drawing.Size(54, 17)
		Me.optVectaEvery.TabIndex = 2
		Me.optVectaEvery.Text = "Every:"
		Me.optVectaEvery.UseVisualStyleBackColor = True
		'
		'optVectaOnce
		'
		Me.optVectaOnce.AutoSize = True
		Me.optVectaOnce.Checked = True
		Me.optVectaOnce.Location = New System.Drawing.Point(16, 23)
		Me.optVectaOnce.Name = "optVectaOnce"
		Me.optVectaOnce.Size = New System.Drawing.Size(96, 17)
		Me.optVectaOnce.TabIndex = 0
		Me.optVectaOnce.TabStop = True
		Me.optVectaOnce.Text = "Once Per Day:"
		Me.optVectaOnce.UseVisualStyleBackColor = True
		'
		'Label45
		'
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(177, 51)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(38, 13)
		Me.Label45.TabIndex = 6
		Me.Label45.Text = "Hours"
		'
		'nudVectaHours
		'
		Me.nudVectaHours.Enabled = False
		Me.nudVectaHours.Location = New System.Drawing.Point(117, 49)
		Me.nudVectaHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
		Me.nudVectaHours.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nudVectaHours.Name = "nudVectaHours"
		Me.nudVectaHours.Size = New System.Drawing.Size(54, 22)
		Me.nudVectaHours.TabIndex = 3
		Me.nudVectaHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nudVectaHours.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
		Me.nudVectaHours.Value = New Decimal(New Integer() {8, 0, 0, 0})
		'
		'flxVectaDatabases
		'
		Me.flxVectaDatabases.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
		Me.flxVectaDatabases.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
		Me.flxVectaDatabases.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.flxVectaDatabases.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.flxVectaDatabases.ColumnInfo = resources.GetString("flxVectaDatabases.ColumnInfo")
		Me.flxVectaDatabases.ExtendLastCol = True
		Me.flxVectaDatabases.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
		Me.flxVectaDatabases.Location = New System.Drawing.Point(119, 54)
		Me.flxVectaDatabases.Name = "flxVectaDatabases"
		Me.flxVectaDatabases.Rows.Count = 13
		Me.flxVectaDatabases.Rows.DefaultSize = 21
		Me.flxVectaDatabases.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.flxVectaDatabases.Size = New System.Drawing.Size(285, 213)
		Me.flxVectaDatabases.StyleInfo = resources.GetString("flxVectaDatabases.StyleInfo")
		Me.flxVectaDatabases.TabIndex = 1
		Me.flxVectaDatabases.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.Location = New System.Drawing.Point(10, 57)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(100, 13)
		Me.Label36.TabIndex = 3
		Me.Label36.Text = "Databases Names:"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.Location = New System.Drawing.Point(10, 24)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(85, 13)
		Me.Label38.TabIndex = 2
		Me.Label38.Text = "Instance Name:"
		'
		'chkVectaSync
		'
		Me.chkVectaSync.AutoSize = True
		Me.chkVectaSync.Location = New System.Drawing.Point(15, 22)
		Me.chkVectaSync.Name = "chkVectaSync"
		Me.chkVectaSync.Size = New System.Drawing.Size(117, 17)
		Me.chkVectaSync.TabIndex = 0
		Me.chkVectaSync.Text = "Enable Vecta Sync"
		Me.chkVectaSync.UseVisualStyleBackColor = True
		'
		'tpgAgree
		'
		Me.tpgAgree.Controls.Add(Me.chkAgree)
		Me.tpgAgree.Controls.Add(Me.Label13)
		Me.tpgAgree.Controls.Add(Me.Label14)
		Me.tpgAgree.Location = New System.Drawing.Point(4, 22)
		Me.tpgAgree.Name = "tpgAgree"
		Me.tpgAgree.Padding = New System.Windows.Forms.Padding(3)
		Me.tpgAgree.Size = New System.Drawing.Size(1285, 529)
		Me.tpgAgree.TabIndex = 3
		Me.tpgAgree.Text = "Service Agreement"
		Me.tpgAgree.UseVisualStyleBackColor = True
		'
		'chkAgree
		'
		Me.chkAgree.Location = New System.Drawing.Point(9, 229)
		Me.chkAgree.Name = "chkAgree"
		Me.chkAgree.Size = New System.Drawing.Size(557, 34)
		Me.chkAgree.TabIndex = 5
		Me.chkAgree.Text = "I agree to all terms and conditions stated herein and wish to use the automated b" & _
		"ackup systems of Zaltetro Accounting."
		Me.chkAgree.UseVisualStyleBackColor = True
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.White
		Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label13.Location = New System.Drawing.Point(9, 37)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(557, 179)
		Me.Label13.TabIndex = 4
		Me.Label13.Text = resources.GetString("Label13.Text")
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(9, 13)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(378, 13)
		Me.Label14.TabIndex = 3
		Me.Label14.Text = "Service Agreement for use of Zaltetro Accounting automated backup systems."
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
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(1162, 575)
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
		'fbdImportPODFolder
		'
		Me.fbdImportPODFolder.Description = "Please select folder to import PODs"
		Me.fbdImportPODFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
		'
		'frmSettings
		'
		Me.AcceptButton = Me.OK_Button
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.CancelButton = Me.Cancel_Button
		Me.ClientSize = New System.Drawing.Size(1317, 616)
		Me.ControlBox = False
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.cboERInstanceName)
		Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSettings"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Obberen Server Settings"
		CType(Me.nudHours, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbxBackupLocation.ResumeLayout(False)
		Me.gbxBackupLocation.PerformLayout()
		Me.gbxBackupFrequency.ResumeLayout(False)
		Me.gbxBackupFrequency.PerformLayout()
		CType(Me.nudRemoveDays, System.ComponentModel.ISupportInitialize).EndInit()
		Me.cboERInstanceName.ResumeLayout(False)
		Me.tpgServer.ResumeLayout(False)
		Me.tpgServer.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.tpgLocal.ResumeLayout(False)
		Me.tpgLocal.PerformLayout()
		Me.gbxBackupFileHandling.ResumeLayout(False)
		Me.gbxBackupFileHandling.PerformLayout()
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
		Me.tpgECommerce.ResumeLayout(False)
		Me.tpgECommerce.PerformLayout()
		Me.gbxEComKey.ResumeLayout(False)
		Me.gbxEComKey.PerformLayout()
		Me.gbxEComServerSettings.ResumeLayout(False)
		Me.gbxEComServerSettings.PerformLayout()
		CType(Me.nudSyncTimeout, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudSyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tpgPOD.ResumeLayout(False)
		Me.gbPODServerSettings.ResumeLayout(False)
		Me.gbPODServerSettings.PerformLayout()
		CType(Me.nudPODSyncTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudPODSyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbImportPOD.ResumeLayout(False)
		Me.gbImportPOD.PerformLayout()
		Me.tpgEasyRoster.ResumeLayout(False)
		Me.tpgEasyRoster.PerformLayout()
		Me.gbxEasyRosterServerSettings.ResumeLayout(False)
		Me.gbxEasyRosterServerSettings.PerformLayout()
		CType(Me.nudEasyRosterSyncTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudEasyRosterSyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tpgPromtek.ResumeLayout(False)
		Me.tpgPromtek.PerformLayout()
		Me.gbEmailSettings.ResumeLayout(False)
		Me.gbEmailSettings.PerformLayout()
		Me.gbPromtekServerSettings.ResumeLayout(False)
		Me.gbPromtekServerSettings.PerformLayout()
		CType(Me.nudPromtekSyncTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudPromtekSyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tpgVRCI.ResumeLayout(False)
		Me.gpRelatedCompanyServerSettings.ResumeLayout(False)
		Me.gpRelatedCompanyServerSettings.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		CType(Me.flxTarget, System.ComponentModel.ISupportInitialize).EndInit()
		Me.gbxECOMSync.ResumeLayout(False)
		Me.gbxECOMSync.PerformLayout()
		CType(Me.flxDatabases, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudRelatedCompanySyncTimeout, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudRelatedCompanySyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tpgVecta.ResumeLayout(False)
		Me.gbxVectaServerSettings.ResumeLayout(False)
		Me.gbxVectaServerSettings.PerformLayout()
		Me.gbxVectaCompanySetup.ResumeLayout(False)
		Me.gbxVectaCompanySetup.PerformLayout()
		Me.gbxVectaSyncFrequency.ResumeLayout(False)
		Me.gbxVectaSyncFrequency.PerformLayout()
		CType(Me.nudVectaTimeout, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nudVectaHours, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.flxVectaDatabases, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tpgAgree.ResumeLayout(False)
		Me.tpgAgree.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
End Namespace
