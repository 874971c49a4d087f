Partial Public Class DaldaDor
    Inherits System.Windows.Forms.Form

#Region "Initialize Form Components"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DaldaDor))
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grupInfo = New MyGroupBox
        Me.picInfo = New System.Windows.Forms.PictureBox
        Me.lvSettings = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.col2 = New System.Windows.Forms.ColumnHeader
        Me.groupStep3 = New MyGroupBox
        Me.comboAdapters = New System.Windows.Forms.ComboBox
        Me.groupStep2 = New MyGroupBox
        Me.picOptimization = New System.Windows.Forms.PictureBox
        Me.rbOpt5 = New System.Windows.Forms.RadioButton
        Me.rbOpt4 = New System.Windows.Forms.RadioButton
        Me.rbOpt3 = New System.Windows.Forms.RadioButton
        Me.rbOpt2 = New System.Windows.Forms.RadioButton
        Me.rbOpt1 = New System.Windows.Forms.RadioButton
        Me.rbOptAuto = New System.Windows.Forms.RadioButton
        Me.groupStep1 = New MyGroupBox
        Me.picConnType = New System.Windows.Forms.PictureBox
        Me.cbBandwidth = New System.Windows.Forms.ComboBox
        Me.ckPPPoE = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ckBandwidth = New System.Windows.Forms.CheckBox
        Me.cbConnection = New System.Windows.Forms.ComboBox
        Me.lnkLock = New System.Windows.Forms.LinkLabel
        Me.lnkWizard = New System.Windows.Forms.LinkLabel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.groupPicConnection = New System.Windows.Forms.GroupBox
        Me.picConnection = New System.Windows.Forms.PictureBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtSessionKeepAlive = New System.Windows.Forms.TextBox
        Me.rbSKACustom = New System.Windows.Forms.RadioButton
        Me.rbSKADefault = New System.Windows.Forms.RadioButton
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.numMaxDupAck = New System.Windows.Forms.NumericUpDown
        Me.ckSACK = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.ckTCP1323Timestamps = New System.Windows.Forms.CheckBox
        Me.ckTCP1323WS = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ckBHD = New System.Windows.Forms.CheckBox
        Me.ckAD = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMSS = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtTTL = New System.Windows.Forms.TextBox
        Me.rbTTLCustom = New System.Windows.Forms.RadioButton
        Me.rbTTL3 = New System.Windows.Forms.RadioButton
        Me.rbTTL2 = New System.Windows.Forms.RadioButton
        Me.rbTTL1 = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtKeepAliveTime = New System.Windows.Forms.TextBox
        Me.rbKATCustom = New System.Windows.Forms.RadioButton
        Me.rbKATDefault = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtRWIN = New System.Windows.Forms.TextBox
        Me.cbRWINVal = New System.Windows.Forms.ComboBox
        Me.rbRWINVal = New System.Windows.Forms.RadioButton
        Me.rbRWINCustom = New System.Windows.Forms.RadioButton
        Me.rbRWINDefault = New System.Windows.Forms.RadioButton
        Me.btRWINTool = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbMTUVal = New System.Windows.Forms.ComboBox
        Me.txtMTU = New System.Windows.Forms.TextBox
        Me.rbMTUVal = New System.Windows.Forms.RadioButton
        Me.rbMTUCustom = New System.Windows.Forms.RadioButton
        Me.rbMTUAuto = New System.Windows.Forms.RadioButton
        Me.btnFindMTU = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ckEdit = New System.Windows.Forms.CheckBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.txtBcastCT = New System.Windows.Forms.TextBox
        Me.txtBcastQT = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtBcastNQC = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.txtNetFailureCacheTime = New System.Windows.Forms.TextBox
        Me.txtNegativeSOACacheTime = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtMaxNegativeCacheTtl = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.ckDisableUserTOSSetting = New System.Windows.Forms.CheckBox
        Me.txtNonBestEffortLimit = New System.Windows.Forms.TextBox
        Me.txtDefaultTOSVal = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.txtPriorityN = New System.Windows.Forms.TextBox
        Me.txtPriorityH = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPriorityD = New System.Windows.Forms.TextBox
        Me.txtPriorityL = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtMCPS = New System.Windows.Forms.TextBox
        Me.txtMCPS10 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.lbLANBuffer = New System.Windows.Forms.Label
        Me.txtSizReqBuf = New System.Windows.Forms.TextBox
        Me.ckLANBrowseSpeed = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbWizRWIN = New System.Windows.Forms.Label
        Me.lbWizFindMTU = New System.Windows.Forms.Label
        Me.lbWizardDaldaDor = New System.Windows.Forms.Label
        Me.btWizRWIN = New System.Windows.Forms.Button
        Me.btWizAnalyze = New System.Windows.Forms.Button
        Me.btWizFindMTU = New System.Windows.Forms.Button
        Me.btWizardDaldaDor = New System.Windows.Forms.Button
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCurrentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadCurrentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.RestoreWindowsDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RestoreOriginalSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DaldaDorWizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindBestMTUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VewCurrentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AudioEfectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RunWizardAtStartupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.PurchaseActivationKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateFullVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutDaldaDorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.statusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbCopyright = New System.Windows.Forms.ToolStripStatusLabel
        Me.Tip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.ScGraphDemo1 = New scGraph
        Me.ScGraphDemo2 = New scGraph
        Me.btAnalyze = New sclib.GlassButton
        Me.btOptimize = New sclib.GlassButton
        Me.btApplyChanges = New sclib.GlassButton
        Me.btExit = New sclib.GlassButton
        Me.lbInfo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnkEnterKey = New System.Windows.Forms.LinkLabel
        Me.MyGroupBoxDemo = New MyGroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.MyPanelInfo = New MyPanel
        Me.BoxActivation = New MyGroupBox
        Me.lnkPurchaseKey = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btActivationExit = New MyButton
        Me.lnkGetDemoKey = New System.Windows.Forms.LinkLabel
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.btActivationOK = New sclib.GlassButton
        Me.picture = New System.Windows.Forms.PictureBox
        Me.picTopLogo = New System.Windows.Forms.PictureBox
        Me.lnkUnlock = New System.Windows.Forms.LinkLabel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btStartWizard = New MyButton
        Me.picCorner = New System.Windows.Forms.PictureBox
        Me.demoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.activTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pBar = New scProgressBar
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grupInfo.SuspendLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupStep3.SuspendLayout()
        Me.groupStep2.SuspendLayout()
        CType(Me.picOptimization, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupStep1.SuspendLayout()
        CType(Me.picConnType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.groupPicConnection.SuspendLayout()
        CType(Me.picConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.numMaxDupAck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MyGroupBoxDemo.SuspendLayout()
        Me.BoxActivation.SuspendLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTopLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.picCorner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TabControl
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(113, 22)
        Me.TabControl.Location = New System.Drawing.Point(2, 104)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(484, 285)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 7
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.grupInfo)
        Me.TabPage1.Controls.Add(Me.groupStep3)
        Me.TabPage1.Controls.Add(Me.groupStep2)
        Me.TabPage1.Controls.Add(Me.groupStep1)
        Me.TabPage1.Controls.Add(Me.lnkLock)
        Me.TabPage1.Controls.Add(Me.lnkWizard)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(476, 255)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Quick Optimizer"
        Me.TabPage1.UseVisualStyleBackColor = True
        'grupInfo
        Me.grupInfo.BorderColor = System.Drawing.Color.CornflowerBlue
        Me.grupInfo.Controls.Add(Me.picInfo)
        Me.grupInfo.Controls.Add(Me.lvSettings)
        Me.grupInfo.FillColor = System.Drawing.Color.White
        Me.grupInfo.FillColor2 = System.Drawing.Color.RoyalBlue
        Me.grupInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupInfo.ForeColor = System.Drawing.Color.Navy
        Me.grupInfo.Location = New System.Drawing.Point(223, 65)
        Me.grupInfo.Name = "grupInfo"
        Me.grupInfo.ShadowColor = System.Drawing.Color.White
        Me.grupInfo.Size = New System.Drawing.Size(251, 188)
        Me.grupInfo.TabIndex = 4
        Me.grupInfo.TabStop = False
        Me.grupInfo.Text = "Information"
        Me.grupInfo.TitleHeight = 40
        'picInfo
        Me.picInfo.Image = My.Resources.Resources.info_32
        Me.picInfo.Location = New System.Drawing.Point(16, 55)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(31, 32)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInfo.TabIndex = 34
        Me.picInfo.TabStop = False
        Me.picInfo.Visible = False
        'lvSettings
        Me.lvSettings.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lvSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSettings.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2})
        Me.lvSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSettings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvSettings.FullRowSelect = True
        Me.lvSettings.GridLines = True
        Me.lvSettings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvSettings.Location = New System.Drawing.Point(3, 28)
        Me.lvSettings.MultiSelect = False
        Me.lvSettings.Name = "lvSettings"
        Me.lvSettings.Size = New System.Drawing.Size(240, 157)
        Me.lvSettings.TabIndex = 32
        Me.lvSettings.TabStop = False
        Me.lvSettings.UseCompatibleStateImageBehavior = False
        Me.lvSettings.View = System.Windows.Forms.View.Details
        'col1
        Me.col1.Text = "Property"
        Me.col1.Width = 144
        'col2
        Me.col2.Text = "Current Value"
        Me.col2.Width = 79
        'groupStep3
        Me.groupStep3.BorderColor = System.Drawing.Color.RoyalBlue
        Me.groupStep3.Controls.Add(Me.comboAdapters)
        Me.groupStep3.FillColor = System.Drawing.Color.CornflowerBlue
        Me.groupStep3.FillColor2 = System.Drawing.Color.Black
        Me.groupStep3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupStep3.ForeColor = System.Drawing.Color.White
        Me.groupStep3.Location = New System.Drawing.Point(223, 6)
        Me.groupStep3.Name = "groupStep3"
        Me.groupStep3.ShadowColor = System.Drawing.Color.Black
        Me.groupStep3.Size = New System.Drawing.Size(251, 54)
        Me.groupStep3.TabIndex = 3
        Me.groupStep3.TabStop = False
        Me.groupStep3.Text = "Step 3: Select Network Adapter To Optimize"
        Me.groupStep3.TitleHeight = 40
        'comboAdapters
        Me.comboAdapters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAdapters.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboAdapters.ForeColor = System.Drawing.Color.Navy
        Me.comboAdapters.Location = New System.Drawing.Point(5, 27)
        Me.comboAdapters.Name = "comboAdapters"
        Me.comboAdapters.Size = New System.Drawing.Size(242, 21)
        Me.comboAdapters.TabIndex = 6
        'groupStep2
        Me.groupStep2.BorderColor = System.Drawing.Color.RoyalBlue
        Me.groupStep2.Controls.Add(Me.picOptimization)
        Me.groupStep2.Controls.Add(Me.rbOpt5)
        Me.groupStep2.Controls.Add(Me.rbOpt4)
        Me.groupStep2.Controls.Add(Me.rbOpt3)
        Me.groupStep2.Controls.Add(Me.rbOpt2)
        Me.groupStep2.Controls.Add(Me.rbOpt1)
        Me.groupStep2.Controls.Add(Me.rbOptAuto)
        Me.groupStep2.FillColor = System.Drawing.Color.CornflowerBlue
        Me.groupStep2.FillColor2 = System.Drawing.Color.Black
        Me.groupStep2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupStep2.ForeColor = System.Drawing.Color.White
        Me.groupStep2.Location = New System.Drawing.Point(4, 115)
        Me.groupStep2.Name = "groupStep2"
        Me.groupStep2.ShadowColor = System.Drawing.Color.Black
        Me.groupStep2.Size = New System.Drawing.Size(213, 138)
        Me.groupStep2.TabIndex = 2
        Me.groupStep2.TabStop = False
        Me.groupStep2.Text = "Step 2: Choose Optimization Mode"
        Me.groupStep2.TitleHeight = 40
        'picOptimization
        Me.picOptimization.Image = My.Resources.Resources.optimize48tools
        Me.picOptimization.Location = New System.Drawing.Point(5, 30)
        Me.picOptimization.Name = "picOptimization"
        Me.picOptimization.Size = New System.Drawing.Size(48, 48)
        Me.picOptimization.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOptimization.TabIndex = 34
        Me.picOptimization.TabStop = False
        'rbOpt5
        Me.rbOpt5.AutoSize = True
        Me.rbOpt5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOpt5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt5.Location = New System.Drawing.Point(75, 118)
        Me.rbOpt5.Name = "rbOpt5"
        Me.rbOpt5.Size = New System.Drawing.Size(121, 17)
        Me.rbOpt5.TabIndex = 22
        Me.rbOpt5.Text = "Optimization Mode 5"
        Me.rbOpt5.UseVisualStyleBackColor = True
        'rbOpt4
        Me.rbOpt4.AutoSize = True
        Me.rbOpt4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOpt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt4.Location = New System.Drawing.Point(75, 100)
        Me.rbOpt4.Name = "rbOpt4"
        Me.rbOpt4.Size = New System.Drawing.Size(121, 17)
        Me.rbOpt4.TabIndex = 22
        Me.rbOpt4.Text = "Optimization Mode 4"
        Me.rbOpt4.UseVisualStyleBackColor = True
        'rbOpt3
        Me.rbOpt3.AutoSize = True
        Me.rbOpt3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOpt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt3.Location = New System.Drawing.Point(75, 82)
        Me.rbOpt3.Name = "rbOpt3"
        Me.rbOpt3.Size = New System.Drawing.Size(121, 17)
        Me.rbOpt3.TabIndex = 22
        Me.rbOpt3.Text = "Optimization Mode 3"
        Me.rbOpt3.UseVisualStyleBackColor = True
        'rbOpt2
        Me.rbOpt2.AutoSize = True
        Me.rbOpt2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOpt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt2.Location = New System.Drawing.Point(75, 64)
        Me.rbOpt2.Name = "rbOpt2"
        Me.rbOpt2.Size = New System.Drawing.Size(121, 17)
        Me.rbOpt2.TabIndex = 22
        Me.rbOpt2.Text = "Optimization Mode 2"
        Me.rbOpt2.UseVisualStyleBackColor = True
        'rbOpt1
        Me.rbOpt1.AutoSize = True
        Me.rbOpt1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOpt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOpt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOpt1.Location = New System.Drawing.Point(75, 46)
        Me.rbOpt1.Name = "rbOpt1"
        Me.rbOpt1.Size = New System.Drawing.Size(121, 17)
        Me.rbOpt1.TabIndex = 22
        Me.rbOpt1.Text = "Optimization Mode 1"
        Me.rbOpt1.UseVisualStyleBackColor = True
        'rbOptAuto
        Me.rbOptAuto.AutoSize = True
        Me.rbOptAuto.Checked = True
        Me.rbOptAuto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbOptAuto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOptAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOptAuto.Location = New System.Drawing.Point(75, 28)
        Me.rbOptAuto.Name = "rbOptAuto"
        Me.rbOptAuto.Size = New System.Drawing.Size(72, 17)
        Me.rbOptAuto.TabIndex = 5
        Me.rbOptAuto.TabStop = True
        Me.rbOptAuto.Text = "Automatic"
        Me.rbOptAuto.UseVisualStyleBackColor = True
        'groupStep1
        Me.groupStep1.BorderColor = System.Drawing.Color.RoyalBlue
        Me.groupStep1.Controls.Add(Me.picConnType)
        Me.groupStep1.Controls.Add(Me.cbBandwidth)
        Me.groupStep1.Controls.Add(Me.ckPPPoE)
        Me.groupStep1.Controls.Add(Me.Label4)
        Me.groupStep1.Controls.Add(Me.ckBandwidth)
        Me.groupStep1.Controls.Add(Me.cbConnection)
        Me.groupStep1.FillColor = System.Drawing.Color.CornflowerBlue
        Me.groupStep1.FillColor2 = System.Drawing.Color.Black
        Me.groupStep1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupStep1.ForeColor = System.Drawing.Color.White
        Me.groupStep1.Location = New System.Drawing.Point(4, 6)
        Me.groupStep1.Name = "groupStep1"
        Me.groupStep1.ShadowColor = System.Drawing.Color.Black
        Me.groupStep1.Size = New System.Drawing.Size(213, 104)
        Me.groupStep1.TabIndex = 1
        Me.groupStep1.TabStop = False
        Me.groupStep1.Text = "Step 1: Select Connection Type"
        Me.groupStep1.TitleHeight = 40
        'picConnType
        Me.picConnType.Image = My.Resources.Resources.conn_modem_shadow
        Me.picConnType.Location = New System.Drawing.Point(5, 26)
        Me.picConnType.Name = "picConnType"
        Me.picConnType.Size = New System.Drawing.Size(48, 48)
        Me.picConnType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConnType.TabIndex = 33
        Me.picConnType.TabStop = False
        'cbBandwidth
        Me.cbBandwidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBandwidth.Enabled = False
        Me.cbBandwidth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBandwidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbBandwidth.FormattingEnabled = True
        Me.cbBandwidth.Items.AddRange(New Object() {"56", "256", "768", "1024", "1500", "10000", "50000", "100000"})
        Me.cbBandwidth.Location = New System.Drawing.Point(75, 80)
        Me.cbBandwidth.Name = "cbBandwidth"
        Me.cbBandwidth.Size = New System.Drawing.Size(69, 21)
        Me.cbBandwidth.TabIndex = 4
        'ckPPPoE
        Me.ckPPPoE.AutoSize = True
        Me.ckPPPoE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ckPPPoE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckPPPoE.Location = New System.Drawing.Point(56, 49)
        Me.ckPPPoE.Name = "ckPPPoE"
        Me.ckPPPoE.Size = New System.Drawing.Size(111, 17)
        Me.ckPPPoE.TabIndex = 2
        Me.ckPPPoE.Text = "PPPoE Connection"
        Me.ckPPPoE.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(147, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Kbps"
        'ckBandwidth
        Me.ckBandwidth.AutoSize = True
        Me.ckBandwidth.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ckBandwidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckBandwidth.Location = New System.Drawing.Point(56, 64)
        Me.ckBandwidth.Name = "ckBandwidth"
        Me.ckBandwidth.Size = New System.Drawing.Size(123, 17)
        Me.ckBandwidth.TabIndex = 3
        Me.ckBandwidth.Text = "Bandwidth (optional)"
        Me.ckBandwidth.UseVisualStyleBackColor = True
        'cbConnection
        Me.cbConnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConnection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbConnection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbConnection.FormattingEnabled = True
        Me.cbConnection.Items.AddRange(New Object() {"Dial-Up Modem / ISDN", "LAN / Cable / xDSL / LTE", "High-speed LAN / T1"})
        Me.cbConnection.Location = New System.Drawing.Point(56, 27)
        Me.cbConnection.Name = "cbConnection"
        Me.cbConnection.Size = New System.Drawing.Size(151, 21)
        Me.cbConnection.TabIndex = 1
        'lnkLock
        Me.lnkLock.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkLock.AutoSize = True
        Me.lnkLock.BackColor = System.Drawing.Color.Transparent
        Me.lnkLock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLock.LinkColor = System.Drawing.Color.White
        Me.lnkLock.Location = New System.Drawing.Point(380, 117)
        Me.lnkLock.Name = "lnkLock"
        Me.lnkLock.Size = New System.Drawing.Size(71, 13)
        Me.lnkLock.TabIndex = 101
        Me.lnkLock.TabStop = True
        Me.lnkLock.Text = "Lock Program"
        Me.lnkLock.Visible = False
        'lnkWizard
        Me.lnkWizard.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkWizard.AutoSize = True
        Me.lnkWizard.BackColor = System.Drawing.Color.Transparent
        Me.lnkWizard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWizard.LinkColor = System.Drawing.Color.White
        Me.lnkWizard.Location = New System.Drawing.Point(380, 97)
        Me.lnkWizard.Name = "lnkWizard"
        Me.lnkWizard.Size = New System.Drawing.Size(87, 13)
        Me.lnkWizard.TabIndex = 104
        Me.lnkWizard.TabStop = True
        Me.lnkWizard.Text = "Use Easy Wizard"
        Me.lnkWizard.Visible = False
        'TabPage2
        Me.TabPage2.Controls.Add(Me.groupPicConnection)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(476, 255)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Network Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        'groupPicConnection
        Me.groupPicConnection.Controls.Add(Me.picConnection)
        Me.groupPicConnection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupPicConnection.ForeColor = System.Drawing.Color.Navy
        Me.groupPicConnection.Location = New System.Drawing.Point(396, 6)
        Me.groupPicConnection.Name = "groupPicConnection"
        Me.groupPicConnection.Size = New System.Drawing.Size(79, 91)
        Me.groupPicConnection.TabIndex = 8
        Me.groupPicConnection.TabStop = False
        Me.groupPicConnection.Text = "Dial-Up"
        'picConnection
        Me.picConnection.BackColor = System.Drawing.SystemColors.Control
        Me.picConnection.Image = CType(resources.GetObject("picConnection.Image"), System.Drawing.Image)
        Me.picConnection.Location = New System.Drawing.Point(5, 14)
        Me.picConnection.Name = "picConnection"
        Me.picConnection.Size = New System.Drawing.Size(70, 71)
        Me.picConnection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picConnection.TabIndex = 9
        Me.picConnection.TabStop = False
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.txtSessionKeepAlive)
        Me.GroupBox12.Controls.Add(Me.rbSKACustom)
        Me.GroupBox12.Controls.Add(Me.rbSKADefault)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox12.Location = New System.Drawing.Point(239, 211)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(237, 44)
        Me.GroupBox12.TabIndex = 9
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Session Keep Alive (miliseconds)"
        'txtSessionKeepAlive
        Me.txtSessionKeepAlive.Enabled = False
        Me.txtSessionKeepAlive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSessionKeepAlive.Location = New System.Drawing.Point(160, 16)
        Me.txtSessionKeepAlive.MaxLength = 10
        Me.txtSessionKeepAlive.Name = "txtSessionKeepAlive"
        Me.txtSessionKeepAlive.Size = New System.Drawing.Size(69, 21)
        Me.txtSessionKeepAlive.TabIndex = 1
        Me.txtSessionKeepAlive.Text = "3600000"
        Me.txtSessionKeepAlive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'rbSKACustom
        Me.rbSKACustom.AutoSize = True
        Me.rbSKACustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSKACustom.Location = New System.Drawing.Point(94, 18)
        Me.rbSKACustom.Name = "rbSKACustom"
        Me.rbSKACustom.Size = New System.Drawing.Size(61, 17)
        Me.rbSKACustom.TabIndex = 0
        Me.rbSKACustom.Text = "Custom"
        Me.rbSKACustom.UseVisualStyleBackColor = True
        'rbSKADefault
        Me.rbSKADefault.AutoSize = True
        Me.rbSKADefault.Checked = True
        Me.rbSKADefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSKADefault.Location = New System.Drawing.Point(29, 18)
        Me.rbSKADefault.Name = "rbSKADefault"
        Me.rbSKADefault.Size = New System.Drawing.Size(60, 17)
        Me.rbSKADefault.TabIndex = 0
        Me.rbSKADefault.TabStop = True
        Me.rbSKADefault.Text = "Default"
        Me.rbSKADefault.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.numMaxDupAck)
        Me.GroupBox10.Controls.Add(Me.ckSACK)
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox10.Location = New System.Drawing.Point(168, 151)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(169, 56)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Acknowledgements"
        'numMaxDupAck
        Me.numMaxDupAck.Location = New System.Drawing.Point(129, 33)
        Me.numMaxDupAck.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numMaxDupAck.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaxDupAck.Name = "numMaxDupAck"
        Me.numMaxDupAck.Size = New System.Drawing.Size(36, 21)
        Me.numMaxDupAck.TabIndex = 2
        Me.numMaxDupAck.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'ckSACK
        Me.ckSACK.AutoSize = True
        Me.ckSACK.Checked = True
        Me.ckSACK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckSACK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckSACK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckSACK.Location = New System.Drawing.Point(8, 17)
        Me.ckSACK.Name = "ckSACK"
        Me.ckSACK.Size = New System.Drawing.Size(129, 17)
        Me.ckSACK.TabIndex = 1
        Me.ckSACK.Text = "Enable Selective ACKs"
        Me.ckSACK.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(22, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Max Duplicate ACKs"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.ckTCP1323Timestamps)
        Me.GroupBox9.Controls.Add(Me.ckTCP1323WS)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox9.Location = New System.Drawing.Point(343, 151)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(132, 56)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "TCP 1323 Options"
        'ckTCP1323Timestamps
        Me.ckTCP1323Timestamps.AutoSize = True
        Me.ckTCP1323Timestamps.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckTCP1323Timestamps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckTCP1323Timestamps.Location = New System.Drawing.Point(8, 35)
        Me.ckTCP1323Timestamps.Name = "ckTCP1323Timestamps"
        Me.ckTCP1323Timestamps.Size = New System.Drawing.Size(79, 17)
        Me.ckTCP1323Timestamps.TabIndex = 2
        Me.ckTCP1323Timestamps.Text = "Timestamps"
        Me.ckTCP1323Timestamps.UseVisualStyleBackColor = True
        'ckTCP1323WS
        Me.ckTCP1323WS.AutoSize = True
        Me.ckTCP1323WS.Checked = True
        Me.ckTCP1323WS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTCP1323WS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckTCP1323WS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckTCP1323WS.Location = New System.Drawing.Point(8, 17)
        Me.ckTCP1323WS.Name = "ckTCP1323WS"
        Me.ckTCP1323WS.Size = New System.Drawing.Size(119, 17)
        Me.ckTCP1323WS.TabIndex = 1
        Me.ckTCP1323WS.Text = "TCP Window Scaling"
        Me.ckTCP1323WS.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.ckBHD)
        Me.GroupBox8.Controls.Add(Me.ckAD)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox8.Location = New System.Drawing.Point(5, 151)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(157, 56)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Path MTU"
        'ckBHD
        Me.ckBHD.AutoSize = True
        Me.ckBHD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckBHD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckBHD.Location = New System.Drawing.Point(8, 17)
        Me.ckBHD.Name = "ckBHD"
        Me.ckBHD.Size = New System.Drawing.Size(141, 17)
        Me.ckBHD.TabIndex = 1
        Me.ckBHD.Text = "Enable Black Hole Detect"
        Me.ckBHD.UseVisualStyleBackColor = True
        'ckAD
        Me.ckAD.AutoSize = True
        Me.ckAD.Checked = True
        Me.ckAD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckAD.Location = New System.Drawing.Point(8, 35)
        Me.ckAD.Name = "ckAD"
        Me.ckAD.Size = New System.Drawing.Size(131, 17)
        Me.ckAD.TabIndex = 2
        Me.ckAD.Text = "Enable Auto Discovery"
        Me.ckAD.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.txtMSS)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox7.Location = New System.Drawing.Point(5, 102)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(196, 44)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Maximum Segment Size (MSS)"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(26, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "MTU - 40 = "
        'txtMSS
        Me.txtMSS.Enabled = False
        Me.txtMSS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMSS.Location = New System.Drawing.Point(99, 18)
        Me.txtMSS.Name = "txtMSS"
        Me.txtMSS.Size = New System.Drawing.Size(58, 21)
        Me.txtMSS.TabIndex = 1
        Me.txtMSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.txtTTL)
        Me.GroupBox6.Controls.Add(Me.rbTTLCustom)
        Me.GroupBox6.Controls.Add(Me.rbTTL3)
        Me.GroupBox6.Controls.Add(Me.rbTTL2)
        Me.GroupBox6.Controls.Add(Me.rbTTL1)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox6.Location = New System.Drawing.Point(202, 102)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(273, 44)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Time To Live (TTL)"
        'txtTTL
        Me.txtTTL.Enabled = False
        Me.txtTTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTTL.Location = New System.Drawing.Point(216, 18)
        Me.txtTTL.MaxLength = 10
        Me.txtTTL.Name = "txtTTL"
        Me.txtTTL.Size = New System.Drawing.Size(50, 21)
        Me.txtTTL.TabIndex = 1
        Me.txtTTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'rbTTLCustom
        Me.rbTTLCustom.AutoSize = True
        Me.rbTTLCustom.BackColor = System.Drawing.SystemColors.Control
        Me.rbTTLCustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTTLCustom.Location = New System.Drawing.Point(151, 20)
        Me.rbTTLCustom.Name = "rbTTLCustom"
        Me.rbTTLCustom.Size = New System.Drawing.Size(61, 17)
        Me.rbTTLCustom.TabIndex = 0
        Me.rbTTLCustom.Text = "Custom"
        Me.rbTTLCustom.UseVisualStyleBackColor = False
        'rbTTL3
        Me.rbTTL3.AutoSize = True
        Me.rbTTL3.BackColor = System.Drawing.SystemColors.Control
        Me.rbTTL3.Checked = True
        Me.rbTTL3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTTL3.Location = New System.Drawing.Point(103, 20)
        Me.rbTTL3.Name = "rbTTL3"
        Me.rbTTL3.Size = New System.Drawing.Size(43, 17)
        Me.rbTTL3.TabIndex = 0
        Me.rbTTL3.TabStop = True
        Me.rbTTL3.Text = "128"
        Me.rbTTL3.UseVisualStyleBackColor = False
        'rbTTL2
        Me.rbTTL2.AutoSize = True
        Me.rbTTL2.BackColor = System.Drawing.SystemColors.Control
        Me.rbTTL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTTL2.Location = New System.Drawing.Point(63, 20)
        Me.rbTTL2.Name = "rbTTL2"
        Me.rbTTL2.Size = New System.Drawing.Size(37, 17)
        Me.rbTTL2.TabIndex = 0
        Me.rbTTL2.Text = "64"
        Me.rbTTL2.UseVisualStyleBackColor = False
        'rbTTL1
        Me.rbTTL1.AutoSize = True
        Me.rbTTL1.BackColor = System.Drawing.SystemColors.Control
        Me.rbTTL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTTL1.Location = New System.Drawing.Point(24, 20)
        Me.rbTTL1.Name = "rbTTL1"
        Me.rbTTL1.Size = New System.Drawing.Size(37, 17)
        Me.rbTTL1.TabIndex = 0
        Me.rbTTL1.Text = "32"
        Me.rbTTL1.UseVisualStyleBackColor = False
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.txtKeepAliveTime)
        Me.GroupBox11.Controls.Add(Me.rbKATCustom)
        Me.GroupBox11.Controls.Add(Me.rbKATDefault)
        Me.GroupBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox11.Location = New System.Drawing.Point(5, 211)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(228, 44)
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Keep Alive Time (miliseconds)"
        'txtKeepAliveTime
        Me.txtKeepAliveTime.Enabled = False
        Me.txtKeepAliveTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtKeepAliveTime.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKeepAliveTime.Location = New System.Drawing.Point(150, 18)
        Me.txtKeepAliveTime.MaxLength = 10
        Me.txtKeepAliveTime.Name = "txtKeepAliveTime"
        Me.txtKeepAliveTime.Size = New System.Drawing.Size(69, 21)
        Me.txtKeepAliveTime.TabIndex = 1
        Me.txtKeepAliveTime.Text = "7200000"
        Me.txtKeepAliveTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'rbKATCustom
        Me.rbKATCustom.AutoSize = True
        Me.rbKATCustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKATCustom.Location = New System.Drawing.Point(91, 20)
        Me.rbKATCustom.Name = "rbKATCustom"
        Me.rbKATCustom.Size = New System.Drawing.Size(61, 17)
        Me.rbKATCustom.TabIndex = 0
        Me.rbKATCustom.Text = "Custom"
        Me.rbKATCustom.UseVisualStyleBackColor = True
        'rbKATDefault
        Me.rbKATDefault.AutoSize = True
        Me.rbKATDefault.Checked = True
        Me.rbKATDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKATDefault.Location = New System.Drawing.Point(29, 20)
        Me.rbKATDefault.Name = "rbKATDefault"
        Me.rbKATDefault.Size = New System.Drawing.Size(60, 17)
        Me.rbKATDefault.TabIndex = 0
        Me.rbKATDefault.TabStop = True
        Me.rbKATDefault.Text = "Default"
        Me.rbKATDefault.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.txtRWIN)
        Me.GroupBox4.Controls.Add(Me.cbRWINVal)
        Me.GroupBox4.Controls.Add(Me.rbRWINVal)
        Me.GroupBox4.Controls.Add(Me.rbRWINCustom)
        Me.GroupBox4.Controls.Add(Me.rbRWINDefault)
        Me.GroupBox4.Controls.Add(Me.btRWINTool)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox4.Location = New System.Drawing.Point(202, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(193, 91)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "TCP Receive Window Size (RWIN)"
        'txtRWIN
        Me.txtRWIN.Enabled = False
        Me.txtRWIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRWIN.Location = New System.Drawing.Point(95, 60)
        Me.txtRWIN.MaxLength = 10
        Me.txtRWIN.Name = "txtRWIN"
        Me.txtRWIN.Size = New System.Drawing.Size(74, 21)
        Me.txtRWIN.TabIndex = 1
        Me.txtRWIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'cbRWINVal
        Me.cbRWINVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRWINVal.Enabled = False
        Me.cbRWINVal.FormattingEnabled = True
        Me.cbRWINVal.Items.AddRange(New Object() {"2144", "4288", "8576", "16616", "17520", "24820", "32120", "40880", "48180", "64240", "128480", "256960", "513920", "1027840"})
        Me.cbRWINVal.Location = New System.Drawing.Point(95, 37)
        Me.cbRWINVal.Name = "cbRWINVal"
        Me.cbRWINVal.Size = New System.Drawing.Size(74, 21)
        Me.cbRWINVal.TabIndex = 4
        'rbRWINVal
        Me.rbRWINVal.AutoSize = True
        Me.rbRWINVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRWINVal.Location = New System.Drawing.Point(29, 39)
        Me.rbRWINVal.Name = "rbRWINVal"
        Me.rbRWINVal.Size = New System.Drawing.Size(51, 17)
        Me.rbRWINVal.TabIndex = 0
        Me.rbRWINVal.Text = "Value"
        Me.rbRWINVal.UseVisualStyleBackColor = True
        'rbRWINCustom
        Me.rbRWINCustom.AutoSize = True
        Me.rbRWINCustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRWINCustom.Location = New System.Drawing.Point(29, 62)
        Me.rbRWINCustom.Name = "rbRWINCustom"
        Me.rbRWINCustom.Size = New System.Drawing.Size(61, 17)
        Me.rbRWINCustom.TabIndex = 0
        Me.rbRWINCustom.Text = "Custom"
        Me.rbRWINCustom.UseVisualStyleBackColor = True
        'rbRWINDefault
        Me.rbRWINDefault.AutoSize = True
        Me.rbRWINDefault.Checked = True
        Me.rbRWINDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRWINDefault.Location = New System.Drawing.Point(29, 17)
        Me.rbRWINDefault.Name = "rbRWINDefault"
        Me.rbRWINDefault.Size = New System.Drawing.Size(60, 17)
        Me.rbRWINDefault.TabIndex = 0
        Me.rbRWINDefault.TabStop = True
        Me.rbRWINDefault.Text = "Default"
        Me.rbRWINDefault.UseVisualStyleBackColor = True
        'btRWINTool
        Me.btRWINTool.AutoSize = True
        Me.btRWINTool.BackColor = System.Drawing.SystemColors.Control
        Me.btRWINTool.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRWINTool.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btRWINTool.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btRWINTool.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.btRWINTool.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRWINTool.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRWINTool.ForeColor = System.Drawing.SystemColors.Control
        Me.btRWINTool.Image = My.Resources.Resources.right_blue_buble
        Me.btRWINTool.Location = New System.Drawing.Point(166, 58)
        Me.btRWINTool.Name = "btRWINTool"
        Me.btRWINTool.Size = New System.Drawing.Size(24, 24)
        Me.btRWINTool.TabIndex = 4
        Me.btRWINTool.TabStop = False
        Me.btRWINTool.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tip.SetToolTip(Me.btRWINTool, "RWIN Tool")
        Me.btRWINTool.UseVisualStyleBackColor = False
        Me.btRWINTool.Visible = False
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.cbMTUVal)
        Me.GroupBox3.Controls.Add(Me.txtMTU)
        Me.GroupBox3.Controls.Add(Me.rbMTUVal)
        Me.GroupBox3.Controls.Add(Me.rbMTUCustom)
        Me.GroupBox3.Controls.Add(Me.rbMTUAuto)
        Me.GroupBox3.Controls.Add(Me.btnFindMTU)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(196, 91)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Maximum Transmission Unit (MTU)"
        'cbMTUVal
        Me.cbMTUVal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMTUVal.Enabled = False
        Me.cbMTUVal.FormattingEnabled = True
        Me.cbMTUVal.Items.AddRange(New Object() {"576", "1400", "1480", "1492", "1500"})
        Me.cbMTUVal.Location = New System.Drawing.Point(99, 37)
        Me.cbMTUVal.Name = "cbMTUVal"
        Me.cbMTUVal.Size = New System.Drawing.Size(58, 21)
        Me.cbMTUVal.TabIndex = 3
        'txtMTU
        Me.txtMTU.Enabled = False
        Me.txtMTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMTU.Location = New System.Drawing.Point(99, 60)
        Me.txtMTU.MaxLength = 10
        Me.txtMTU.Name = "txtMTU"
        Me.txtMTU.Size = New System.Drawing.Size(58, 21)
        Me.txtMTU.TabIndex = 1
        Me.txtMTU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'rbMTUVal
        Me.rbMTUVal.AutoSize = True
        Me.rbMTUVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMTUVal.Location = New System.Drawing.Point(29, 39)
        Me.rbMTUVal.Name = "rbMTUVal"
        Me.rbMTUVal.Size = New System.Drawing.Size(51, 17)
        Me.rbMTUVal.TabIndex = 0
        Me.rbMTUVal.Text = "Value"
        Me.rbMTUVal.UseVisualStyleBackColor = True
        'rbMTUCustom
        Me.rbMTUCustom.AutoSize = True
        Me.rbMTUCustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMTUCustom.Location = New System.Drawing.Point(29, 62)
        Me.rbMTUCustom.Name = "rbMTUCustom"
        Me.rbMTUCustom.Size = New System.Drawing.Size(61, 17)
        Me.rbMTUCustom.TabIndex = 0
        Me.rbMTUCustom.Text = "Custom"
        Me.rbMTUCustom.UseVisualStyleBackColor = True
        'rbMTUAuto
        Me.rbMTUAuto.AutoSize = True
        Me.rbMTUAuto.Checked = True
        Me.rbMTUAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbMTUAuto.Location = New System.Drawing.Point(29, 17)
        Me.rbMTUAuto.Name = "rbMTUAuto"
        Me.rbMTUAuto.Size = New System.Drawing.Size(60, 17)
        Me.rbMTUAuto.TabIndex = 0
        Me.rbMTUAuto.TabStop = True
        Me.rbMTUAuto.Text = "Default"
        Me.rbMTUAuto.UseVisualStyleBackColor = True
        'btnFindMTU
        Me.btnFindMTU.AutoSize = True
        Me.btnFindMTU.BackColor = System.Drawing.SystemColors.Control
        Me.btnFindMTU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFindMTU.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFindMTU.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.btnFindMTU.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.btnFindMTU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindMTU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindMTU.ForeColor = System.Drawing.SystemColors.Control
        Me.btnFindMTU.Image = My.Resources.Resources.right_blue_buble
        Me.btnFindMTU.Location = New System.Drawing.Point(155, 58)
        Me.btnFindMTU.Name = "btnFindMTU"
        Me.btnFindMTU.Size = New System.Drawing.Size(24, 24)
        Me.btnFindMTU.TabIndex = 4
        Me.btnFindMTU.TabStop = False
        Me.btnFindMTU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tip.SetToolTip(Me.btnFindMTU, "Find Best MTU Tool")
        Me.btnFindMTU.UseVisualStyleBackColor = False
        'TabPage3
        Me.TabPage3.Controls.Add(Me.ckEdit)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(476, 255)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Extra Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        'ckEdit
        Me.ckEdit.AutoSize = True
        Me.ckEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckEdit.ForeColor = System.Drawing.Color.Navy
        Me.ckEdit.Location = New System.Drawing.Point(23, 235)
        Me.ckEdit.Name = "ckEdit"
        Me.ckEdit.Size = New System.Drawing.Size(163, 17)
        Me.ckEdit.TabIndex = 7
        Me.ckEdit.Text = "Edit Values (Expert User)"
        Me.ckEdit.UseVisualStyleBackColor = True
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.txtBcastCT)
        Me.GroupBox19.Controls.Add(Me.txtBcastQT)
        Me.GroupBox19.Controls.Add(Me.Label19)
        Me.GroupBox19.Controls.Add(Me.txtBcastNQC)
        Me.GroupBox19.Controls.Add(Me.Label20)
        Me.GroupBox19.Controls.Add(Me.Label21)
        Me.GroupBox19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox19.Location = New System.Drawing.Point(240, 75)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(234, 90)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "NetBIOS over TCP/IP Settings"
        'txtBcastCT
        Me.txtBcastCT.Enabled = False
        Me.txtBcastCT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBcastCT.Location = New System.Drawing.Point(168, 63)
        Me.txtBcastCT.MaxLength = 10
        Me.txtBcastCT.Name = "txtBcastCT"
        Me.txtBcastCT.Size = New System.Drawing.Size(57, 21)
        Me.txtBcastCT.TabIndex = 3
        Me.txtBcastCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtBcastQT
        Me.txtBcastQT.Enabled = False
        Me.txtBcastQT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBcastQT.Location = New System.Drawing.Point(168, 40)
        Me.txtBcastQT.MaxLength = 10
        Me.txtBcastQT.Name = "txtBcastQT"
        Me.txtBcastQT.Size = New System.Drawing.Size(57, 21)
        Me.txtBcastQT.TabIndex = 2
        Me.txtBcastQT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(34, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "BcastQueryTimeout (ms)"
        'txtBcastNQC
        Me.txtBcastNQC.Enabled = False
        Me.txtBcastNQC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBcastNQC.Location = New System.Drawing.Point(168, 17)
        Me.txtBcastNQC.MaxLength = 10
        Me.txtBcastNQC.Name = "txtBcastNQC"
        Me.txtBcastNQC.Size = New System.Drawing.Size(57, 21)
        Me.txtBcastNQC.TabIndex = 1
        Me.txtBcastNQC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(34, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(119, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "BcastNameQueryCount"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(34, 67)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "CacheTimeout (ms)"
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.txtNetFailureCacheTime)
        Me.GroupBox18.Controls.Add(Me.txtNegativeSOACacheTime)
        Me.GroupBox18.Controls.Add(Me.Label13)
        Me.GroupBox18.Controls.Add(Me.txtMaxNegativeCacheTtl)
        Me.GroupBox18.Controls.Add(Me.Label17)
        Me.GroupBox18.Controls.Add(Me.Label18)
        Me.GroupBox18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox18.Location = New System.Drawing.Point(240, 166)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(234, 89)
        Me.GroupBox18.TabIndex = 6
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "DNS Cache Parameters"
        'txtNetFailureCacheTime
        Me.txtNetFailureCacheTime.Enabled = False
        Me.txtNetFailureCacheTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNetFailureCacheTime.Location = New System.Drawing.Point(168, 62)
        Me.txtNetFailureCacheTime.MaxLength = 10
        Me.txtNetFailureCacheTime.Name = "txtNetFailureCacheTime"
        Me.txtNetFailureCacheTime.Size = New System.Drawing.Size(57, 21)
        Me.txtNetFailureCacheTime.TabIndex = 3
        Me.txtNetFailureCacheTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtNegativeSOACacheTime
        Me.txtNegativeSOACacheTime.Enabled = False
        Me.txtNegativeSOACacheTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNegativeSOACacheTime.Location = New System.Drawing.Point(168, 39)
        Me.txtNegativeSOACacheTime.MaxLength = 10
        Me.txtNegativeSOACacheTime.Name = "txtNegativeSOACacheTime"
        Me.txtNegativeSOACacheTime.Size = New System.Drawing.Size(57, 21)
        Me.txtNegativeSOACacheTime.TabIndex = 2
        Me.txtNegativeSOACacheTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(34, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "NegativeSOACacheTime"
        'txtMaxNegativeCacheTtl
        Me.txtMaxNegativeCacheTtl.Enabled = False
        Me.txtMaxNegativeCacheTtl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMaxNegativeCacheTtl.Location = New System.Drawing.Point(168, 16)
        Me.txtMaxNegativeCacheTtl.MaxLength = 10
        Me.txtMaxNegativeCacheTtl.Name = "txtMaxNegativeCacheTtl"
        Me.txtMaxNegativeCacheTtl.Size = New System.Drawing.Size(57, 21)
        Me.txtMaxNegativeCacheTtl.TabIndex = 1
        Me.txtMaxNegativeCacheTtl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(34, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "MaxNegativeCacheTtl"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(34, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(108, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "NetFailureCacheTime"
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.ckDisableUserTOSSetting)
        Me.GroupBox17.Controls.Add(Me.txtNonBestEffortLimit)
        Me.GroupBox17.Controls.Add(Me.txtDefaultTOSVal)
        Me.GroupBox17.Controls.Add(Me.Label15)
        Me.GroupBox17.Controls.Add(Me.Label16)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox17.Location = New System.Drawing.Point(4, 75)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(230, 90)
        Me.GroupBox17.TabIndex = 3
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Quality and Type of Service Settings"
        'ckDisableUserTOSSetting
        Me.ckDisableUserTOSSetting.AutoSize = True
        Me.ckDisableUserTOSSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckDisableUserTOSSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckDisableUserTOSSetting.Location = New System.Drawing.Point(19, 42)
        Me.ckDisableUserTOSSetting.Name = "ckDisableUserTOSSetting"
        Me.ckDisableUserTOSSetting.Size = New System.Drawing.Size(133, 17)
        Me.ckDisableUserTOSSetting.TabIndex = 2
        Me.ckDisableUserTOSSetting.Text = "DisableUserTOSSetting"
        Me.ckDisableUserTOSSetting.UseVisualStyleBackColor = True
        'txtNonBestEffortLimit
        Me.txtNonBestEffortLimit.Enabled = False
        Me.txtNonBestEffortLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNonBestEffortLimit.Location = New System.Drawing.Point(162, 63)
        Me.txtNonBestEffortLimit.MaxLength = 10
        Me.txtNonBestEffortLimit.Name = "txtNonBestEffortLimit"
        Me.txtNonBestEffortLimit.Size = New System.Drawing.Size(57, 21)
        Me.txtNonBestEffortLimit.TabIndex = 3
        Me.txtNonBestEffortLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDefaultTOSVal
        Me.txtDefaultTOSVal.Enabled = False
        Me.txtDefaultTOSVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefaultTOSVal.Location = New System.Drawing.Point(162, 17)
        Me.txtDefaultTOSVal.MaxLength = 10
        Me.txtDefaultTOSVal.Name = "txtDefaultTOSVal"
        Me.txtDefaultTOSVal.Size = New System.Drawing.Size(57, 21)
        Me.txtDefaultTOSVal.TabIndex = 1
        Me.txtDefaultTOSVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(34, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "DefaultTOSValue"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(34, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "NonBestEffortLimit"
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.txtPriorityN)
        Me.GroupBox16.Controls.Add(Me.txtPriorityH)
        Me.GroupBox16.Controls.Add(Me.Label12)
        Me.GroupBox16.Controls.Add(Me.Label9)
        Me.GroupBox16.Controls.Add(Me.txtPriorityD)
        Me.GroupBox16.Controls.Add(Me.txtPriorityL)
        Me.GroupBox16.Controls.Add(Me.Label11)
        Me.GroupBox16.Controls.Add(Me.Label10)
        Me.GroupBox16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox16.Location = New System.Drawing.Point(240, 6)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(234, 68)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Host Resolution Priority"
        'txtPriorityN
        Me.txtPriorityN.Enabled = False
        Me.txtPriorityN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPriorityN.Location = New System.Drawing.Point(186, 41)
        Me.txtPriorityN.MaxLength = 10
        Me.txtPriorityN.Name = "txtPriorityN"
        Me.txtPriorityN.Size = New System.Drawing.Size(39, 21)
        Me.txtPriorityN.TabIndex = 4
        Me.txtPriorityN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPriorityH
        Me.txtPriorityH.Enabled = False
        Me.txtPriorityH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPriorityH.Location = New System.Drawing.Point(74, 41)
        Me.txtPriorityH.MaxLength = 10
        Me.txtPriorityH.Name = "txtPriorityH"
        Me.txtPriorityH.Size = New System.Drawing.Size(39, 21)
        Me.txtPriorityH.TabIndex = 2
        Me.txtPriorityH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(119, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "NetbtPriority"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "HostsPriority"
        'txtPriorityD
        Me.txtPriorityD.Enabled = False
        Me.txtPriorityD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPriorityD.Location = New System.Drawing.Point(186, 18)
        Me.txtPriorityD.MaxLength = 10
        Me.txtPriorityD.Name = "txtPriorityD"
        Me.txtPriorityD.Size = New System.Drawing.Size(39, 21)
        Me.txtPriorityD.TabIndex = 3
        Me.txtPriorityD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtPriorityL
        Me.txtPriorityL.Enabled = False
        Me.txtPriorityL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPriorityL.Location = New System.Drawing.Point(74, 18)
        Me.txtPriorityL.MaxLength = 10
        Me.txtPriorityL.Name = "txtPriorityL"
        Me.txtPriorityL.Size = New System.Drawing.Size(39, 21)
        Me.txtPriorityL.TabIndex = 1
        Me.txtPriorityL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(119, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "DnsPriority"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "LocalPriority"
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.txtMCPS)
        Me.GroupBox15.Controls.Add(Me.txtMCPS10)
        Me.GroupBox15.Controls.Add(Me.Label7)
        Me.GroupBox15.Controls.Add(Me.Label8)
        Me.GroupBox15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox15.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(228, 68)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Internet Explorer Settings"
        'txtMCPS
        Me.txtMCPS.Enabled = False
        Me.txtMCPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMCPS.Location = New System.Drawing.Point(162, 18)
        Me.txtMCPS.MaxLength = 10
        Me.txtMCPS.Name = "txtMCPS"
        Me.txtMCPS.Size = New System.Drawing.Size(57, 21)
        Me.txtMCPS.TabIndex = 1
        Me.txtMCPS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtMCPS10
        Me.txtMCPS10.Enabled = False
        Me.txtMCPS10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMCPS10.Location = New System.Drawing.Point(162, 41)
        Me.txtMCPS10.MaxLength = 10
        Me.txtMCPS10.Name = "txtMCPS10"
        Me.txtMCPS10.Size = New System.Drawing.Size(57, 21)
        Me.txtMCPS10.TabIndex = 2
        Me.txtMCPS10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "MaxConnectionsPer1_0Server"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "MaxConnectionsPerServer"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.lbLANBuffer)
        Me.GroupBox14.Controls.Add(Me.txtSizReqBuf)
        Me.GroupBox14.Controls.Add(Me.ckLANBrowseSpeed)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox14.Location = New System.Drawing.Point(4, 166)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(230, 65)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "LAN Settings"
        'lbLANBuffer
        Me.lbLANBuffer.AutoSize = True
        Me.lbLANBuffer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLANBuffer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbLANBuffer.Location = New System.Drawing.Point(34, 43)
        Me.lbLANBuffer.Name = "lbLANBuffer"
        Me.lbLANBuffer.Size = New System.Drawing.Size(124, 13)
        Me.lbLANBuffer.TabIndex = 1
        Me.lbLANBuffer.Text = "LAN Request Buffer Size"
        'txtSizReqBuf
        Me.txtSizReqBuf.Enabled = False
        Me.txtSizReqBuf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSizReqBuf.Location = New System.Drawing.Point(162, 39)
        Me.txtSizReqBuf.MaxLength = 10
        Me.txtSizReqBuf.Name = "txtSizReqBuf"
        Me.txtSizReqBuf.Size = New System.Drawing.Size(57, 21)
        Me.txtSizReqBuf.TabIndex = 2
        Me.txtSizReqBuf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'ckLANBrowseSpeed
        Me.ckLANBrowseSpeed.AutoSize = True
        Me.ckLANBrowseSpeed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ckLANBrowseSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckLANBrowseSpeed.Location = New System.Drawing.Point(19, 18)
        Me.ckLANBrowseSpeed.Name = "ckLANBrowseSpeed"
        Me.ckLANBrowseSpeed.Size = New System.Drawing.Size(166, 17)
        Me.ckLANBrowseSpeed.TabIndex = 1
        Me.ckLANBrowseSpeed.Text = "Increase LAN Browsing Speed"
        Me.ckLANBrowseSpeed.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.lbWizRWIN)
        Me.TabPage4.Controls.Add(Me.lbWizFindMTU)
        Me.TabPage4.Controls.Add(Me.lbWizardDaldaDor)
        Me.TabPage4.Controls.Add(Me.btWizRWIN)
        Me.TabPage4.Controls.Add(Me.btWizAnalyze)
        Me.TabPage4.Controls.Add(Me.btWizFindMTU)
        Me.TabPage4.Controls.Add(Me.btWizardDaldaDor)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(476, 255)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Tools & Wizards"
        Me.TabPage4.UseVisualStyleBackColor = True
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(194, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(275, 38)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Check current settings to identify the optimization mode applied."
        'lbWizRWIN
        Me.lbWizRWIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWizRWIN.Location = New System.Drawing.Point(194, 190)
        Me.lbWizRWIN.Name = "lbWizRWIN"
        Me.lbWizRWIN.Size = New System.Drawing.Size(275, 59)
        Me.lbWizRWIN.TabIndex = 11
        Me.lbWizRWIN.Text = "This tool can help you to choose the recommended RWIN value, based on MTU value, " & _
            "Large Window Scaling options, connection type, connection bandwidth and round tr" & _
            "ip time value."
        Me.lbWizRWIN.Visible = False
        'lbWizFindMTU
        Me.lbWizFindMTU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWizFindMTU.Location = New System.Drawing.Point(194, 70)
        Me.lbWizFindMTU.Name = "lbWizFindMTU"
        Me.lbWizFindMTU.Size = New System.Drawing.Size(275, 61)
        Me.lbWizFindMTU.TabIndex = 11
        Me.lbWizFindMTU.Text = "Use this tool to automatically find the best MTU value for your connection. For b" & _
            "est results, it is recommended first to set the MTU value to maximum (1500), oth" & _
            "erwise some values may be skiped."
        'lbWizardDaldaDor
        Me.lbWizardDaldaDor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWizardDaldaDor.Location = New System.Drawing.Point(194, 10)
        Me.lbWizardDaldaDor.Name = "lbWizardDaldaDor"
        Me.lbWizardDaldaDor.Size = New System.Drawing.Size(275, 46)
        Me.lbWizardDaldaDor.TabIndex = 11
        Me.lbWizardDaldaDor.Text = "Start the easy optimization wizard, to identify your internet connection type and" & _
            " to recommend an optimization mode."
        'btWizRWIN
        Me.btWizRWIN.Enabled = False
        Me.btWizRWIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btWizRWIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWizRWIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btWizRWIN.Image = My.Resources.Resources.Tools32
        Me.btWizRWIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWizRWIN.Location = New System.Drawing.Point(17, 190)
        Me.btWizRWIN.Name = "btWizRWIN"
        Me.btWizRWIN.Size = New System.Drawing.Size(158, 38)
        Me.btWizRWIN.TabIndex = 10
        Me.btWizRWIN.TabStop = False
        Me.btWizRWIN.Text = "RWIN Chooser Tool"
        Me.btWizRWIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btWizRWIN.UseVisualStyleBackColor = False
        Me.btWizRWIN.Visible = False
        'btWizAnalyze
        Me.btWizAnalyze.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btWizAnalyze.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWizAnalyze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btWizAnalyze.Image = My.Resources.Resources.Tools32
        Me.btWizAnalyze.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWizAnalyze.Location = New System.Drawing.Point(17, 130)
        Me.btWizAnalyze.Name = "btWizAnalyze"
        Me.btWizAnalyze.Size = New System.Drawing.Size(158, 38)
        Me.btWizAnalyze.TabIndex = 10
        Me.btWizAnalyze.TabStop = False
        Me.btWizAnalyze.Text = "Analyze Settings"
        Me.btWizAnalyze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btWizAnalyze.UseVisualStyleBackColor = False
        'btWizFindMTU
        Me.btWizFindMTU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btWizFindMTU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWizFindMTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btWizFindMTU.Image = My.Resources.Resources.Tools32
        Me.btWizFindMTU.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWizFindMTU.Location = New System.Drawing.Point(17, 70)
        Me.btWizFindMTU.Name = "btWizFindMTU"
        Me.btWizFindMTU.Size = New System.Drawing.Size(158, 38)
        Me.btWizFindMTU.TabIndex = 10
        Me.btWizFindMTU.TabStop = False
        Me.btWizFindMTU.Text = "Find Best MTU Tool"
        Me.btWizFindMTU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btWizFindMTU.UseVisualStyleBackColor = False
        'btWizardDaldaDor
        Me.btWizardDaldaDor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btWizardDaldaDor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWizardDaldaDor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btWizardDaldaDor.Image = My.Resources.Resources.DaldaDorCircleBorderGlass
        Me.btWizardDaldaDor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btWizardDaldaDor.Location = New System.Drawing.Point(17, 10)
        Me.btWizardDaldaDor.Name = "btWizardDaldaDor"
        Me.btWizardDaldaDor.Size = New System.Drawing.Size(158, 38)
        Me.btWizardDaldaDor.TabIndex = 10
        Me.btWizardDaldaDor.TabStop = False
        Me.btWizardDaldaDor.Text = "DaldaDor Wizard"
        Me.btWizardDaldaDor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btWizardDaldaDor.UseVisualStyleBackColor = False
        'MenuStrip
        Me.MenuStrip.AutoSize = False
        Me.MenuStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolStripMenuItem1, Me.HelpToolStripMenuItem, Me.RegisterToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 78)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip.Size = New System.Drawing.Size(487, 24)
        Me.MenuStrip.TabIndex = 8
        Me.MenuStrip.Text = "MenuStrip"
        'SettingsToolStripMenuItem
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveCurrentSettingsToolStripMenuItem, Me.LoadSettingsToolStripMenuItem, Me.ReloadCurrentSettingsToolStripMenuItem, Me.ToolStripSeparator1, Me.RestoreWindowsDefaultToolStripMenuItem, Me.ToolStripSeparator2, Me.RestoreOriginalSettingsToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        'SaveCurrentSettingsToolStripMenuItem
        Me.SaveCurrentSettingsToolStripMenuItem.Image = My.Resources.Resources.settings_save
        Me.SaveCurrentSettingsToolStripMenuItem.Name = "SaveCurrentSettingsToolStripMenuItem"
        Me.SaveCurrentSettingsToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.SaveCurrentSettingsToolStripMenuItem.Text = "Save Settings..."
        'LoadSettingsToolStripMenuItem
        Me.LoadSettingsToolStripMenuItem.Image = My.Resources.Resources.settings_load
        Me.LoadSettingsToolStripMenuItem.Name = "LoadSettingsToolStripMenuItem"
        Me.LoadSettingsToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.LoadSettingsToolStripMenuItem.Text = "Load Settings..."
        'ReloadCurrentSettingsToolStripMenuItem
        Me.ReloadCurrentSettingsToolStripMenuItem.Image = My.Resources.Resources.settings_reload
        Me.ReloadCurrentSettingsToolStripMenuItem.Name = "ReloadCurrentSettingsToolStripMenuItem"
        Me.ReloadCurrentSettingsToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.ReloadCurrentSettingsToolStripMenuItem.Text = "Reload Current Settings"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        'RestoreWindowsDefaultToolStripMenuItem
        Me.RestoreWindowsDefaultToolStripMenuItem.Image = My.Resources.Resources.settings_windows_default
        Me.RestoreWindowsDefaultToolStripMenuItem.Name = "RestoreWindowsDefaultToolStripMenuItem"
        Me.RestoreWindowsDefaultToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.RestoreWindowsDefaultToolStripMenuItem.Text = "Restore Windows Default"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(197, 6)
        'RestoreOriginalSettingsToolStripMenuItem
        Me.RestoreOriginalSettingsToolStripMenuItem.Image = My.Resources.Resources.settings_original_yellow
        Me.RestoreOriginalSettingsToolStripMenuItem.Name = "RestoreOriginalSettingsToolStripMenuItem"
        Me.RestoreOriginalSettingsToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.RestoreOriginalSettingsToolStripMenuItem.Text = "Restore Original Settings"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(197, 6)
        'ExitToolStripMenuItem
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.exit_icon
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        'ViewToolStripMenuItem
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaldaDorWizardToolStripMenuItem, Me.FindBestMTUToolStripMenuItem, Me.VewCurrentSettingsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "Tools"
        'DaldaDorWizardToolStripMenuItem
        Me.DaldaDorWizardToolStripMenuItem.Image = My.Resources.Resources.DaldaDorCircleBorderGlass
        Me.DaldaDorWizardToolStripMenuItem.Name = "DaldaDorWizardToolStripMenuItem"
        Me.DaldaDorWizardToolStripMenuItem.Size = New System.Drawing.Size(198, 26)
        Me.DaldaDorWizardToolStripMenuItem.Text = "DaldaDor Wizard"
        'FindBestMTUToolStripMenuItem
        Me.FindBestMTUToolStripMenuItem.Image = My.Resources.Resources.Tools32
        Me.FindBestMTUToolStripMenuItem.Name = "FindBestMTUToolStripMenuItem"
        Me.FindBestMTUToolStripMenuItem.Size = New System.Drawing.Size(198, 26)
        Me.FindBestMTUToolStripMenuItem.Text = "Find Best MTU"
        'VewCurrentSettingsToolStripMenuItem
        Me.VewCurrentSettingsToolStripMenuItem.Image = My.Resources.Resources.Tools32
        Me.VewCurrentSettingsToolStripMenuItem.Name = "VewCurrentSettingsToolStripMenuItem"
        Me.VewCurrentSettingsToolStripMenuItem.Size = New System.Drawing.Size(198, 26)
        Me.VewCurrentSettingsToolStripMenuItem.Text = "Analyze Current Settings"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AudioEfectsToolStripMenuItem, Me.RunWizardAtStartupToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem1.Text = "Options"
        'AudioEfectsToolStripMenuItem
        Me.AudioEfectsToolStripMenuItem.CheckOnClick = True
        Me.AudioEfectsToolStripMenuItem.Image = CType(resources.GetObject("AudioEfectsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AudioEfectsToolStripMenuItem.Name = "AudioEfectsToolStripMenuItem"
        Me.AudioEfectsToolStripMenuItem.Size = New System.Drawing.Size(185, 26)
        Me.AudioEfectsToolStripMenuItem.Text = "Audio Notify is Off"
        'RunWizardAtStartupToolStripMenuItem
        Me.RunWizardAtStartupToolStripMenuItem.CheckOnClick = True
        Me.RunWizardAtStartupToolStripMenuItem.Image = My.Resources.Resources.checkbox_0
        Me.RunWizardAtStartupToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RunWizardAtStartupToolStripMenuItem.Name = "RunWizardAtStartupToolStripMenuItem"
        Me.RunWizardAtStartupToolStripMenuItem.Size = New System.Drawing.Size(185, 26)
        Me.RunWizardAtStartupToolStripMenuItem.Text = "Run Wizard at Startup"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator4, Me.CheckForToolStripMenuItem, Me.ToolStripSeparator5, Me.PurchaseActivationKeyToolStripMenuItem, Me.ActivateFullVersionToolStripMenuItem, Me.ToolStripSeparator6, Me.AboutDaldaDorToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        'ContentsToolStripMenuItem
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.question48
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeyDisplayString = "F1"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.ContentsToolStripMenuItem.Text = "Help Index"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        'CheckForToolStripMenuItem
        Me.CheckForToolStripMenuItem.Name = "CheckForToolStripMenuItem"
        Me.CheckForToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.CheckForToolStripMenuItem.Text = "Check for Updates"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(191, 6)
        'PurchaseActivationKeyToolStripMenuItem
        Me.PurchaseActivationKeyToolStripMenuItem.Name = "PurchaseActivationKeyToolStripMenuItem"
        Me.PurchaseActivationKeyToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.PurchaseActivationKeyToolStripMenuItem.Text = "Purchase Activation Key"
        'ActivateFullVersionToolStripMenuItem
        Me.ActivateFullVersionToolStripMenuItem.Image = CType(resources.GetObject("ActivateFullVersionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ActivateFullVersionToolStripMenuItem.Name = "ActivateFullVersionToolStripMenuItem"
        Me.ActivateFullVersionToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.ActivateFullVersionToolStripMenuItem.Text = "Activate Full Version"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(191, 6)
        'AboutDaldaDorToolStripMenuItem
        Me.AboutDaldaDorToolStripMenuItem.Name = "AboutDaldaDorToolStripMenuItem"
        Me.AboutDaldaDorToolStripMenuItem.Size = New System.Drawing.Size(194, 26)
        Me.AboutDaldaDorToolStripMenuItem.Text = "About DaldaDor"
        'RegisterToolStripMenuItem
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.RegisterToolStripMenuItem.Text = "Register"
        'StatusStrip
        Me.StatusStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLabel, Me.lbCopyright})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 439)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(487, 25)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 10
        Me.StatusStrip.Text = "StatusStrip"
        'statusLabel
        Me.statusLabel.ActiveLinkColor = System.Drawing.Color.Black
        Me.statusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.statusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.statusLabel.Image = My.Resources.Resources.warning16
        Me.statusLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.statusLabel.IsLink = True
        Me.statusLabel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.statusLabel.LinkColor = System.Drawing.Color.Black
        Me.statusLabel.Name = "statusLabel"
        Me.statusLabel.Size = New System.Drawing.Size(328, 20)
        Me.statusLabel.Spring = True
        Me.statusLabel.Text = "NOT ACTIVATED"
        Me.statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.statusLabel.ToolTipText = "Activate Full Version"
        Me.statusLabel.VisitedLinkColor = System.Drawing.Color.Black
        'lbCopyright
        Me.lbCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.lbCopyright.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lbCopyright.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.lbCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(144, 20)
        Me.lbCopyright.Text = "Copyright © GARNOVO Software."
        'picHelp
        Me.picHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHelp.Image = My.Resources.Resources.question48
        Me.picHelp.Location = New System.Drawing.Point(432, 1)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(48, 48)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 34
        Me.picHelp.TabStop = False
        Me.Tip.SetToolTip(Me.picHelp, "Help")
        'ScGraphDemo1
        Me.ScGraphDemo1.FillColor1 = System.Drawing.Color.Red
        Me.ScGraphDemo1.FillColor2 = System.Drawing.Color.Black
        Me.ScGraphDemo1.ForeColor = System.Drawing.Color.White
        Me.ScGraphDemo1.GridColor = System.Drawing.Color.Black
        Me.ScGraphDemo1.Location = New System.Drawing.Point(5, 38)
        Me.ScGraphDemo1.MaxValue = 1
        Me.ScGraphDemo1.MaxVisibleValue = 1
        Me.ScGraphDemo1.Name = "ScGraphDemo1"
        Me.ScGraphDemo1.ShadowColor = System.Drawing.Color.Black
        Me.ScGraphDemo1.Size = New System.Drawing.Size(231, 105)
        Me.ScGraphDemo1.TabIndex = 109
        Me.Tip.SetToolTip(Me.ScGraphDemo1, "Default, Not Optimized Connection")
        'ScGraphDemo2
        Me.ScGraphDemo2.FillColor1 = System.Drawing.Color.CornflowerBlue
        Me.ScGraphDemo2.FillColor2 = System.Drawing.Color.Black
        Me.ScGraphDemo2.ForeColor = System.Drawing.Color.White
        Me.ScGraphDemo2.GridColor = System.Drawing.Color.Black
        Me.ScGraphDemo2.Location = New System.Drawing.Point(242, 38)
        Me.ScGraphDemo2.MaxValue = 1
        Me.ScGraphDemo2.MaxVisibleValue = 1
        Me.ScGraphDemo2.Name = "ScGraphDemo2"
        Me.ScGraphDemo2.ShadowColor = System.Drawing.Color.Black
        Me.ScGraphDemo2.Size = New System.Drawing.Size(231, 105)
        Me.ScGraphDemo2.TabIndex = 109
        Me.Tip.SetToolTip(Me.ScGraphDemo2, "Optimized Connection")
        'btAnalyze
        Me.btAnalyze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btAnalyze.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAnalyze.Image = My.Resources.Resources.Tools32
        Me.btAnalyze.InnerBorderColor = System.Drawing.Color.White
        Me.btAnalyze.Location = New System.Drawing.Point(5, 9)
        Me.btAnalyze.Name = "btAnalyze"
        Me.btAnalyze.OpacityNormal = 127
        Me.btAnalyze.OpacityPressed = 204
        Me.btAnalyze.OuterBorderColor = System.Drawing.Color.Black
        Me.btAnalyze.RadiusButton = 3
        Me.btAnalyze.Size = New System.Drawing.Size(147, 43)
        Me.btAnalyze.TabIndex = 10
        Me.btAnalyze.Text = "Analyze Settings"
        Me.btAnalyze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Tip.SetToolTip(Me.btAnalyze, "Analyze Current Settings")
        'btOptimize
        Me.btOptimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btOptimize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOptimize.Image = CType(resources.GetObject("btOptimize.Image"), System.Drawing.Image)
        Me.btOptimize.InnerBorderColor = System.Drawing.Color.White
        Me.btOptimize.Location = New System.Drawing.Point(156, 9)
        Me.btOptimize.Name = "btOptimize"
        Me.btOptimize.OpacityNormal = 127
        Me.btOptimize.OpacityPressed = 204
        Me.btOptimize.OuterBorderColor = System.Drawing.Color.Black
        Me.btOptimize.RadiusButton = 3
        Me.btOptimize.Size = New System.Drawing.Size(96, 43)
        Me.btOptimize.TabIndex = 10
        Me.btOptimize.Text = " Optimize"
        Me.btOptimize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Tip.SetToolTip(Me.btOptimize, "Optimize using the selected optimization mode")
        'btApplyChanges
        Me.btApplyChanges.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btApplyChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApplyChanges.Image = CType(resources.GetObject("btApplyChanges.Image"), System.Drawing.Image)
        Me.btApplyChanges.InnerBorderColor = System.Drawing.Color.White
        Me.btApplyChanges.Location = New System.Drawing.Point(256, 9)
        Me.btApplyChanges.Name = "btApplyChanges"
        Me.btApplyChanges.OpacityNormal = 127
        Me.btApplyChanges.OpacityPressed = 204
        Me.btApplyChanges.OuterBorderColor = System.Drawing.Color.Black
        Me.btApplyChanges.RadiusButton = 3
        Me.btApplyChanges.Size = New System.Drawing.Size(128, 43)
        Me.btApplyChanges.TabIndex = 11
        Me.btApplyChanges.Text = "Apply Changes"
        Me.btApplyChanges.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Tip.SetToolTip(Me.btApplyChanges, "Apply settings to your system")
        'btExit
        Me.btExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExit.Image = CType(resources.GetObject("btExit.Image"), System.Drawing.Image)
        Me.btExit.InnerBorderColor = System.Drawing.Color.White
        Me.btExit.Location = New System.Drawing.Point(388, 9)
        Me.btExit.Name = "btExit"
        Me.btExit.OpacityNormal = 127
        Me.btExit.OpacityPressed = 204
        Me.btExit.OuterBorderColor = System.Drawing.Color.Black
        Me.btExit.RadiusButton = 3
        Me.btExit.Size = New System.Drawing.Size(91, 43)
        Me.btExit.TabIndex = 12
        Me.btExit.Text = " Exit"
        Me.btExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Tip.SetToolTip(Me.btExit, "Exit DaldaDor")
        'lbInfo
        Me.lbInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInfo.ForeColor = System.Drawing.Color.White
        Me.lbInfo.Location = New System.Drawing.Point(295, 58)
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(142, 15)
        Me.lbInfo.TabIndex = 19
        Me.lbInfo.Text = "Ready..."
        Me.lbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbInfo.Visible = False
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Panel1.Controls.Add(Me.lnkEnterKey)
        Me.Panel1.Controls.Add(Me.MyGroupBoxDemo)
        Me.Panel1.Controls.Add(Me.MyPanelInfo)
        Me.Panel1.Controls.Add(Me.BoxActivation)
        Me.Panel1.Controls.Add(Me.picTopLogo)
        Me.Panel1.Controls.Add(Me.picHelp)
        Me.Panel1.Controls.Add(Me.lnkUnlock)
        Me.Panel1.Controls.Add(Me.lbInfo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(488, 75)
        Me.Panel1.TabIndex = 15
        'lnkEnterKey
        Me.lnkEnterKey.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkEnterKey.BackColor = System.Drawing.Color.Transparent
        Me.lnkEnterKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkEnterKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEnterKey.LinkColor = System.Drawing.Color.White
        Me.lnkEnterKey.Location = New System.Drawing.Point(273, 7)
        Me.lnkEnterKey.Name = "lnkEnterKey"
        Me.lnkEnterKey.Size = New System.Drawing.Size(149, 13)
        Me.lnkEnterKey.TabIndex = 112
        Me.lnkEnterKey.TabStop = True
        Me.lnkEnterKey.Text = "Enter Full Activation Key"
        Me.lnkEnterKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkEnterKey.Visible = False
        'MyGroupBoxDemo
        Me.MyGroupBoxDemo.BackColor = System.Drawing.Color.CornflowerBlue
        Me.MyGroupBoxDemo.BorderColor = System.Drawing.Color.RoyalBlue
        Me.MyGroupBoxDemo.Controls.Add(Me.Label26)
        Me.MyGroupBoxDemo.Controls.Add(Me.Label25)
        Me.MyGroupBoxDemo.Controls.Add(Me.ScGraphDemo1)
        Me.MyGroupBoxDemo.Controls.Add(Me.ScGraphDemo2)
        Me.MyGroupBoxDemo.FillColor = System.Drawing.Color.White
        Me.MyGroupBoxDemo.FillColor2 = System.Drawing.Color.RoyalBlue
        Me.MyGroupBoxDemo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyGroupBoxDemo.Location = New System.Drawing.Point(3, 289)
        Me.MyGroupBoxDemo.Name = "MyGroupBoxDemo"
        Me.MyGroupBoxDemo.ShadowColor = System.Drawing.Color.White
        Me.MyGroupBoxDemo.Size = New System.Drawing.Size(480, 148)
        Me.MyGroupBoxDemo.TabIndex = 111
        Me.MyGroupBoxDemo.TabStop = False
        Me.MyGroupBoxDemo.Text = "InternetADVISOR: ""DaldaDor can really make a difference to your Internet conn" & _
            "ection"""
        Me.MyGroupBoxDemo.TitleHeight = 50
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.Black
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(244, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(227, 11)
        Me.Label26.TabIndex = 110
        Me.Label26.Text = "After Optimization:  STABLE, FASTER connection."
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.Black
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(7, 131)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(227, 11)
        Me.Label25.TabIndex = 110
        Me.Label25.Text = "No Optimization:  FRAGMENTED, SLOW connection"
        'MyPanelInfo
        Me.MyPanelInfo.BorderColor = System.Drawing.Color.RoyalBlue
        Me.MyPanelInfo.FillColor = System.Drawing.Color.CornflowerBlue
        Me.MyPanelInfo.FillColor2 = System.Drawing.Color.Black
        Me.MyPanelInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPanelInfo.ForeColor = System.Drawing.Color.White
        Me.MyPanelInfo.Location = New System.Drawing.Point(272, 52)
        Me.MyPanelInfo.Name = "MyPanelInfo"
        Me.MyPanelInfo.ShadowColor = System.Drawing.Color.Black
        Me.MyPanelInfo.Size = New System.Drawing.Size(210, 43)
        Me.MyPanelInfo.TabIndex = 107
        Me.MyPanelInfo.Title = "Ready..."
        Me.MyPanelInfo.TitleHeight = 42
        Me.MyPanelInfo.Visible = False
        'BoxActivation
        Me.BoxActivation.BackColor = System.Drawing.Color.CornflowerBlue
        Me.BoxActivation.BorderColor = System.Drawing.Color.RoyalBlue
        Me.BoxActivation.Controls.Add(Me.lnkPurchaseKey)
        Me.BoxActivation.Controls.Add(Me.Label6)
        Me.BoxActivation.Controls.Add(Me.Label5)
        Me.BoxActivation.Controls.Add(Me.btActivationExit)
        Me.BoxActivation.Controls.Add(Me.lnkGetDemoKey)
        Me.BoxActivation.Controls.Add(Me.txtEmail)
        Me.BoxActivation.Controls.Add(Me.txtKey)
        Me.BoxActivation.Controls.Add(Me.btActivationOK)
        Me.BoxActivation.Controls.Add(Me.picture)
        Me.BoxActivation.FillColor = System.Drawing.Color.White
        Me.BoxActivation.FillColor2 = System.Drawing.Color.RoyalBlue
        Me.BoxActivation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxActivation.Location = New System.Drawing.Point(158, 93)
        Me.BoxActivation.Name = "BoxActivation"
        Me.BoxActivation.ShadowColor = System.Drawing.Color.White
        Me.BoxActivation.Size = New System.Drawing.Size(324, 192)
        Me.BoxActivation.TabIndex = 106
        Me.BoxActivation.TabStop = False
        Me.BoxActivation.Text = "Enter Activation Info"
        Me.BoxActivation.TitleHeight = 54
        Me.BoxActivation.Visible = False
        'lnkPurchaseKey
        Me.lnkPurchaseKey.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkPurchaseKey.BackColor = System.Drawing.Color.Transparent
        Me.lnkPurchaseKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkPurchaseKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkPurchaseKey.LinkColor = System.Drawing.Color.White
        Me.lnkPurchaseKey.Location = New System.Drawing.Point(85, 148)
        Me.lnkPurchaseKey.Name = "lnkPurchaseKey"
        Me.lnkPurchaseKey.Size = New System.Drawing.Size(178, 13)
        Me.lnkPurchaseKey.TabIndex = 8
        Me.lnkPurchaseKey.TabStop = True
        Me.lnkPurchaseKey.Text = "Purchase Full Activation Key"
        Me.lnkPurchaseKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Activation Key"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Email"
        'btActivationExit
        Me.btActivationExit.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btActivationExit.BorderColor = System.Drawing.Color.Blue
        Me.btActivationExit.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btActivationExit.FillColor2 = System.Drawing.Color.Black
        Me.btActivationExit.Flashing = False
        Me.btActivationExit.FlatAppearance.BorderSize = 0
        Me.btActivationExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btActivationExit.ForeColor = System.Drawing.Color.White
        Me.btActivationExit.Image = CType(resources.GetObject("btActivationExit.Image"), System.Drawing.Image)
        Me.btActivationExit.Location = New System.Drawing.Point(231, 101)
        Me.btActivationExit.Name = "btActivationExit"
        Me.btActivationExit.ShadowColor = System.Drawing.Color.Black
        Me.btActivationExit.Size = New System.Drawing.Size(82, 35)
        Me.btActivationExit.TabIndex = 7
        Me.btActivationExit.Text = "Exit"
        Me.btActivationExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btActivationExit.UseVisualStyleBackColor = False
        Me.btActivationExit.Visible = False
        'lnkGetDemoKey
        Me.lnkGetDemoKey.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lnkGetDemoKey.BackColor = System.Drawing.Color.Transparent
        Me.lnkGetDemoKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkGetDemoKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGetDemoKey.LinkColor = System.Drawing.Color.White
        Me.lnkGetDemoKey.Location = New System.Drawing.Point(85, 166)
        Me.lnkGetDemoKey.Name = "lnkGetDemoKey"
        Me.lnkGetDemoKey.Size = New System.Drawing.Size(178, 13)
        Me.lnkGetDemoKey.TabIndex = 8
        Me.lnkGetDemoKey.TabStop = True
        Me.lnkGetDemoKey.Text = "Use Free Demo Key (limited)"
        Me.lnkGetDemoKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtEmail
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(84, 46)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(204, 21)
        Me.txtEmail.TabIndex = 6
        Me.txtEmail.Text = "required"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtKey
        Me.txtKey.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.Location = New System.Drawing.Point(84, 69)
        Me.txtKey.MaxLength = 19
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(204, 21)
        Me.txtKey.TabIndex = 6
        Me.txtKey.Text = "0000-0000-0000-0000"
        Me.txtKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'btActivationOK
        Me.btActivationOK.Enabled = False
        Me.btActivationOK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btActivationOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btActivationOK.InnerBorderColor = System.Drawing.Color.White
        Me.btActivationOK.Location = New System.Drawing.Point(84, 101)
        Me.btActivationOK.Name = "btActivationOK"
        Me.btActivationOK.OpacityNormal = 127
        Me.btActivationOK.OpacityPressed = 204
        Me.btActivationOK.OuterBorderColor = System.Drawing.Color.Black
        Me.btActivationOK.RadiusButton = 3
        Me.btActivationOK.Size = New System.Drawing.Size(204, 35)
        Me.btActivationOK.TabIndex = 7
        Me.btActivationOK.Text = "Continue  "
        'picture
        Me.picture.BackColor = System.Drawing.Color.Transparent
        Me.picture.Image = CType(resources.GetObject("picture.Image"), System.Drawing.Image)
        Me.picture.Location = New System.Drawing.Point(7, 4)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(32, 32)
        Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picture.TabIndex = 0
        Me.picture.TabStop = False
        'picTopLogo
        Me.picTopLogo.BackColor = System.Drawing.Color.Transparent
        Me.picTopLogo.Image = CType(resources.GetObject("picTopLogo.Image"), System.Drawing.Image)
        Me.picTopLogo.Location = New System.Drawing.Point(1, 0)
        Me.picTopLogo.Name = "picTopLogo"
        Me.picTopLogo.Size = New System.Drawing.Size(230, 75)
        Me.picTopLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picTopLogo.TabIndex = 105
        Me.picTopLogo.TabStop = False
        'lnkUnlock
        Me.lnkUnlock.ActiveLinkColor = System.Drawing.Color.White
        Me.lnkUnlock.AutoSize = True
        Me.lnkUnlock.BackColor = System.Drawing.Color.Transparent
        Me.lnkUnlock.LinkColor = System.Drawing.Color.White
        Me.lnkUnlock.Location = New System.Drawing.Point(370, 223)
        Me.lnkUnlock.Name = "lnkUnlock"
        Me.lnkUnlock.Size = New System.Drawing.Size(111, 13)
        Me.lnkUnlock.TabIndex = 103
        Me.lnkUnlock.TabStop = True
        Me.lnkUnlock.Text = "Unlock DaldaDor"
        Me.lnkUnlock.Visible = False
        Me.lnkUnlock.VisitedLinkColor = System.Drawing.Color.White
        'GroupBox5
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.btAnalyze)
        Me.GroupBox5.Controls.Add(Me.btOptimize)
        Me.GroupBox5.Controls.Add(Me.btApplyChanges)
        Me.GroupBox5.Controls.Add(Me.btExit)
        Me.GroupBox5.Controls.Add(Me.btStartWizard)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 384)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(484, 56)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        'btStartWizard
        Me.btStartWizard.BackColor = System.Drawing.SystemColors.Control
        Me.btStartWizard.BorderColor = System.Drawing.Color.Blue
        Me.btStartWizard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btStartWizard.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btStartWizard.FillColor2 = System.Drawing.Color.Black
        Me.btStartWizard.Flashing = False
        Me.btStartWizard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStartWizard.ForeColor = System.Drawing.Color.White
        Me.btStartWizard.Image = My.Resources.Resources.DaldaDorCircleBorderGlass
        Me.btStartWizard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btStartWizard.Location = New System.Drawing.Point(6, 9)
        Me.btStartWizard.Name = "btStartWizard"
        Me.btStartWizard.ShadowColor = System.Drawing.Color.Black
        Me.btStartWizard.Size = New System.Drawing.Size(132, 43)
        Me.btStartWizard.TabIndex = 10
        Me.btStartWizard.Text = "Start Wizard"
        Me.btStartWizard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btStartWizard.UseVisualStyleBackColor = False
        Me.btStartWizard.Visible = False
        'picCorner
        Me.picCorner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCorner.Image = CType(resources.GetObject("picCorner.Image"), System.Drawing.Image)
        Me.picCorner.Location = New System.Drawing.Point(471, 443)
        Me.picCorner.Name = "picCorner"
        Me.picCorner.Size = New System.Drawing.Size(16, 16)
        Me.picCorner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCorner.TabIndex = 34
        Me.picCorner.TabStop = False
        'activTimer
        Me.activTimer.Interval = 10000
        'pBar
        Me.pBar.BackColor = System.Drawing.Color.Gainsboro
        Me.pBar.FillColor1 = System.Drawing.Color.LimeGreen
        Me.pBar.FillColor2 = System.Drawing.Color.DarkGreen
        Me.pBar.Location = New System.Drawing.Point(272, 80)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(208, 19)
        Me.pBar.TabIndex = 17
        Me.pBar.Value = 12
        'DaldaDor
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(487, 464)
        Me.Controls.Add(Me.picCorner)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.GroupBox5)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DaldaDor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaldaDor 10.0"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grupInfo.ResumeLayout(False)
        Me.grupInfo.PerformLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupStep3.ResumeLayout(False)
        Me.groupStep2.ResumeLayout(False)
        Me.groupStep2.PerformLayout()
        CType(Me.picOptimization, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupStep1.ResumeLayout(False)
        Me.groupStep1.PerformLayout()
        CType(Me.picConnType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.groupPicConnection.ResumeLayout(False)
        CType(Me.picConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.numMaxDupAck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MyGroupBoxDemo.ResumeLayout(False)
        Me.BoxActivation.ResumeLayout(False)
        Me.BoxActivation.PerformLayout()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTopLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.picCorner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
