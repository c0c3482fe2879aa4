Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Alarmclock")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Calculator")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("SeltaVik")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Synchronize")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Resolution")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("End program")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Shutdown system")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.tabcon = New System.Windows.Forms.TabControl()
        Me.tbpAbout = New System.Windows.Forms.TabPage()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.llbMail = New System.Windows.Forms.LinkLabel()
        Me.llbVb = New System.Windows.Forms.LinkLabel()
        Me.lblLic = New System.Windows.Forms.Label()
        Me.lblFree = New System.Windows.Forms.Label()
        Me.lblCop = New System.Windows.Forms.Label()
        Me.lblApp = New System.Windows.Forms.Label()
        Me.picLog = New System.Windows.Forms.PictureBox()
        Me.tbpStart = New System.Windows.Forms.TabPage()
        Me.nudBulb = New System.Windows.Forms.NumericUpDown()
        Me.lblBulbs = New System.Windows.Forms.Label()
        Me.cbxShutdown = New System.Windows.Forms.ComboBox()
        Me.lblMenu = New System.Windows.Forms.Label()
        Me.lblShutdown = New System.Windows.Forms.Label()
        Me.chkHelp = New System.Windows.Forms.CheckBox()
        Me.lvwMenu = New System.Windows.Forms.ListView()
        Me.chdMenu = New System.Windows.Forms.ColumnHeader()
        Me.lblWhen = New System.Windows.Forms.Label()
        Me.chkTemp = New System.Windows.Forms.CheckBox()
        Me.chkStart = New System.Windows.Forms.CheckBox()
        Me.tbpMail = New System.Windows.Forms.TabPage()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblAuthorization = New System.Windows.Forms.Label()
        Me.lblHost = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.nudPort = New System.Windows.Forms.NumericUpDown()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.tbpHotkey = New System.Windows.Forms.TabPage()
        Me.lblStartKey = New System.Windows.Forms.Label()
        Me.lblStartHot = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.lstStartKey = New System.Windows.Forms.ListBox()
        Me.lblCalcKey = New System.Windows.Forms.Label()
        Me.lblCalcHot = New System.Windows.Forms.Label()
        Me.lblCalc = New System.Windows.Forms.Label()
        Me.lstCalcKey = New System.Windows.Forms.ListBox()
        Me.lblAlarmKey = New System.Windows.Forms.Label()
        Me.lblAlarmHot = New System.Windows.Forms.Label()
        Me.lblAlarm = New System.Windows.Forms.Label()
        Me.lstAlarmKey = New System.Windows.Forms.ListBox()
        Me.lblHotkey = New System.Windows.Forms.Label()
        Me.tbpImport = New System.Windows.Forms.TabPage()
        Me.cbxActivation = New System.Windows.Forms.ComboBox()
        Me.lblActivation = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.lblImport = New System.Windows.Forms.Label()
        Me.cboImport = New System.Windows.Forms.ComboBox()
        Me.tbpFTP = New System.Windows.Forms.TabPage()
        Me.mtbEncrypt = New System.Windows.Forms.MaskedTextBox()
        Me.lblEncrypt = New System.Windows.Forms.Label()
        Me.btnFiles = New System.Windows.Forms.Button()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.lblFTP = New System.Windows.Forms.Label()
        Me.lblFTPpath = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.nudFTPport = New System.Windows.Forms.NumericUpDown()
        Me.mtbPass = New System.Windows.Forms.MaskedTextBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.txtFTP = New System.Windows.Forms.TextBox()
        Me.txtFTPpath = New System.Windows.Forms.TextBox()
        Me.tbpScreen = New System.Windows.Forms.TabPage()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblRefresh = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.cboRefresh = New System.Windows.Forms.ComboBox()
        Me.lblSelResolution = New System.Windows.Forms.Label()
        Me.lvwResolut = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.cboResolution = New System.Windows.Forms.ComboBox()
        Me.lblResolution = New System.Windows.Forms.Label()
        Me.tbpLogs = New System.Windows.Forms.TabPage()
        Me.lvwLogs = New System.Windows.Forms.ListView()
        Me.chdLog = New System.Windows.Forms.ColumnHeader()
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.bgwDownload = New System.ComponentModel.BackgroundWorker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.timImport = New System.Windows.Forms.Timer(Me.components)
        Me.tabcon.SuspendLayout()
        Me.tbpAbout.SuspendLayout()
        CType(Me.picLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStart.SuspendLayout()
        CType(Me.nudBulb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpMail.SuspendLayout()
        CType(Me.nudPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpHotkey.SuspendLayout()
        Me.tbpImport.SuspendLayout()
        Me.tbpFTP.SuspendLayout()
        CType(Me.nudFTPport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpScreen.SuspendLayout()
        Me.tbpLogs.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(324, 205)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 24)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSave.Location = New System.Drawing.Point(226, 205)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Apply"
        '
        'tabcon
        '
        Me.tabcon.Controls.Add(Me.tbpAbout)
        Me.tabcon.Controls.Add(Me.tbpStart)
        Me.tabcon.Controls.Add(Me.tbpMail)
        Me.tabcon.Controls.Add(Me.tbpHotkey)
        Me.tabcon.Controls.Add(Me.tbpImport)
        Me.tabcon.Controls.Add(Me.tbpFTP)
        Me.tabcon.Controls.Add(Me.tbpScreen)
        Me.tabcon.Controls.Add(Me.tbpLogs)
        Me.tabcon.Location = New System.Drawing.Point(0, 0)
        Me.tabcon.Name = "tabcon"
        Me.tabcon.SelectedIndex = 0
        Me.tabcon.Size = New System.Drawing.Size(432, 199)
        Me.tabcon.TabIndex = 3
        '
        'tbpAbout
        '
        Me.tbpAbout.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpAbout.Controls.Add(Me.lblUpdate)
        Me.tbpAbout.Controls.Add(Me.llbMail)
        Me.tbpAbout.Controls.Add(Me.llbVb)
        Me.tbpAbout.Controls.Add(Me.lblLic)
        Me.tbpAbout.Controls.Add(Me.lblFree)
        Me.tbpAbout.Controls.Add(Me.lblCop)
        Me.tbpAbout.Controls.Add(Me.lblApp)
        Me.tbpAbout.Controls.Add(Me.picLog)
        Me.tbpAbout.Location = New System.Drawing.Point(4, 22)
        Me.tbpAbout.Name = "tbpAbout"
        Me.tbpAbout.Size = New System.Drawing.Size(424, 173)
        Me.tbpAbout.TabIndex = 0
        Me.tbpAbout.Text = "  About  "
        '
        'lblUpdate
        '
        Me.lblUpdate.AutoSize = true
        Me.lblUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblUpdate.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.lblUpdate.Location = New System.Drawing.Point(108, 88)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(193, 13)
        Me.lblUpdate.TabIndex = 2
        Me.lblUpdate.Tag = "check"
        Me.lblUpdate.Text = "check availability of new version"
        '
        'llbMail
        '
        Me.llbMail.ActiveLinkColor = System.Drawing.Color.MediumVioletRed
        Me.llbMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.llbMail.LinkColor = System.Drawing.Color.MediumSlateBlue
        Me.llbMail.Location = New System.Drawing.Point(108, 131)
        Me.llbMail.Name = "llbMail"
        Me.llbMail.Size = New System.Drawing.Size(158, 24)
        Me.llbMail.TabIndex = 3
        Me.llbMail.TabStop = true
        Me.llbMail.Text = "mailto:support@toolmaker.example"
        Me.llbMail.VisitedLinkColor = System.Drawing.Color.MediumPurple
        '
        'llbVb
        '
        Me.llbVb.ActiveLinkColor = System.Drawing.Color.MediumVioletRed
        Me.llbVb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.llbVb.LinkColor = System.Drawing.Color.MediumSlateBlue
        Me.llbVb.Location = New System.Drawing.Point(280, 131)
        Me.llbVb.Name = "llbVb"
        Me.llbVb.Size = New System.Drawing.Size(124, 24)
        Me.llbVb.TabIndex = 4
        Me.llbVb.TabStop = true
        Me.llbVb.Text = "http://vb.toolmaker.example"
        Me.llbVb.VisitedLinkColor = System.Drawing.Color.MediumPurple
        '
        'lblLic
        '
        Me.lblLic.AutoSize = true
        Me.lblLic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblLic.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.lblLic.Location = New System.Drawing.Point(253, 60)
        Me.lblLic.Name = "lblLic"
        Me.lblLic.Size = New System.Drawing.Size(143, 13)
        Me.lblLic.TabIndex = 1
        Me.lblLic.Text = "read licence conditions."
        '
        'lblFree
        '
        Me.lblFree.AutoSize = true
        Me.lblFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblFree.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.lblFree.Location = New System.Drawing.Point(108, 60)
        Me.lblFree.Name = "lblFree"
        Me.lblFree.Size = New System.Drawing.Size(152, 13)
        Me.lblFree.TabIndex = 11
        Me.lblFree.Text = "This product is freeware, "
        '
        'lblCop
        '
        Me.lblCop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblCop.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.lblCop.Location = New System.Drawing.Point(108, 36)
        Me.lblCop.Name = "lblCop"
        Me.lblCop.Size = New System.Drawing.Size(288, 24)
        Me.lblCop.TabIndex = 10
        Me.lblCop.Text = "Copyright © 2003-2006 by Petr Svoboda. "
        '
        'lblApp
        '
        Me.lblApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblApp.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.lblApp.Location = New System.Drawing.Point(108, 20)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(296, 24)
        Me.lblApp.TabIndex = 9
        Me.lblApp.Text = "ZJsoftware   SeltaVik   Version 3.0.1"
        '
        'picLog
        '
        Me.picLog.Image = My.Resources.Resources.ZJSlogo
        Me.picLog.Location = New System.Drawing.Point(20, 28)
        Me.picLog.Name = "picLog"
        Me.picLog.Size = New System.Drawing.Size(80, 80)
        Me.picLog.TabIndex = 12
        Me.picLog.TabStop = false
        '
        'tbpStart
        '
        Me.tbpStart.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpStart.Controls.Add(Me.nudBulb)
        Me.tbpStart.Controls.Add(Me.lblBulbs)
        Me.tbpStart.Controls.Add(Me.cbxShutdown)
        Me.tbpStart.Controls.Add(Me.lblMenu)
        Me.tbpStart.Controls.Add(Me.lblShutdown)
        Me.tbpStart.Controls.Add(Me.chkHelp)
        Me.tbpStart.Controls.Add(Me.lvwMenu)
        Me.tbpStart.Controls.Add(Me.lblWhen)
        Me.tbpStart.Controls.Add(Me.chkTemp)
        Me.tbpStart.Controls.Add(Me.chkStart)
        Me.tbpStart.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.tbpStart.ForeColor = System.Drawing.Color.Black
        Me.tbpStart.Location = New System.Drawing.Point(4, 22)
        Me.tbpStart.Name = "tbpStart"
        Me.tbpStart.Size = New System.Drawing.Size(424, 173)
        Me.tbpStart.TabIndex = 1
        Me.tbpStart.Text = "  StartUp  "
        '
        'nudBulb
        '
        Me.nudBulb.Location = New System.Drawing.Point(177, 95)
        Me.nudBulb.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudBulb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBulb.Name = "nudBulb"
        Me.nudBulb.Size = New System.Drawing.Size(29, 21)
        Me.nudBulb.TabIndex = 12
        Me.nudBulb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblBulbs
        '
        Me.lblBulbs.AutoSize = true
        Me.lblBulbs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblBulbs.ForeColor = System.Drawing.Color.DimGray
        Me.lblBulbs.Location = New System.Drawing.Point(20, 98)
        Me.lblBulbs.Name = "lblBulbs"
        Me.lblBulbs.Size = New System.Drawing.Size(158, 14)
        Me.lblBulbs.TabIndex = 15
        Me.lblBulbs.Text = "Number of bulbs in SysTray"
        '
        'cbxShutdown
        '
        Me.cbxShutdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxShutdown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbxShutdown.FormattingEnabled = true
        Me.cbxShutdown.Location = New System.Drawing.Point(72, 140)
        Me.cbxShutdown.Name = "cbxShutdown"
        Me.cbxShutdown.Size = New System.Drawing.Size(135, 22)
        Me.cbxShutdown.TabIndex = 14
        '
        'lblMenu
        '
        Me.lblMenu.AutoSize = true
        Me.lblMenu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblMenu.ForeColor = System.Drawing.Color.DimGray
        Me.lblMenu.Location = New System.Drawing.Point(234, 11)
        Me.lblMenu.Name = "lblMenu"
        Me.lblMenu.Size = New System.Drawing.Size(153, 14)
        Me.lblMenu.TabIndex = 11
        Me.lblMenu.Text = "Choose main menu items:"
        '
        'lblShutdown
        '
        Me.lblShutdown.AutoSize = true
        Me.lblShutdown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblShutdown.ForeColor = System.Drawing.Color.DimGray
        Me.lblShutdown.Location = New System.Drawing.Point(20, 123)
        Me.lblShutdown.Name = "lblShutdown"
        Me.lblShutdown.Size = New System.Drawing.Size(156, 14)
        Me.lblShutdown.TabIndex = 9
        Me.lblShutdown.Text = "Shutdown system options:"
        '
        'chkHelp
        '
        Me.chkHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHelp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.chkHelp.Location = New System.Drawing.Point(23, 61)
        Me.chkHelp.Name = "chkHelp"
        Me.chkHelp.Size = New System.Drawing.Size(195, 24)
        Me.chkHelp.TabIndex = 7
        Me.chkHelp.Text = "Reactivate help of first launch"
        '
        'lvwMenu
        '
        Me.lvwMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer))
        Me.lvwMenu.CheckBoxes = true
        Me.lvwMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdMenu})
        Me.lvwMenu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lvwMenu.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.ToolTipText = "Záleží"
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        Me.lvwMenu.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7})
        Me.lvwMenu.LabelWrap = false
        Me.lvwMenu.Location = New System.Drawing.Point(237, 30)
        Me.lvwMenu.MultiSelect = false
        Me.lvwMenu.Name = "lvwMenu"
        Me.lvwMenu.Scrollable = false
        Me.lvwMenu.Size = New System.Drawing.Size(164, 132)
        Me.lvwMenu.TabIndex = 9
        Me.lvwMenu.UseCompatibleStateImageBehavior = false
        Me.lvwMenu.View = System.Windows.Forms.View.Details
        '
        'chdMenu
        '
        Me.chdMenu.Text = "MenuItem"
        Me.chdMenu.Width = 165
        '
        'lblWhen
        '
        Me.lblWhen.AutoSize = true
        Me.lblWhen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblWhen.ForeColor = System.Drawing.Color.DimGray
        Me.lblWhen.Location = New System.Drawing.Point(20, 11)
        Me.lblWhen.Name = "lblWhen"
        Me.lblWhen.Size = New System.Drawing.Size(122, 14)
        Me.lblWhen.TabIndex = 5
        Me.lblWhen.Text = "When system starts:"
        '
        'chkTemp
        '
        Me.chkTemp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTemp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.chkTemp.Location = New System.Drawing.Point(23, 43)
        Me.chkTemp.Name = "chkTemp"
        Me.chkTemp.Size = New System.Drawing.Size(195, 24)
        Me.chkTemp.TabIndex = 6
        Me.chkTemp.Text = "Clean Temp folder next start"
        '
        'chkStart
        '
        Me.chkStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.chkStart.ForeColor = System.Drawing.Color.Black
        Me.chkStart.Location = New System.Drawing.Point(23, 25)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(195, 24)
        Me.chkStart.TabIndex = 5
        Me.chkStart.Text = "Launch SeltaVik to systray"
        '
        'tbpMail
        '
        Me.tbpMail.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpMail.Controls.Add(Me.txtEmail)
        Me.tbpMail.Controls.Add(Me.lblAuthorization)
        Me.tbpMail.Controls.Add(Me.lblHost)
        Me.tbpMail.Controls.Add(Me.lblAccount)
        Me.tbpMail.Controls.Add(Me.nudPort)
        Me.tbpMail.Controls.Add(Me.txtPassword)
        Me.tbpMail.Controls.Add(Me.txtUsername)
        Me.tbpMail.Controls.Add(Me.txtHost)
        Me.tbpMail.Location = New System.Drawing.Point(4, 22)
        Me.tbpMail.Name = "tbpMail"
        Me.tbpMail.Size = New System.Drawing.Size(424, 173)
        Me.tbpMail.TabIndex = 5
        Me.tbpMail.Text = "  Email  "
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = true
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(23, 101)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(174, 21)
        Me.txtEmail.TabIndex = 50
        Me.txtEmail.Text = "name@domain.com"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAuthorization
        '
        Me.lblAuthorization.AutoSize = true
        Me.lblAuthorization.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblAuthorization.ForeColor = System.Drawing.Color.DimGray
        Me.lblAuthorization.Location = New System.Drawing.Point(224, 50)
        Me.lblAuthorization.Name = "lblAuthorization"
        Me.lblAuthorization.Size = New System.Drawing.Size(149, 14)
        Me.lblAuthorization.TabIndex = 49
        Me.lblAuthorization.Text = "Username and password:"
        '
        'lblHost
        '
        Me.lblHost.AutoSize = true
        Me.lblHost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblHost.ForeColor = System.Drawing.Color.DimGray
        Me.lblHost.Location = New System.Drawing.Point(20, 50)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(178, 14)
        Me.lblHost.TabIndex = 48
        Me.lblHost.Text = "SMTP server and default email:"
        '
        'lblAccount
        '
        Me.lblAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblAccount.ForeColor = System.Drawing.Color.DimGray
        Me.lblAccount.Location = New System.Drawing.Point(23, 12)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(378, 14)
        Me.lblAccount.TabIndex = 47
        Me.lblAccount.Text = "Email account for sending emails in Alarmclock"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudPort
        '
        Me.nudPort.BackColor = System.Drawing.Color.White
        Me.nudPort.Location = New System.Drawing.Point(23, 128)
        Me.nudPort.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPort.Name = "nudPort"
        Me.nudPort.Size = New System.Drawing.Size(174, 20)
        Me.nudPort.TabIndex = 41
        Me.nudPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nudPort.Visible = false
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = true
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.Location = New System.Drawing.Point(227, 101)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(88)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(174, 21)
        Me.txtPassword.TabIndex = 43
        Me.txtPassword.Text = "password"
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPassword.UseSystemPasswordChar = true
        '
        'txtUsername
        '
        Me.txtUsername.AcceptsReturn = true
        Me.txtUsername.BackColor = System.Drawing.Color.White
        Me.txtUsername.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUsername.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.txtUsername.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUsername.Location = New System.Drawing.Point(227, 72)
        Me.txtUsername.MaxLength = 50
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUsername.Size = New System.Drawing.Size(174, 21)
        Me.txtUsername.TabIndex = 42
        Me.txtUsername.Text = "username"
        Me.txtUsername.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHost
        '
        Me.txtHost.AcceptsReturn = true
        Me.txtHost.BackColor = System.Drawing.Color.White
        Me.txtHost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHost.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.txtHost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHost.Location = New System.Drawing.Point(23, 72)
        Me.txtHost.MaxLength = 50
        Me.txtHost.Name = "txtHost"
        Me.txtHost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHost.Size = New System.Drawing.Size(174, 21)
        Me.txtHost.TabIndex = 40
        Me.txtHost.Text = "mail.server.com"
        Me.txtHost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbpHotkey
        '
        Me.tbpHotkey.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpHotkey.Controls.Add(Me.lblStartKey)
        Me.tbpHotkey.Controls.Add(Me.lblStartHot)
        Me.tbpHotkey.Controls.Add(Me.lblStart)
        Me.tbpHotkey.Controls.Add(Me.lstStartKey)
        Me.tbpHotkey.Controls.Add(Me.lblCalcKey)
        Me.tbpHotkey.Controls.Add(Me.lblCalcHot)
        Me.tbpHotkey.Controls.Add(Me.lblCalc)
        Me.tbpHotkey.Controls.Add(Me.lstCalcKey)
        Me.tbpHotkey.Controls.Add(Me.lblAlarmKey)
        Me.tbpHotkey.Controls.Add(Me.lblAlarmHot)
        Me.tbpHotkey.Controls.Add(Me.lblAlarm)
        Me.tbpHotkey.Controls.Add(Me.lstAlarmKey)
        Me.tbpHotkey.Controls.Add(Me.lblHotkey)
        Me.tbpHotkey.Location = New System.Drawing.Point(4, 22)
        Me.tbpHotkey.Name = "tbpHotkey"
        Me.tbpHotkey.Size = New System.Drawing.Size(424, 173)
        Me.tbpHotkey.TabIndex = 2
        Me.tbpHotkey.Text = "  HotKey  "
        '
        'lblStartKey
        '
        Me.lblStartKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lblStartKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartKey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblStartKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblStartKey.Location = New System.Drawing.Point(198, 129)
        Me.lblStartKey.Name = "lblStartKey"
        Me.lblStartKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartKey.Size = New System.Drawing.Size(177, 17)
        Me.lblStartKey.TabIndex = 30
        Me.lblStartKey.Text = "CTRL + TAB"
        Me.lblStartKey.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblStartHot
        '
        Me.lblStartHot.BackColor = System.Drawing.Color.GhostWhite
        Me.lblStartHot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartHot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblStartHot.ForeColor = System.Drawing.Color.DimGray
        Me.lblStartHot.Location = New System.Drawing.Point(137, 129)
        Me.lblStartHot.Name = "lblStartHot"
        Me.lblStartHot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartHot.Size = New System.Drawing.Size(58, 17)
        Me.lblStartHot.TabIndex = 29
        Me.lblStartHot.Text = "HotKey: "
        Me.lblStartHot.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.GhostWhite
        Me.lblStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblStart.ForeColor = System.Drawing.Color.DimGray
        Me.lblStart.Location = New System.Drawing.Point(47, 129)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStart.Size = New System.Drawing.Size(75, 17)
        Me.lblStart.TabIndex = 26
        Me.lblStart.Text = "SeltaVik"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstStartKey
        '
        Me.lstStartKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lstStartKey.FormattingEnabled = true
        Me.lstStartKey.Location = New System.Drawing.Point(34, 123)
        Me.lstStartKey.Name = "lstStartKey"
        Me.lstStartKey.Size = New System.Drawing.Size(354, 30)
        Me.lstStartKey.TabIndex = 42
        Me.lstStartKey.Tag = "3"
        '
        'lblCalcKey
        '
        Me.lblCalcKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lblCalcKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcKey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblCalcKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblCalcKey.Location = New System.Drawing.Point(195, 93)
        Me.lblCalcKey.Name = "lblCalcKey"
        Me.lblCalcKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcKey.Size = New System.Drawing.Size(180, 17)
        Me.lblCalcKey.TabIndex = 30
        Me.lblCalcKey.Text = "ALT + C"
        Me.lblCalcKey.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblCalcHot
        '
        Me.lblCalcHot.BackColor = System.Drawing.Color.GhostWhite
        Me.lblCalcHot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcHot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblCalcHot.ForeColor = System.Drawing.Color.DimGray
        Me.lblCalcHot.Location = New System.Drawing.Point(137, 93)
        Me.lblCalcHot.Name = "lblCalcHot"
        Me.lblCalcHot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcHot.Size = New System.Drawing.Size(58, 17)
        Me.lblCalcHot.TabIndex = 29
        Me.lblCalcHot.Text = "HotKey: "
        Me.lblCalcHot.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCalc
        '
        Me.lblCalc.BackColor = System.Drawing.Color.GhostWhite
        Me.lblCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblCalc.ForeColor = System.Drawing.Color.DimGray
        Me.lblCalc.Location = New System.Drawing.Point(47, 93)
        Me.lblCalc.Name = "lblCalc"
        Me.lblCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalc.Size = New System.Drawing.Size(75, 17)
        Me.lblCalc.TabIndex = 25
        Me.lblCalc.Text = "Calculator"
        Me.lblCalc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstCalcKey
        '
        Me.lstCalcKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lstCalcKey.FormattingEnabled = true
        Me.lstCalcKey.Location = New System.Drawing.Point(34, 87)
        Me.lstCalcKey.Name = "lstCalcKey"
        Me.lstCalcKey.Size = New System.Drawing.Size(354, 30)
        Me.lstCalcKey.TabIndex = 41
        Me.lstCalcKey.Tag = "2"
        '
        'lblAlarmKey
        '
        Me.lblAlarmKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lblAlarmKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarmKey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblAlarmKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblAlarmKey.Location = New System.Drawing.Point(198, 57)
        Me.lblAlarmKey.Name = "lblAlarmKey"
        Me.lblAlarmKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarmKey.Size = New System.Drawing.Size(177, 17)
        Me.lblAlarmKey.TabIndex = 40
        Me.lblAlarmKey.Text = "ALT + B"
        Me.lblAlarmKey.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblAlarmHot
        '
        Me.lblAlarmHot.BackColor = System.Drawing.Color.GhostWhite
        Me.lblAlarmHot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarmHot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblAlarmHot.ForeColor = System.Drawing.Color.DimGray
        Me.lblAlarmHot.Location = New System.Drawing.Point(137, 57)
        Me.lblAlarmHot.Name = "lblAlarmHot"
        Me.lblAlarmHot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarmHot.Size = New System.Drawing.Size(58, 17)
        Me.lblAlarmHot.TabIndex = 39
        Me.lblAlarmHot.Text = "HotKey: "
        Me.lblAlarmHot.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAlarm
        '
        Me.lblAlarm.BackColor = System.Drawing.Color.GhostWhite
        Me.lblAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblAlarm.ForeColor = System.Drawing.Color.DimGray
        Me.lblAlarm.Location = New System.Drawing.Point(47, 57)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarm.Size = New System.Drawing.Size(75, 17)
        Me.lblAlarm.TabIndex = 38
        Me.lblAlarm.Text = "AlarmClock"
        Me.lblAlarm.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstAlarmKey
        '
        Me.lstAlarmKey.BackColor = System.Drawing.Color.GhostWhite
        Me.lstAlarmKey.FormattingEnabled = true
        Me.lstAlarmKey.Location = New System.Drawing.Point(34, 52)
        Me.lstAlarmKey.Name = "lstAlarmKey"
        Me.lstAlarmKey.Size = New System.Drawing.Size(354, 30)
        Me.lstAlarmKey.TabIndex = 37
        Me.lstAlarmKey.Tag = "1"
        '
        'lblHotkey
        '
        Me.lblHotkey.BackColor = System.Drawing.Color.GhostWhite
        Me.lblHotkey.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHotkey.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHotkey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHotkey.Location = New System.Drawing.Point(32, 11)
        Me.lblHotkey.Name = "lblHotkey"
        Me.lblHotkey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHotkey.Size = New System.Drawing.Size(369, 29)
        Me.lblHotkey.TabIndex = 30
        Me.lblHotkey.Text = "Place mouse cursor on rectangle of hotkey you would like to change and type new h"& _
            "otkey. Type key Backspace when you want to cancel hotKey."
        '
        'tbpImport
        '
        Me.tbpImport.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpImport.Controls.Add(Me.cbxActivation)
        Me.tbpImport.Controls.Add(Me.lblActivation)
        Me.tbpImport.Controls.Add(Me.btnExport)
        Me.tbpImport.Controls.Add(Me.lblExport)
        Me.tbpImport.Controls.Add(Me.btnImport)
        Me.tbpImport.Controls.Add(Me.lblImport)
        Me.tbpImport.Controls.Add(Me.cboImport)
        Me.tbpImport.Location = New System.Drawing.Point(4, 22)
        Me.tbpImport.Name = "tbpImport"
        Me.tbpImport.Size = New System.Drawing.Size(424, 173)
        Me.tbpImport.TabIndex = 4
        Me.tbpImport.Text = "  Import  "
        '
        'cbxActivation
        '
        Me.cbxActivation.BackColor = System.Drawing.Color.GhostWhite
        Me.cbxActivation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxActivation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbxActivation.ForeColor = System.Drawing.SystemColors.Desktop
        Me.cbxActivation.FormattingEnabled = true
        Me.cbxActivation.Location = New System.Drawing.Point(297, 126)
        Me.cbxActivation.Name = "cbxActivation"
        Me.cbxActivation.Size = New System.Drawing.Size(90, 22)
        Me.cbxActivation.TabIndex = 28
        '
        'lblActivation
        '
        Me.lblActivation.BackColor = System.Drawing.Color.GhostWhite
        Me.lblActivation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblActivation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblActivation.ForeColor = System.Drawing.Color.DimGray
        Me.lblActivation.Location = New System.Drawing.Point(30, 127)
        Me.lblActivation.Name = "lblActivation"
        Me.lblActivation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActivation.Size = New System.Drawing.Size(261, 17)
        Me.lblActivation.TabIndex = 27
        Me.lblActivation.Text = "Way of item activation in SeltaVik menu - left"
        Me.lblActivation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.SystemColors.Control
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExport.Location = New System.Drawing.Point(297, 84)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExport.Size = New System.Drawing.Size(90, 22)
        Me.btnExport.TabIndex = 26
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = false
        '
        'lblExport
        '
        Me.lblExport.BackColor = System.Drawing.Color.GhostWhite
        Me.lblExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblExport.ForeColor = System.Drawing.Color.DimGray
        Me.lblExport.Location = New System.Drawing.Point(30, 87)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExport.Size = New System.Drawing.Size(261, 17)
        Me.lblExport.TabIndex = 25
        Me.lblExport.Text = "Exporting SeltaVik setting of current user"
        Me.lblExport.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.SystemColors.Control
        Me.btnImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnImport.Location = New System.Drawing.Point(297, 41)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnImport.Size = New System.Drawing.Size(90, 22)
        Me.btnImport.TabIndex = 23
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = false
        '
        'lblImport
        '
        Me.lblImport.BackColor = System.Drawing.Color.GhostWhite
        Me.lblImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblImport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblImport.ForeColor = System.Drawing.Color.DimGray
        Me.lblImport.Location = New System.Drawing.Point(30, 21)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblImport.Size = New System.Drawing.Size(357, 17)
        Me.lblImport.TabIndex = 19
        Me.lblImport.Text = "Choose programs to be imported to menu SeltaVik:"
        Me.lblImport.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboImport
        '
        Me.cboImport.BackColor = System.Drawing.Color.GhostWhite
        Me.cboImport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cboImport.ForeColor = System.Drawing.SystemColors.Desktop
        Me.cboImport.FormattingEnabled = true
        Me.cboImport.Location = New System.Drawing.Point(33, 41)
        Me.cboImport.Name = "cboImport"
        Me.cboImport.Size = New System.Drawing.Size(258, 22)
        Me.cboImport.TabIndex = 0
        '
        'tbpFTP
        '
        Me.tbpFTP.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpFTP.Controls.Add(Me.mtbEncrypt)
        Me.tbpFTP.Controls.Add(Me.lblEncrypt)
        Me.tbpFTP.Controls.Add(Me.btnFiles)
        Me.tbpFTP.Controls.Add(Me.btnTest)
        Me.tbpFTP.Controls.Add(Me.lblFTP)
        Me.tbpFTP.Controls.Add(Me.lblFTPpath)
        Me.tbpFTP.Controls.Add(Me.lblPort)
        Me.tbpFTP.Controls.Add(Me.nudFTPport)
        Me.tbpFTP.Controls.Add(Me.mtbPass)
        Me.tbpFTP.Controls.Add(Me.lblType)
        Me.tbpFTP.Controls.Add(Me.cboType)
        Me.tbpFTP.Controls.Add(Me.lblPassword)
        Me.tbpFTP.Controls.Add(Me.lblUserName)
        Me.tbpFTP.Controls.Add(Me.txtUser)
        Me.tbpFTP.Controls.Add(Me.lblServer)
        Me.tbpFTP.Controls.Add(Me.txtFTP)
        Me.tbpFTP.Controls.Add(Me.txtFTPpath)
        Me.tbpFTP.Location = New System.Drawing.Point(4, 22)
        Me.tbpFTP.Name = "tbpFTP"
        Me.tbpFTP.Size = New System.Drawing.Size(424, 173)
        Me.tbpFTP.TabIndex = 7
        Me.tbpFTP.Text = "  FTP  "
        '
        'mtbEncrypt
        '
        Me.mtbEncrypt.BackColor = System.Drawing.Color.White
        Me.mtbEncrypt.Location = New System.Drawing.Point(289, 141)
        Me.mtbEncrypt.Name = "mtbEncrypt"
        Me.mtbEncrypt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mtbEncrypt.Size = New System.Drawing.Size(100, 20)
        Me.mtbEncrypt.TabIndex = 28
        '
        'lblEncrypt
        '
        Me.lblEncrypt.Location = New System.Drawing.Point(288, 113)
        Me.lblEncrypt.Name = "lblEncrypt"
        Me.lblEncrypt.Size = New System.Drawing.Size(113, 30)
        Me.lblEncrypt.TabIndex = 37
        Me.lblEncrypt.Text = "Heslo pro šífrování souborů na serveru"
        '
        'btnFiles
        '
        Me.btnFiles.Location = New System.Drawing.Point(291, 77)
        Me.btnFiles.Name = "btnFiles"
        Me.btnFiles.Size = New System.Drawing.Size(98, 23)
        Me.btnFiles.TabIndex = 30
        Me.btnFiles.Text = "Výběr souborů"
        Me.btnFiles.UseVisualStyleBackColor = true
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(291, 43)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(98, 23)
        Me.btnTest.TabIndex = 29
        Me.btnTest.Text = "Test připojení"
        Me.btnTest.UseVisualStyleBackColor = true
        '
        'lblFTP
        '
        Me.lblFTP.BackColor = System.Drawing.Color.GhostWhite
        Me.lblFTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFTP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblFTP.ForeColor = System.Drawing.Color.DimGray
        Me.lblFTP.Location = New System.Drawing.Point(32, 16)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFTP.Size = New System.Drawing.Size(357, 17)
        Me.lblFTP.TabIndex = 34
        Me.lblFTP.Text = "Nastavení FTP serveru pro synchronizaci souborů"
        Me.lblFTP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFTPpath
        '
        Me.lblFTPpath.AutoSize = true
        Me.lblFTPpath.Location = New System.Drawing.Point(32, 82)
        Me.lblFTPpath.Name = "lblFTPpath"
        Me.lblFTPpath.Size = New System.Drawing.Size(97, 13)
        Me.lblFTPpath.TabIndex = 33
        Me.lblFTPpath.Text = "FTP cesta/adresář"
        '
        'lblPort
        '
        Me.lblPort.AutoSize = true
        Me.lblPort.Location = New System.Drawing.Point(110, 124)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(26, 13)
        Me.lblPort.TabIndex = 32
        Me.lblPort.Text = "Port"
        '
        'nudFTPport
        '
        Me.nudFTPport.BackColor = System.Drawing.Color.White
        Me.nudFTPport.Location = New System.Drawing.Point(113, 140)
        Me.nudFTPport.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudFTPport.Name = "nudFTPport"
        Me.nudFTPport.Size = New System.Drawing.Size(39, 20)
        Me.nudFTPport.TabIndex = 26
        Me.nudFTPport.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudFTPport.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'mtbPass
        '
        Me.mtbPass.BackColor = System.Drawing.Color.White
        Me.mtbPass.Location = New System.Drawing.Point(159, 141)
        Me.mtbPass.Name = "mtbPass"
        Me.mtbPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mtbPass.Size = New System.Drawing.Size(113, 20)
        Me.mtbPass.TabIndex = 27
        '
        'lblType
        '
        Me.lblType.AutoSize = true
        Me.lblType.Location = New System.Drawing.Point(32, 124)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(63, 13)
        Me.lblType.TabIndex = 30
        Me.lblType.Text = "Typ spojení"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = true
        Me.cboType.Items.AddRange(New Object() {"pasivní", "aktivní"})
        Me.cboType.Location = New System.Drawing.Point(35, 140)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(70, 21)
        Me.cboType.TabIndex = 25
        Me.ToolTipHelp.SetToolTip(Me.cboType, "Aktivní spojení je rychlejší, ale vyžaduje povolení firewallu.")
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = true
        Me.lblPassword.Location = New System.Drawing.Point(158, 125)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(58, 13)
        Me.lblPassword.TabIndex = 27
        Me.lblPassword.Text = "Heslo účtu"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = true
        Me.lblUserName.Location = New System.Drawing.Point(158, 43)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(93, 13)
        Me.lblUserName.TabIndex = 26
        Me.lblUserName.Text = "Uživatelské jméno"
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.Color.White
        Me.txtUser.Location = New System.Drawing.Point(158, 59)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(115, 20)
        Me.txtUser.TabIndex = 23
        '
        'lblServer
        '
        Me.lblServer.AutoSize = true
        Me.lblServer.Location = New System.Drawing.Point(32, 43)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(59, 13)
        Me.lblServer.TabIndex = 24
        Me.lblServer.Text = "FTP server"
        '
        'txtFTP
        '
        Me.txtFTP.BackColor = System.Drawing.Color.White
        Me.txtFTP.Location = New System.Drawing.Point(35, 59)
        Me.txtFTP.Name = "txtFTP"
        Me.txtFTP.Size = New System.Drawing.Size(117, 20)
        Me.txtFTP.TabIndex = 22
        '
        'txtFTPpath
        '
        Me.txtFTPpath.BackColor = System.Drawing.Color.White
        Me.txtFTPpath.Location = New System.Drawing.Point(35, 98)
        Me.txtFTPpath.Name = "txtFTPpath"
        Me.txtFTPpath.Size = New System.Drawing.Size(238, 20)
        Me.txtFTPpath.TabIndex = 24
        '
        'tbpScreen
        '
        Me.tbpScreen.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpScreen.Controls.Add(Me.btnChange)
        Me.tbpScreen.Controls.Add(Me.btnRemove)
        Me.tbpScreen.Controls.Add(Me.Label7)
        Me.tbpScreen.Controls.Add(Me.lblRefresh)
        Me.tbpScreen.Controls.Add(Me.btnAdd)
        Me.tbpScreen.Controls.Add(Me.cboRefresh)
        Me.tbpScreen.Controls.Add(Me.lblSelResolution)
        Me.tbpScreen.Controls.Add(Me.lvwResolut)
        Me.tbpScreen.Controls.Add(Me.cboResolution)
        Me.tbpScreen.Controls.Add(Me.lblResolution)
        Me.tbpScreen.Location = New System.Drawing.Point(4, 22)
        Me.tbpScreen.Name = "tbpScreen"
        Me.tbpScreen.Size = New System.Drawing.Size(424, 173)
        Me.tbpScreen.TabIndex = 6
        Me.tbpScreen.Text = "  Screen  "
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.SystemColors.Control
        Me.btnChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnChange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnChange.Location = New System.Drawing.Point(305, 133)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnChange.Size = New System.Drawing.Size(80, 23)
        Me.btnChange.TabIndex = 30
        Me.btnChange.Text = "Change"
        Me.btnChange.UseVisualStyleBackColor = false
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemove.Location = New System.Drawing.Point(140, 133)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRemove.Size = New System.Drawing.Size(80, 23)
        Me.btnRemove.TabIndex = 29
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = false
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.GrayText
        Me.Label7.Location = New System.Drawing.Point(125, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 145)
        Me.Label7.TabIndex = 28
        '
        'lblRefresh
        '
        Me.lblRefresh.BackColor = System.Drawing.Color.GhostWhite
        Me.lblRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRefresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblRefresh.ForeColor = System.Drawing.Color.DimGray
        Me.lblRefresh.Location = New System.Drawing.Point(29, 76)
        Me.lblRefresh.Name = "lblRefresh"
        Me.lblRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRefresh.Size = New System.Drawing.Size(90, 15)
        Me.lblRefresh.TabIndex = 27
        Me.lblRefresh.Text = "refresh rate:"
        Me.lblRefresh.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(32, 133)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(80, 23)
        Me.btnAdd.TabIndex = 26
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = false
        '
        'cboRefresh
        '
        Me.cboRefresh.BackColor = System.Drawing.Color.GhostWhite
        Me.cboRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRefresh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRefresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cboRefresh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRefresh.Location = New System.Drawing.Point(32, 93)
        Me.cboRefresh.Name = "cboRefresh"
        Me.cboRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRefresh.Size = New System.Drawing.Size(80, 22)
        Me.cboRefresh.TabIndex = 25
        '
        'lblSelResolution
        '
        Me.lblSelResolution.BackColor = System.Drawing.Color.GhostWhite
        Me.lblSelResolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelResolution.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblSelResolution.ForeColor = System.Drawing.Color.DimGray
        Me.lblSelResolution.Location = New System.Drawing.Point(137, 11)
        Me.lblSelResolution.Name = "lblSelResolution"
        Me.lblSelResolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelResolution.Size = New System.Drawing.Size(194, 28)
        Me.lblSelResolution.TabIndex = 24
        Me.lblSelResolution.Text = "Selected resolutions when you launch applications via SeltaVik:"
        Me.lblSelResolution.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lvwResolut
        '
        Me.lvwResolut.BackColor = System.Drawing.Color.FromArgb(CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer))
        Me.lvwResolut.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwResolut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lvwResolut.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwResolut.HideSelection = false
        Me.lvwResolut.LabelWrap = false
        Me.lvwResolut.Location = New System.Drawing.Point(140, 42)
        Me.lvwResolut.MultiSelect = false
        Me.lvwResolut.Name = "lvwResolut"
        Me.lvwResolut.Size = New System.Drawing.Size(245, 85)
        Me.lvwResolut.TabIndex = 23
        Me.lvwResolut.UseCompatibleStateImageBehavior = false
        Me.lvwResolut.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Logs"
        Me.ColumnHeader1.Width = 190
        '
        'cboResolution
        '
        Me.cboResolution.BackColor = System.Drawing.Color.GhostWhite
        Me.cboResolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResolution.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cboResolution.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResolution.Location = New System.Drawing.Point(32, 42)
        Me.cboResolution.Name = "cboResolution"
        Me.cboResolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboResolution.Size = New System.Drawing.Size(80, 22)
        Me.cboResolution.TabIndex = 16
        '
        'lblResolution
        '
        Me.lblResolution.BackColor = System.Drawing.Color.GhostWhite
        Me.lblResolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResolution.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblResolution.ForeColor = System.Drawing.Color.DimGray
        Me.lblResolution.Location = New System.Drawing.Point(29, 11)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResolution.Size = New System.Drawing.Size(89, 28)
        Me.lblResolution.TabIndex = 18
        Me.lblResolution.Text = "Your screen resolution:"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbpLogs
        '
        Me.tbpLogs.BackColor = System.Drawing.Color.GhostWhite
        Me.tbpLogs.Controls.Add(Me.lvwLogs)
        Me.tbpLogs.Location = New System.Drawing.Point(4, 22)
        Me.tbpLogs.Name = "tbpLogs"
        Me.tbpLogs.Size = New System.Drawing.Size(424, 173)
        Me.tbpLogs.TabIndex = 3
        Me.tbpLogs.Text = "  Logs  "
        '
        'lvwLogs
        '
        Me.lvwLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer), CType(CType(248,Byte),Integer))
        Me.lvwLogs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chdLog})
        Me.lvwLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lvwLogs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwLogs.LabelWrap = false
        Me.lvwLogs.Location = New System.Drawing.Point(10, 13)
        Me.lvwLogs.Name = "lvwLogs"
        Me.lvwLogs.Size = New System.Drawing.Size(398, 150)
        Me.lvwLogs.TabIndex = 22
        Me.lvwLogs.UseCompatibleStateImageBehavior = false
        Me.lvwLogs.View = System.Windows.Forms.View.List
        '
        'chdLog
        '
        Me.chdLog.Text = "Logs"
        Me.chdLog.Width = 190
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutoPopDelay = 5000
        Me.ToolTipHelp.InitialDelay = 100
        Me.ToolTipHelp.ReshowDelay = 100
        '
        'bgwDownload
        '
        Me.bgwDownload.WorkerSupportsCancellation = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 14)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Email account for sending emails in Alarmclock"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.AliceBlue
        Me.NumericUpDown1.Location = New System.Drawing.Point(19, 101)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(174, 20)
        Me.NumericUpDown1.TabIndex = 41
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(124, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 12)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Password will not be saved"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = true
        Me.TextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(226, 113)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(174, 21)
        Me.TextBox1.TabIndex = 43
        Me.TextBox1.Text = "password"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = true
        Me.TextBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(226, 86)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(174, 21)
        Me.TextBox2.TabIndex = 42
        Me.TextBox2.Text = "username"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(224, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 12)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Vyplňte pokud server vyžaduje autorizaci"
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = true
        Me.TextBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(19, 71)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(174, 21)
        Me.TextBox3.TabIndex = 40
        Me.TextBox3.Text = "mail.server.com"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 12)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "SMTP server and port number"
        '
        'timImport
        '
        Me.timImport.Interval = 5000
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(428, 235)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.tabcon.ResumeLayout(false)
        Me.tbpAbout.ResumeLayout(false)
        Me.tbpAbout.PerformLayout
        CType(Me.picLog,System.ComponentModel.ISupportInitialize).EndInit
        Me.tbpStart.ResumeLayout(false)
        Me.tbpStart.PerformLayout
        CType(Me.nudBulb,System.ComponentModel.ISupportInitialize).EndInit
        Me.tbpMail.ResumeLayout(false)
        Me.tbpMail.PerformLayout
        CType(Me.nudPort,System.ComponentModel.ISupportInitialize).EndInit
        Me.tbpHotkey.ResumeLayout(false)
        Me.tbpImport.ResumeLayout(false)
        Me.tbpFTP.ResumeLayout(false)
        Me.tbpFTP.PerformLayout
        CType(Me.nudFTPport,System.ComponentModel.ISupportInitialize).EndInit
        Me.tbpScreen.ResumeLayout(false)
        Me.tbpLogs.ResumeLayout(false)
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
End Class
