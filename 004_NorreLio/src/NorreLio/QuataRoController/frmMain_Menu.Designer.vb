Namespace NorreLio.QuataRoController
Partial Class frmMain_Menu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain_Menu))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Klipboard Server", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Klipboard Company", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Microsoft SQL Server Tools", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Restore / Install Sample Company Data", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Settings", 0)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("MySpace Explorer", 6)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Check for Updates", 16)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Online Documentation", 11)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("About", 12)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Run Local Backups Now", 1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Run Remote Backups Now", 7)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Restore Company", 2)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Restore Company As New", 15)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Decrypt Backup File", 5)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Attach Database", 8)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Detach Database", 9)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Change Server Password", 10)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Business", 3)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Enterprise", 4)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Premium", 17)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnALL = New System.Windows.Forms.Button()
        Me.btnOP = New System.Windows.Forms.Button()
        Me.btnCS = New System.Windows.Forms.Button()
        Me.btnDO = New System.Windows.Forms.Button()
        Me.btnEN = New System.Windows.Forms.Button()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.picWarning = New System.Windows.Forms.PictureBox()
        Me.picRunning = New System.Windows.Forms.PictureBox()
        Me.picStopped = New System.Windows.Forms.PictureBox()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblFreeVersion = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.picObberen = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtFocus = New System.Windows.Forms.TextBox()
        Me.ofdDecrypt = New System.Windows.Forms.OpenFileDialog()
        Me.ofdAttachLoc = New System.Windows.Forms.OpenFileDialog()
        Me.ServControl = New System.ServiceProcess.ServiceController()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optStart = New System.Windows.Forms.RadioButton()
        Me.optStop = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lvwMenu = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlBottom.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRunning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStopped, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.picObberen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Configuration.png")
        Me.ImageList1.Images.SetKeyName(1, "Backup.png")
        Me.ImageList1.Images.SetKeyName(2, "Backup_Restore.png")
        Me.ImageList1.Images.SetKeyName(3, "Bank Head Office.png")
        Me.ImageList1.Images.SetKeyName(4, "Bank Regional Office.png")
        Me.ImageList1.Images.SetKeyName(5, "Floppy_Backup_Security.png")
        Me.ImageList1.Images.SetKeyName(6, "External Harddisk Find.png")
        Me.ImageList1.Images.SetKeyName(7, "External Harddisk Progress.png")
        Me.ImageList1.Images.SetKeyName(8, "Data_Connection_Add.png")
        Me.ImageList1.Images.SetKeyName(9, "Data_Connection_Delete.png")
        Me.ImageList1.Images.SetKeyName(10, "PC Workstation Security.png")
        Me.ImageList1.Images.SetKeyName(11, "Symbol Information 2.png")
        Me.ImageList1.Images.SetKeyName(12, "Software Box 2 Blue Help.png")
        Me.ImageList1.Images.SetKeyName(13, "Symbol_Play.png")
        Me.ImageList1.Images.SetKeyName(14, "Symbol_Stop.png")
        Me.ImageList1.Images.SetKeyName(15, "Backup_Download.png")
        Me.ImageList1.Images.SetKeyName(16, "Software Downloads Blue.png")
        Me.ImageList1.Images.SetKeyName(17, "Bank Branch.png")
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.White
        Me.pnlBottom.Controls.Add(Me.btnALL)
        Me.pnlBottom.Controls.Add(Me.btnOP)
        Me.pnlBottom.Controls.Add(Me.btnCS)
        Me.pnlBottom.Controls.Add(Me.btnDO)
        Me.pnlBottom.Controls.Add(Me.btnEN)
        Me.pnlBottom.Controls.Add(Me.PictureBox6)
        Me.pnlBottom.Controls.Add(Me.PictureBox4)
        Me.pnlBottom.Controls.Add(Me.PictureBox5)
        Me.pnlBottom.Controls.Add(Me.picWarning)
        Me.pnlBottom.Controls.Add(Me.picRunning)
        Me.pnlBottom.Controls.Add(Me.picStopped)
        Me.pnlBottom.Controls.Add(Me.lblCopyRight)
        Me.pnlBottom.Controls.Add(Me.lblFreeVersion)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(10, 595)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(957, 49)
        Me.pnlBottom.TabIndex = 3
        '
        'btnALL
        '
        Me.btnALL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnALL.BackColor = System.Drawing.SystemColors.Control
        Me.btnALL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnALL.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnALL.Location = New System.Drawing.Point(517, 6)
        Me.btnALL.Name = "btnALL"
        Me.btnALL.Size = New System.Drawing.Size(50, 36)
        Me.btnALL.TabIndex = 55
        Me.btnALL.Text = "ALL"
        Me.btnALL.UseVisualStyleBackColor = False
        Me.btnALL.Visible = False
        '
        'btnOP
        '
        Me.btnOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOP.BackColor = System.Drawing.SystemColors.Control
        Me.btnOP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOP.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOP.Location = New System.Drawing.Point(741, 6)
        Me.btnOP.Name = "btnOP"
        Me.btnOP.Size = New System.Drawing.Size(50, 36)
        Me.btnOP.TabIndex = 54
        Me.btnOP.Text = "OP"
        Me.btnOP.UseVisualStyleBackColor = False
        Me.btnOP.Visible = False
        '
        'btnCS
        '
        Me.btnCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCS.BackColor = System.Drawing.SystemColors.Control
        Me.btnCS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCS.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCS.Location = New System.Drawing.Point(629, 6)
        Me.btnCS.Name = "btnCS"
        Me.btnCS.Size = New System.Drawing.Size(50, 36)
        Me.btnCS.TabIndex = 53
        Me.btnCS.Text = "CS"
        Me.btnCS.UseVisualStyleBackColor = False
        Me.btnCS.Visible = False
        '
        'btnDO
        '
        Me.btnDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDO.BackColor = System.Drawing.SystemColors.Control
        Me.btnDO.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDO.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDO.Location = New System.Drawing.Point(573, 6)
        Me.btnDO.Name = "btnDO"
        Me.btnDO.Size = New System.Drawing.Size(50, 36)
        Me.btnDO.TabIndex = 52
        Me.btnDO.Text = "DO"
        Me.btnDO.UseVisualStyleBackColor = False
        Me.btnDO.Visible = False
        '
        'btnEN
        '
        Me.btnEN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEN.BackColor = System.Drawing.SystemColors.Control
        Me.btnEN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEN.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEN.Location = New System.Drawing.Point(685, 6)
        Me.btnEN.Name = "btnEN"
        Me.btnEN.Size = New System.Drawing.Size(50, 36)
        Me.btnEN.TabIndex = 51
        Me.btnEN.Text = "EN"
        Me.btnEN.UseVisualStyleBackColor = False
        Me.btnEN.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(797, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(44, 48)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 50
        Me.PictureBox6.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(846, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(61, 48)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 49
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(912, 5)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(42, 43)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 48
        Me.PictureBox5.TabStop = False
        '
        'picWarning
        '
        Me.picWarning.Image = CType(resources.GetObject("picWarning.Image"), System.Drawing.Image)
        Me.picWarning.Location = New System.Drawing.Point(469, 0)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.Size = New System.Drawing.Size(48, 48)
        Me.picWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWarning.TabIndex = 46
        Me.picWarning.TabStop = False
        '
        'picRunning
        '
        Me.picRunning.Image = CType(resources.GetObject("picRunning.Image"), System.Drawing.Image)
        Me.picRunning.Location = New System.Drawing.Point(469, 1)
        Me.picRunning.Name = "picRunning"
        Me.picRunning.Size = New System.Drawing.Size(48, 48)
        Me.picRunning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRunning.TabIndex = 44
        Me.picRunning.TabStop = False
        '
        'picStopped
        '
        Me.picStopped.Image = CType(resources.GetObject("picStopped.Image"), System.Drawing.Image)
        Me.picStopped.Location = New System.Drawing.Point(469, 0)
        Me.picStopped.Name = "picStopped"
        Me.picStopped.Size = New System.Drawing.Size(48, 48)
        Me.picStopped.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStopped.TabIndex = 45
        Me.picStopped.TabStop = False
        '
        'lblCopyRight
        '
        Me.lblCopyRight.AutoSize = True
        Me.lblCopyRight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblCopyRight.Location = New System.Drawing.Point(11, 28)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.Size = New System.Drawing.Size(243, 13)
        Me.lblCopyRight.TabIndex = 1
        Me.lblCopyRight.Text = "Copyright © 2017 NorreLio (Pty) Ltd"
        '
        'lblFreeVersion
        '
        Me.lblFreeVersion.AutoSize = True
        Me.lblFreeVersion.ForeColor = System.Drawing.Color.Maroon
        Me.lblFreeVersion.Location = New System.Drawing.Point(254, 28)
        Me.lblFreeVersion.Name = "lblFreeVersion"
        Me.lblFreeVersion.Size = New System.Drawing.Size(155, 13)
        Me.lblFreeVersion.TabIndex = 2
        Me.lblFreeVersion.Text = "Free Version - Not For Resale"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Gold
        Me.lblStatus.Location = New System.Drawing.Point(5, 192)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(78, 312)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Label1"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.White
        Me.pnlTop.Controls.Add(Me.picObberen)
        Me.pnlTop.Controls.Add(Me.PictureBox2)
        Me.pnlTop.Controls.Add(Me.PictureBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(10, 10)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(957, 64)
        Me.pnlTop.TabIndex = 1
        '
        'picObberen
        '
        Me.picObberen.BackColor = System.Drawing.Color.White
        Me.picObberen.Image = My.Resources.Resources.QuataRo_Header_Banner_535_x_64
        Me.picObberen.Location = New System.Drawing.Point(0, 0)
        Me.picObberen.Name = "picObberen"
        Me.picObberen.Size = New System.Drawing.Size(220, 64)
        Me.picObberen.TabIndex = 43
        Me.picObberen.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.QuataRo_Header_Banner_Right
        Me.PictureBox2.Location = New System.Drawing.Point(891, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(66, 65)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 45
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.QuataRo_Tile_1595_x_65
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(957, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(173, 95)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(107, 22)
        Me.txtFocus.TabIndex = 0
        Me.txtFocus.Text = "Powered by NorreLio Pty Ltd® - ©2010 (www.norrelio.example)"
        '
        'ofdDecrypt
        '
        Me.ofdDecrypt.DefaultExt = "enc"
        Me.ofdDecrypt.Filter = "Encrypted Backup Files|*.enc"
        Me.ofdDecrypt.Title = "Select Backup to Decrypt..."
        '
        'ofdAttachLoc
        '
        Me.ofdAttachLoc.DefaultExt = "mdf"
        Me.ofdAttachLoc.Filter = "SQL Databases|*.mdf"
        Me.ofdAttachLoc.Title = "Select database to attach..."
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(10, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(108, 521)
        Me.Panel1.TabIndex = 62
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.optStart)
        Me.GroupBox1.Controls.Add(Me.optStop)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(93, 509)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Server Service"
        '
        'optStart
        '
        Me.optStart.Appearance = System.Windows.Forms.Appearance.Button
        Me.optStart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optStart.ImageIndex = 13
        Me.optStart.ImageList = Me.ImageList1
        Me.optStart.Location = New System.Drawing.Point(8, 114)
        Me.optStart.Name = "optStart"
        Me.optStart.Size = New System.Drawing.Size(75, 75)
        Me.optStart.TabIndex = 1
        Me.optStart.TabStop = True
        Me.optStart.Text = "Start"
        Me.optStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optStart.UseVisualStyleBackColor = True
        '
        'optStop
        '
        Me.optStop.Appearance = System.Windows.Forms.Appearance.Button
        Me.optStop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optStop.ImageIndex = 14
        Me.optStop.ImageList = Me.ImageList1
        Me.optStop.Location = New System.Drawing.Point(8, 19)
        Me.optStop.Name = "optStop"
        Me.optStop.Size = New System.Drawing.Size(75, 75)
        Me.optStop.TabIndex = 0
        Me.optStop.TabStop = True
        Me.optStop.Text = "Stop"
        Me.optStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optStop.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(118, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.Panel2.Size = New System.Drawing.Size(849, 521)
        Me.Panel2.TabIndex = 63
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lvwMenu)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(839, 501)
        Me.Panel3.TabIndex = 0
        '
        'lvwMenu
        '
        Me.lvwMenu.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvwMenu.BackColor = System.Drawing.Color.White
        Me.lvwMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwMenu.Dock = System.Windows.Forms.DockStyle.Fill
        ListViewGroup1.Header = "Klipboard Server"
        ListViewGroup1.Name = "lvgServer"
        ListViewGroup2.Header = "Klipboard Company"
        ListViewGroup2.Name = "lvgCompany"
        ListViewGroup3.Header = "Microsoft SQL Server Tools"
        ListViewGroup3.Name = "lvgSQL"
        ListViewGroup4.Header = "Restore / Install Sample Company Data"
        ListViewGroup4.Name = "lvgSample"
        Me.lvwMenu.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4})
        ListViewItem1.Group = ListViewGroup1
        ListViewItem1.Tag = "Settings"
        ListViewItem2.Group = ListViewGroup1
        ListViewItem2.Tag = "MySpaceExplorer"
        ListViewItem3.Group = ListViewGroup1
        ListViewItem3.Tag = "Check4Updates"
        ListViewItem4.Group = ListViewGroup1
        ListViewItem4.Tag = "OnlineDocumentation"
        ListViewItem5.Group = ListViewGroup1
        ListViewItem5.Tag = "About"
        ListViewItem6.Group = ListViewGroup2
        ListViewItem6.Tag = "RunLocalBackupsNow"
        ListViewItem7.Group = ListViewGroup2
        ListViewItem7.Tag = "RunRemoteBackupsNow"
        ListViewItem8.Group = ListViewGroup2
        ListViewItem8.Tag = "RestoreCompany"
        ListViewItem9.Group = ListViewGroup2
        ListViewItem9.Tag = "RestoreCompanyAsNew"
        ListViewItem10.Group = ListViewGroup2
        ListViewItem10.Tag = "DecryptBackupFile"
        ListViewItem11.Group = ListViewGroup3
        ListViewItem11.Tag = "AttachDatabase"
        ListViewItem12.Group = ListViewGroup3
        ListViewItem12.Tag = "DetachDatabase"
        ListViewItem13.Group = ListViewGroup3
        ListViewItem13.Tag = "ChangeServerPassword"
        ListViewItem14.Group = ListViewGroup4
        ListViewItem14.Tag = "Business"
        ListViewItem15.Group = ListViewGroup4
        ListViewItem15.Tag = "Enterprise"
        ListViewItem16.Group = ListViewGroup4
        ListViewItem16.Tag = "Premium"
        Me.lvwMenu.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16})
        Me.lvwMenu.LargeImageList = Me.ImageList1
        Me.lvwMenu.Location = New System.Drawing.Point(0, 38)
        Me.lvwMenu.MultiSelect = False
        Me.lvwMenu.Name = "lvwMenu"
        Me.lvwMenu.Size = New System.Drawing.Size(839, 463)
        Me.lvwMenu.TabIndex = 1
        Me.lvwMenu.UseCompatibleStateImageBehavior = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(839, 38)
        Me.Panel4.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label1.Location = New System.Drawing.Point(1, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(277, 32)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Server Control Panel"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(977, 654)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(750, 580)
        Me.Name = "frmMain_Menu"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "###"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRunning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStopped, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.picObberen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents lblFreeVersion As System.Windows.Forms.Label

End Class
End Namespace
