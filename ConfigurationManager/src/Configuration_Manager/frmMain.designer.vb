Imports MailDaemonManager

Namespace Configuration_Manager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusMain = New System.Windows.Forms.StatusStrip()
        Me.StatusMainLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusRW = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.StyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsMailboxAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsMailboxRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsMailboxRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsTaskAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsTaskRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsTaskRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsService = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpWebUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpCheckNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAutoCheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbMail = New System.Windows.Forms.ToolStrip()
        Me.tbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbMailboxAdd = New System.Windows.Forms.ToolStripButton()
        Me.tbMailboxRemove = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbTaskAdd = New System.Windows.Forms.ToolStripButton()
        Me.tbTaskRemove = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ilMain = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.fWatchLogfile = New System.IO.FileSystemWatcher()
        Me.ilStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.myHelp = New System.Windows.Forms.HelpProvider()
        Me.LogdirWatcher = New System.IO.FileSystemWatcher()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navStatus = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navStatusMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navStatusLogviewer = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkAutoTail = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbLogfiles = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbViewLog = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navLogviewerPage = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtLogviewer = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.navStatusStats = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lvStats = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chkRefreshStats = New System.Windows.Forms.CheckBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdRefreshStats = New System.Windows.Forms.ToolStripButton()
        Me.cmdClearStats = New System.Windows.Forms.ToolStripButton()
        Me.navStatusDatabase = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.dgLog = New System.Windows.Forms.DataGridView()
        Me.chkRefreshLogdb = New System.Windows.Forms.CheckBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.cmdRefreshLogdb = New System.Windows.Forms.ToolStripButton()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.lblTotal = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblProcessed = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblUptime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblOutlook = New System.Windows.Forms.Label()
        Me.lblService = New System.Windows.Forms.Label()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdStartStopService = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.navPrefs = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkForceDownload = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutlookSyncTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator6 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.txtPort2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPort1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSMTP2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSMTP1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navICTV = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblWordPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseTempDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtWordPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblTempDir = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseWord = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtTempDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLinkLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator4 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkVR23 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmHours = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnselectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkVR22 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR21 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR20 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR19 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR18 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR17 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR16 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR14 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR13 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR12 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR11 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR09 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR08 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR07 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR02 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR01 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkVR00 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkSunday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSaturday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFriday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkThursday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkWednesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTuesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMonday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnableLog2DB = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navLog2DB = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblPurgeDays = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPurgeDays = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkPurgeDB = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtDSNtablename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDSNdatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDSNpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDSNusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdBrowseLogdir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtLogDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPollingInterval = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkVerboseLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnableLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navMailboxes = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelMailboxes = New System.Windows.Forms.Panel()
        Me.cmdTaskDown = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTaskUp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTaskClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdRenameTask = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTaskRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTaskAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTaskEdit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbProfile = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lvTasklist = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.navMailboxesMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageMailbox = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonManagerMain = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusMain.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.tbMail.SuspendLayout()
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogdirWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatus.SuspendLayout()
        CType(Me.navStatusMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatusMain.SuspendLayout()
        CType(Me.navStatusLogviewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatusLogviewer.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.navLogviewerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navLogviewerPage.SuspendLayout()
        CType(Me.navStatusStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatusStats.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.navStatusDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatusDatabase.SuspendLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.navPrefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefs.SuspendLayout()
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator6.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.navICTV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navICTV.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator4.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        Me.cmHours.SuspendLayout()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.navLog2DB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navLog2DB.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.navMailboxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMailboxes.SuspendLayout()
        Me.panelMailboxes.SuspendLayout()
        CType(Me.cmbProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMailboxesMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMailboxesMain.SuspendLayout()
        CType(Me.pageMailbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusMain
        '
        Me.StatusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMainLabel, Me.StatusRW})
        Me.StatusMain.Location = New System.Drawing.Point(0, 714)
        Me.StatusMain.Name = PathHelper.AddQueue(10552)
        Me.StatusMain.Size = New System.Drawing.Size(1074, 28)
        Me.StatusMain.TabIndex = 0
        Me.StatusMain.Text = PathHelper.AddQueue(10573)
        '
        'StatusMainLabel
        '
        Me.StatusMainLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.StatusMainLabel.Name = PathHelper.AddQueue(10598)
        Me.StatusMainLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.StatusMainLabel.Size = New System.Drawing.Size(1026, 23)
        Me.StatusMainLabel.Spring = True
        Me.StatusMainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusRW
        '
        Me.StatusRW.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.StatusRW.Name = PathHelper.AddQueue(10629)
        Me.StatusRW.Padding = New System.Windows.Forms.Padding(2)
        Me.StatusRW.Size = New System.Drawing.Size(33, 23)
        Me.StatusRW.Text = PathHelper.AddQueue(10646)
        '
        'mnuMain
        '
        Me.mnuMain.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = PathHelper.AddQueue(10668)
        Me.mnuMain.Size = New System.Drawing.Size(1074, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = PathHelper.AddQueue(10683)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.ToolStripSeparator1, Me.mnuFileExit})
        Me.mnuFile.Name = PathHelper.AddQueue(10704)
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = PathHelper.AddQueue(10719)
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject(PathHelper.AddQueue(10730)), System.Drawing.Image)
        Me.mnuFileSave.Name = PathHelper.AddQueue(10765)
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(138, 22)
        Me.mnuFileSave.Text = PathHelper.AddQueue(10788)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = PathHelper.AddQueue(10799)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(135, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Image = CType(resources.GetObject(PathHelper.AddQueue(10838)), System.Drawing.Image)
        Me.mnuFileExit.Name = PathHelper.AddQueue(10873)
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(138, 22)
        Me.mnuFileExit.Text = PathHelper.AddQueue(10896)
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StyleToolStripMenuItem, Me.mnuOptionsMailboxAdd, Me.mnuOptionsMailboxRemove, Me.mnuOptionsMailboxRename, Me.ToolStripSeparator3, Me.mnuOptionsTaskAdd, Me.mnuOptionsTaskRemove, Me.mnuOptionsTaskRename, Me.ToolStripSeparator4, Me.mnuOptionsService})
        Me.mnuOptions.Name = PathHelper.AddQueue(10907)
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = PathHelper.AddQueue(10928)
        '
        'StyleToolStripMenuItem
        '
        Me.StyleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStyle1, Me.mnuStyle2, Me.mnuStyle3, Me.mnuStyle4, Me.mnuStyle5, Me.mnuStyle6, Me.mnuStyle7, Me.mnuStyle8, Me.mnuStyle9, Me.mnuStyle10, Me.mnuStyle11})
        Me.StyleToolStripMenuItem.Name = PathHelper.AddQueue(10945)
        Me.StyleToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.StyleToolStripMenuItem.Text = PathHelper.AddQueue(10990)
        '
        'mnuStyle1
        '
        Me.mnuStyle1.CheckOnClick = True
        Me.mnuStyle1.Name = PathHelper.AddQueue(11001)
        Me.mnuStyle1.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle1.Text = PathHelper.AddQueue(11020)
        '
        'mnuStyle2
        '
        Me.mnuStyle2.CheckOnClick = True
        Me.mnuStyle2.Name = PathHelper.AddQueue(11063)
        Me.mnuStyle2.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle2.Text = PathHelper.AddQueue(11082)
        '
        'mnuStyle3
        '
        Me.mnuStyle3.CheckOnClick = True
        Me.mnuStyle3.Name = PathHelper.AddQueue(11135)
        Me.mnuStyle3.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle3.Text = PathHelper.AddQueue(11154)
        '
        'mnuStyle4
        '
        Me.mnuStyle4.CheckOnClick = True
        Me.mnuStyle4.Name = PathHelper.AddQueue(11191)
        Me.mnuStyle4.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle4.Text = PathHelper.AddQueue(11210)
        '
        'mnuStyle5
        '
        Me.mnuStyle5.CheckOnClick = True
        Me.mnuStyle5.Name = PathHelper.AddQueue(11251)
        Me.mnuStyle5.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle5.Text = PathHelper.AddQueue(11270)
        '
        'mnuStyle6
        '
        Me.mnuStyle6.Name = PathHelper.AddQueue(11309)
        Me.mnuStyle6.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle6.Text = PathHelper.AddQueue(11328)
        '
        'mnuStyle7
        '
        Me.mnuStyle7.Name = PathHelper.AddQueue(11365)
        Me.mnuStyle7.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle7.Text = PathHelper.AddQueue(11384)
        '
        'mnuStyle8
        '
        Me.mnuStyle8.Name = PathHelper.AddQueue(11425)
        Me.mnuStyle8.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle8.Text = PathHelper.AddQueue(11444)
        '
        'mnuStyle9
        '
        Me.mnuStyle9.CheckOnClick = True
        Me.mnuStyle9.Name = PathHelper.AddQueue(11483)
        Me.mnuStyle9.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle9.Text = PathHelper.AddQueue(11502)
        '
        'mnuStyle10
        '
        Me.mnuStyle10.CheckOnClick = True
        Me.mnuStyle10.Name = PathHelper.AddQueue(11531)
        Me.mnuStyle10.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle10.Text = PathHelper.AddQueue(11552)
        '
        'mnuStyle11
        '
        Me.mnuStyle11.CheckOnClick = True
        Me.mnuStyle11.Name = PathHelper.AddQueue(11585)
        Me.mnuStyle11.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle11.Text = PathHelper.AddQueue(11606)
        '
        'mnuOptionsMailboxAdd
        '
        Me.mnuOptionsMailboxAdd.Image = CType(resources.GetObject(PathHelper.AddQueue(11639)), System.Drawing.Image)
        Me.mnuOptionsMailboxAdd.Name = PathHelper.AddQueue(11692)
        Me.mnuOptionsMailboxAdd.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsMailboxAdd.Text = PathHelper.AddQueue(11733)
        '
        'mnuOptionsMailboxRemove
        '
        Me.mnuOptionsMailboxRemove.Enabled = False
        Me.mnuOptionsMailboxRemove.Image = CType(resources.GetObject(PathHelper.AddQueue(11756)), System.Drawing.Image)
        Me.mnuOptionsMailboxRemove.Name = PathHelper.AddQueue(11815)
        Me.mnuOptionsMailboxRemove.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsMailboxRemove.Text = PathHelper.AddQueue(11862)
        '
        'mnuOptionsMailboxRename
        '
        Me.mnuOptionsMailboxRename.Enabled = False
        Me.mnuOptionsMailboxRename.Image = CType(resources.GetObject(PathHelper.AddQueue(11891)), System.Drawing.Image)
        Me.mnuOptionsMailboxRename.Name = PathHelper.AddQueue(11950)
        Me.mnuOptionsMailboxRename.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsMailboxRename.Text = PathHelper.AddQueue(11997)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = PathHelper.AddQueue(12026)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'mnuOptionsTaskAdd
        '
        Me.mnuOptionsTaskAdd.Enabled = False
        Me.mnuOptionsTaskAdd.Image = CType(resources.GetObject(PathHelper.AddQueue(12065)), System.Drawing.Image)
        Me.mnuOptionsTaskAdd.Name = PathHelper.AddQueue(12112)
        Me.mnuOptionsTaskAdd.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsTaskAdd.Text = PathHelper.AddQueue(12147)
        '
        'mnuOptionsTaskRemove
        '
        Me.mnuOptionsTaskRemove.Enabled = False
        Me.mnuOptionsTaskRemove.Image = CType(resources.GetObject(PathHelper.AddQueue(12164)), System.Drawing.Image)
        Me.mnuOptionsTaskRemove.Name = PathHelper.AddQueue(12217)
        Me.mnuOptionsTaskRemove.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsTaskRemove.Text = PathHelper.AddQueue(12258)
        '
        'mnuOptionsTaskRename
        '
        Me.mnuOptionsTaskRename.Enabled = False
        Me.mnuOptionsTaskRename.Image = CType(resources.GetObject(PathHelper.AddQueue(12281)), System.Drawing.Image)
        Me.mnuOptionsTaskRename.Name = PathHelper.AddQueue(12334)
        Me.mnuOptionsTaskRename.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsTaskRename.Text = PathHelper.AddQueue(12375)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = PathHelper.AddQueue(12398)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(159, 6)
        '
        'mnuOptionsService
        '
        Me.mnuOptionsService.Image = CType(resources.GetObject(PathHelper.AddQueue(12437)), System.Drawing.Image)
        Me.mnuOptionsService.Name = PathHelper.AddQueue(12484)
        Me.mnuOptionsService.Size = New System.Drawing.Size(162, 22)
        Me.mnuOptionsService.Text = PathHelper.AddQueue(12519)
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpWebUpdate, Me.ToolStripSeparator2, Me.mnuHelpHelp, Me.ToolStripSeparator5, Me.mnuHelpAbout})
        Me.mnuHelp.Name = PathHelper.AddQueue(12550)
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = PathHelper.AddQueue(12565)
        '
        'mnuHelpWebUpdate
        '
        Me.mnuHelpWebUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpCheckNow, Me.mnuHelpAutoCheck})
        Me.mnuHelpWebUpdate.Image = CType(resources.GetObject(PathHelper.AddQueue(12576)), System.Drawing.Image)
        Me.mnuHelpWebUpdate.Name = PathHelper.AddQueue(12621)
        Me.mnuHelpWebUpdate.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelpWebUpdate.Text = PathHelper.AddQueue(12654)
        '
        'mnuHelpCheckNow
        '
        Me.mnuHelpCheckNow.Image = CType(resources.GetObject(PathHelper.AddQueue(12675)), System.Drawing.Image)
        Me.mnuHelpCheckNow.Name = PathHelper.AddQueue(12718)
        Me.mnuHelpCheckNow.Size = New System.Drawing.Size(199, 22)
        Me.mnuHelpCheckNow.Text = PathHelper.AddQueue(12749)
        '
        'mnuHelpAutoCheck
        '
        Me.mnuHelpAutoCheck.Image = CType(resources.GetObject(PathHelper.AddQueue(12792)), System.Drawing.Image)
        Me.mnuHelpAutoCheck.Name = PathHelper.AddQueue(12837)
        Me.mnuHelpAutoCheck.Size = New System.Drawing.Size(199, 22)
        Me.mnuHelpAutoCheck.Text = PathHelper.AddQueue(12870)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = PathHelper.AddQueue(12913)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(175, 6)
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Image = CType(resources.GetObject(PathHelper.AddQueue(12952)), System.Drawing.Image)
        Me.mnuHelpHelp.Name = PathHelper.AddQueue(12987)
        Me.mnuHelpHelp.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelpHelp.Text = PathHelper.AddQueue(13010)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = PathHelper.AddQueue(13019)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(175, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Image = CType(resources.GetObject(PathHelper.AddQueue(13058)), System.Drawing.Image)
        Me.mnuHelpAbout.Name = PathHelper.AddQueue(13095)
        Me.mnuHelpAbout.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelpAbout.Text = PathHelper.AddQueue(13120)
        '
        'tbMail
        '
        Me.tbMail.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.tbMail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbSave, Me.ToolStripSeparator6, Me.tbMailboxAdd, Me.tbMailboxRemove, Me.ToolStripSeparator7, Me.tbTaskAdd, Me.tbTaskRemove, Me.ToolStripSeparator8})
        Me.tbMail.Location = New System.Drawing.Point(0, 24)
        Me.tbMail.Name = PathHelper.AddQueue(13153)
        Me.tbMail.Size = New System.Drawing.Size(1074, 25)
        Me.tbMail.TabIndex = 2
        Me.tbMail.Text = PathHelper.AddQueue(13166)
        '
        'tbSave
        '
        Me.tbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSave.Image = CType(resources.GetObject(PathHelper.AddQueue(13187)), System.Drawing.Image)
        Me.tbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSave.Name = PathHelper.AddQueue(13212)
        Me.tbSave.Size = New System.Drawing.Size(23, 22)
        Me.tbSave.Text = PathHelper.AddQueue(13225)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = PathHelper.AddQueue(13262)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tbMailboxAdd
        '
        Me.tbMailboxAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbMailboxAdd.Image = CType(resources.GetObject(PathHelper.AddQueue(13301)), System.Drawing.Image)
        Me.tbMailboxAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbMailboxAdd.Name = PathHelper.AddQueue(13338)
        Me.tbMailboxAdd.Size = New System.Drawing.Size(23, 22)
        Me.tbMailboxAdd.Text = PathHelper.AddQueue(11733)
        '
        'tbMailboxRemove
        '
        Me.tbMailboxRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbMailboxRemove.Enabled = False
        Me.tbMailboxRemove.Image = CType(resources.GetObject(PathHelper.AddQueue(13363)), System.Drawing.Image)
        Me.tbMailboxRemove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbMailboxRemove.Name = PathHelper.AddQueue(13406)
        Me.tbMailboxRemove.Size = New System.Drawing.Size(23, 22)
        Me.tbMailboxRemove.Text = PathHelper.AddQueue(11862)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = PathHelper.AddQueue(13437)
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tbTaskAdd
        '
        Me.tbTaskAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbTaskAdd.Enabled = False
        Me.tbTaskAdd.Image = CType(resources.GetObject(PathHelper.AddQueue(13476)), System.Drawing.Image)
        Me.tbTaskAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTaskAdd.Name = PathHelper.AddQueue(13507)
        Me.tbTaskAdd.Size = New System.Drawing.Size(23, 22)
        Me.tbTaskAdd.Text = PathHelper.AddQueue(12147)
        '
        'tbTaskRemove
        '
        Me.tbTaskRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbTaskRemove.Enabled = False
        Me.tbTaskRemove.Image = CType(resources.GetObject(PathHelper.AddQueue(13526)), System.Drawing.Image)
        Me.tbTaskRemove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTaskRemove.Name = PathHelper.AddQueue(13563)
        Me.tbTaskRemove.Size = New System.Drawing.Size(23, 22)
        Me.tbTaskRemove.Text = PathHelper.AddQueue(12258)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = PathHelper.AddQueue(13588)
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ilMain
        '
        Me.ilMain.ImageStream = CType(resources.GetObject(PathHelper.AddQueue(13627)), System.Windows.Forms.ImageListStreamer)
        Me.ilMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilMain.Images.SetKeyName(0, PathHelper.AddQueue(13664))
        Me.ilMain.Images.SetKeyName(1, PathHelper.AddQueue(13707))
        Me.ilMain.Images.SetKeyName(2, PathHelper.AddQueue(13740))
        Me.ilMain.Images.SetKeyName(3, PathHelper.AddQueue(13773))
        Me.ilMain.Images.SetKeyName(4, PathHelper.AddQueue(13802))
        Me.ilMain.Images.SetKeyName(5, PathHelper.AddQueue(13821))
        Me.ilMain.Images.SetKeyName(6, PathHelper.AddQueue(13848))
        Me.ilMain.Images.SetKeyName(7, PathHelper.AddQueue(13883))
        Me.ilMain.Images.SetKeyName(8, PathHelper.AddQueue(13916))
        Me.ilMain.Images.SetKeyName(9, PathHelper.AddQueue(13945))
        '
        'fWatchLogfile
        '
        Me.fWatchLogfile.EnableRaisingEvents = True
        Me.fWatchLogfile.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.fWatchLogfile.SynchronizingObject = Me
        '
        'ilStatus
        '
        Me.ilStatus.ImageStream = CType(resources.GetObject(PathHelper.AddQueue(13978)), System.Windows.Forms.ImageListStreamer)
        Me.ilStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.ilStatus.Images.SetKeyName(0, PathHelper.AddQueue(14019))
        Me.ilStatus.Images.SetKeyName(1, PathHelper.AddQueue(14058))
        Me.ilStatus.Images.SetKeyName(2, PathHelper.AddQueue(14093))
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 5000
        '
        'LogdirWatcher
        '
        Me.LogdirWatcher.EnableRaisingEvents = True
        Me.LogdirWatcher.Filter = PathHelper.AddQueue(14126)
        Me.LogdirWatcher.NotifyFilter = System.IO.NotifyFilters.FileName
        Me.LogdirWatcher.SynchronizingObject = Me
        '
        'navMain
        '
        Me.navMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.navMain.Location = New System.Drawing.Point(0, 49)
        Me.navMain.Name = PathHelper.AddQueue(14137)
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navStatus, Me.navPrefs, Me.navMailboxes})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(1074, 666)
        Me.navMain.TabIndex = 4
        Me.navMain.Text = PathHelper.AddQueue(14152)
        '
        'navStatus
        '
        Me.navStatus.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navStatus.Controls.Add(Me.navStatusMain)
        Me.navStatus.Controls.Add(Me.lblTotal)
        Me.navStatus.Controls.Add(Me.lblProcessed)
        Me.navStatus.Controls.Add(Me.lblUptime)
        Me.navStatus.Controls.Add(Me.Label4)
        Me.navStatus.Controls.Add(Me.Label3)
        Me.navStatus.Controls.Add(Me.lblOutlook)
        Me.navStatus.Controls.Add(Me.lblService)
        Me.navStatus.Controls.Add(Me.KryptonLabel2)
        Me.navStatus.Controls.Add(Me.KryptonLabel1)
        Me.navStatus.Controls.Add(Me.cmdStartStopService)
        Me.navStatus.Flags = 65535
        Me.navStatus.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(14187)), System.Drawing.Image), System.Drawing.Image)
        Me.navStatus.LastVisibleSet = True
        Me.navStatus.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navStatus.Name = PathHelper.AddQueue(14228)
        Me.navStatus.Size = New System.Drawing.Size(1070, 635)
        Me.navStatus.Text = PathHelper.AddQueue(14247)
        Me.navStatus.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navStatus.UniqueName = PathHelper.AddQueue(14285)
        '
        'navStatusMain
        '
        Me.navStatusMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.navStatusMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navStatusMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navStatusMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navStatusMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.navStatusMain.Location = New System.Drawing.Point(2, 86)
        Me.navStatusMain.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.navStatusMain.Name = PathHelper.AddQueue(14350)
        Me.navStatusMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navStatusMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navStatusLogviewer, Me.navStatusStats, Me.navStatusDatabase})
        Me.navStatusMain.SelectedIndex = 0
        Me.navStatusMain.Size = New System.Drawing.Size(1066, 547)
        Me.navStatusMain.TabIndex = 47
        Me.navStatusMain.Text = PathHelper.AddQueue(14152)
        '
        'navStatusLogviewer
        '
        Me.navStatusLogviewer.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navStatusLogviewer.Controls.Add(Me.chkAutoTail)
        Me.navStatusLogviewer.Controls.Add(Me.ToolStrip1)
        Me.navStatusLogviewer.Controls.Add(Me.KryptonNavigator1)
        Me.navStatusLogviewer.Flags = 65535
        Me.navStatusLogviewer.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(14377)), System.Drawing.Image), System.Drawing.Image)
        Me.navStatusLogviewer.LastVisibleSet = True
        Me.navStatusLogviewer.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navStatusLogviewer.Name = PathHelper.AddQueue(14436)
        Me.navStatusLogviewer.Size = New System.Drawing.Size(1062, 516)
        Me.navStatusLogviewer.Text = PathHelper.AddQueue(14473)
        Me.navStatusLogviewer.TextDescription = ""
        Me.navStatusLogviewer.TextTitle = ""
        Me.navStatusLogviewer.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navStatusLogviewer.UniqueName = PathHelper.AddQueue(14494)
        '
        'chkAutoTail
        '
        Me.chkAutoTail.AutoSize = True
        Me.chkAutoTail.Checked = True
        Me.chkAutoTail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoTail.Location = New System.Drawing.Point(555, 5)
        Me.chkAutoTail.Name = PathHelper.AddQueue(14559)
        Me.chkAutoTail.Size = New System.Drawing.Size(88, 17)
        Me.chkAutoTail.TabIndex = 8
        Me.chkAutoTail.Text = PathHelper.AddQueue(14582)
        Me.chkAutoTail.UseVisualStyleBackColor = True
        Me.chkAutoTail.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cmbLogfiles, Me.ToolStripLabel2, Me.cmbViewLog, Me.ToolStripLabel3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = PathHelper.AddQueue(13166)
        Me.ToolStrip1.Size = New System.Drawing.Size(1062, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = PathHelper.AddQueue(13166)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = PathHelper.AddQueue(14607)
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel1.Text = PathHelper.AddQueue(14638)
        '
        'cmbLogfiles
        '
        Me.cmbLogfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogfiles.Name = PathHelper.AddQueue(14659)
        Me.cmbLogfiles.Size = New System.Drawing.Size(175, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = PathHelper.AddQueue(14682)
        Me.ToolStripLabel2.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel2.Text = PathHelper.AddQueue(14713)
        '
        'cmbViewLog
        '
        Me.cmbViewLog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbViewLog.Items.AddRange(New Object() {PathHelper.AddQueue(14732), PathHelper.AddQueue(14737), PathHelper.AddQueue(14742), PathHelper.AddQueue(14749), PathHelper.AddQueue(14756)})
        Me.cmbViewLog.Name = PathHelper.AddQueue(14763)
        Me.cmbViewLog.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = PathHelper.AddQueue(14784)
        Me.ToolStripLabel3.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel3.Text = PathHelper.AddQueue(14815)
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(-1, 25)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.KryptonNavigator1.Name = PathHelper.AddQueue(14152)
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navLogviewerPage})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(1064, 494)
        Me.KryptonNavigator1.TabIndex = 0
        '
        'navLogviewerPage
        '
        Me.navLogviewerPage.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navLogviewerPage.Controls.Add(Me.txtLogviewer)
        Me.navLogviewerPage.Flags = 65535
        Me.navLogviewerPage.LastVisibleSet = True
        Me.navLogviewerPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navLogviewerPage.Name = PathHelper.AddQueue(14828)
        Me.navLogviewerPage.Size = New System.Drawing.Size(1060, 470)
        Me.navLogviewerPage.Text = ""
        Me.navLogviewerPage.TextDescription = ""
        Me.navLogviewerPage.TextTitle = PathHelper.AddQueue(14861)
        Me.navLogviewerPage.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navLogviewerPage.UniqueName = PathHelper.AddQueue(14880)
        '
        'txtLogviewer
        '
        Me.txtLogviewer.DetectUrls = False
        Me.txtLogviewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogviewer.Location = New System.Drawing.Point(0, 0)
        Me.txtLogviewer.Name = PathHelper.AddQueue(14945)
        Me.txtLogviewer.ReadOnly = True
        Me.txtLogviewer.Size = New System.Drawing.Size(1060, 470)
        Me.txtLogviewer.StateCommon.Content.Font = New System.Drawing.Font(PathHelper.AddQueue(14970), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogviewer.TabIndex = 1
        Me.txtLogviewer.Text = ""
        Me.txtLogviewer.WordWrap = False
        '
        'navStatusStats
        '
        Me.navStatusStats.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navStatusStats.Controls.Add(Me.lvStats)
        Me.navStatusStats.Controls.Add(Me.chkRefreshStats)
        Me.navStatusStats.Controls.Add(Me.ToolStrip2)
        Me.navStatusStats.Flags = 65535
        Me.navStatusStats.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(14993)), System.Drawing.Image), System.Drawing.Image)
        Me.navStatusStats.LastVisibleSet = True
        Me.navStatusStats.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navStatusStats.Name = PathHelper.AddQueue(15044)
        Me.navStatusStats.Size = New System.Drawing.Size(736, 380)
        Me.navStatusStats.Text = PathHelper.AddQueue(15073)
        Me.navStatusStats.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navStatusStats.UniqueName = PathHelper.AddQueue(15094)
        '
        'lvStats
        '
        Me.lvStats.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvStats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvStats.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6})
        Me.lvStats.FullRowSelect = True
        Me.lvStats.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvStats.Location = New System.Drawing.Point(2, 25)
        Me.lvStats.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lvStats.Name = PathHelper.AddQueue(15159)
        Me.lvStats.Size = New System.Drawing.Size(732, 353)
        Me.lvStats.TabIndex = 9
        Me.lvStats.UseCompatibleStateImageBehavior = False
        Me.lvStats.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = PathHelper.AddQueue(15174)
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = PathHelper.AddQueue(15189)
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = PathHelper.AddQueue(15208)
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = PathHelper.AddQueue(15227)
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = PathHelper.AddQueue(15240)
        Me.ColumnHeader6.Width = 75
        '
        'chkRefreshStats
        '
        Me.chkRefreshStats.AutoSize = True
        Me.chkRefreshStats.BackColor = System.Drawing.Color.Transparent
        Me.chkRefreshStats.Checked = True
        Me.chkRefreshStats.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRefreshStats.Location = New System.Drawing.Point(72, 5)
        Me.chkRefreshStats.Name = PathHelper.AddQueue(15271)
        Me.chkRefreshStats.Size = New System.Drawing.Size(133, 17)
        Me.chkRefreshStats.TabIndex = 8
        Me.chkRefreshStats.Text = PathHelper.AddQueue(15302)
        Me.chkRefreshStats.UseVisualStyleBackColor = False
        Me.chkRefreshStats.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdRefreshStats, Me.cmdClearStats})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = PathHelper.AddQueue(15349)
        Me.ToolStrip2.Size = New System.Drawing.Size(736, 25)
        Me.ToolStrip2.TabIndex = 4
        Me.ToolStrip2.Text = PathHelper.AddQueue(15349)
        '
        'cmdRefreshStats
        '
        Me.cmdRefreshStats.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRefreshStats.Image = CType(resources.GetObject(PathHelper.AddQueue(15370)), System.Drawing.Image)
        Me.cmdRefreshStats.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefreshStats.Name = PathHelper.AddQueue(15413)
        Me.cmdRefreshStats.Size = New System.Drawing.Size(23, 22)
        Me.cmdRefreshStats.Text = PathHelper.AddQueue(15444)
        Me.cmdRefreshStats.ToolTipText = PathHelper.AddQueue(15477)
        '
        'cmdClearStats
        '
        Me.cmdClearStats.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdClearStats.Image = CType(resources.GetObject(PathHelper.AddQueue(15514)), System.Drawing.Image)
        Me.cmdClearStats.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClearStats.Name = PathHelper.AddQueue(15553)
        Me.cmdClearStats.Size = New System.Drawing.Size(23, 22)
        Me.cmdClearStats.Text = PathHelper.AddQueue(15580)
        Me.cmdClearStats.ToolTipText = PathHelper.AddQueue(15613)
        '
        'navStatusDatabase
        '
        Me.navStatusDatabase.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navStatusDatabase.Controls.Add(Me.dgLog)
        Me.navStatusDatabase.Controls.Add(Me.chkRefreshLogdb)
        Me.navStatusDatabase.Controls.Add(Me.ToolStrip3)
        Me.navStatusDatabase.Flags = 65535
        Me.navStatusDatabase.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(15646)), System.Drawing.Image), System.Drawing.Image)
        Me.navStatusDatabase.LastVisibleSet = True
        Me.navStatusDatabase.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navStatusDatabase.Name = PathHelper.AddQueue(15703)
        Me.navStatusDatabase.Size = New System.Drawing.Size(736, 380)
        Me.navStatusDatabase.Text = PathHelper.AddQueue(15738)
        Me.navStatusDatabase.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navStatusDatabase.UniqueName = PathHelper.AddQueue(15771)
        '
        'dgLog
        '
        Me.dgLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgLog.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLog.Location = New System.Drawing.Point(0, 25)
        Me.dgLog.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.dgLog.MultiSelect = False
        Me.dgLog.Name = PathHelper.AddQueue(15836)
        Me.dgLog.ReadOnly = True
        Me.dgLog.Size = New System.Drawing.Size(734, 355)
        Me.dgLog.TabIndex = 8
        '
        'chkRefreshLogdb
        '
        Me.chkRefreshLogdb.AutoSize = True
        Me.chkRefreshLogdb.Checked = True
        Me.chkRefreshLogdb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRefreshLogdb.Location = New System.Drawing.Point(65, 5)
        Me.chkRefreshLogdb.Name = PathHelper.AddQueue(15847)
        Me.chkRefreshLogdb.Size = New System.Drawing.Size(137, 17)
        Me.chkRefreshLogdb.TabIndex = 7
        Me.chkRefreshLogdb.Text = PathHelper.AddQueue(15878)
        Me.chkRefreshLogdb.UseVisualStyleBackColor = True
        Me.chkRefreshLogdb.Visible = False
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdRefreshLogdb, Me.Button1})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = PathHelper.AddQueue(15921)
        Me.ToolStrip3.Size = New System.Drawing.Size(736, 25)
        Me.ToolStrip3.TabIndex = 5
        Me.ToolStrip3.Text = PathHelper.AddQueue(15921)
        '
        'cmdRefreshLogdb
        '
        Me.cmdRefreshLogdb.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRefreshLogdb.Image = CType(resources.GetObject(PathHelper.AddQueue(15942)), System.Drawing.Image)
        Me.cmdRefreshLogdb.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefreshLogdb.Name = PathHelper.AddQueue(15985)
        Me.cmdRefreshLogdb.Size = New System.Drawing.Size(23, 22)
        Me.cmdRefreshLogdb.Text = PathHelper.AddQueue(15444)
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject(PathHelper.AddQueue(16016)), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = PathHelper.AddQueue(16043)
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = PathHelper.AddQueue(15580)
        '
        'lblTotal
        '
        Me.lblTotal.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.KeyTip
        Me.lblTotal.Location = New System.Drawing.Point(635, 48)
        Me.lblTotal.Name = PathHelper.AddQueue(16058)
        Me.lblTotal.Size = New System.Drawing.Size(20, 26)
        Me.lblTotal.TabIndex = 46
        Me.lblTotal.Values.Text = PathHelper.AddQueue(16075)
        Me.lblTotal.Visible = False
        '
        'lblProcessed
        '
        Me.lblProcessed.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblProcessed.Location = New System.Drawing.Point(545, 45)
        Me.lblProcessed.Name = PathHelper.AddQueue(16078)
        Me.lblProcessed.Size = New System.Drawing.Size(23, 29)
        Me.lblProcessed.TabIndex = 45
        Me.lblProcessed.Values.Text = PathHelper.AddQueue(16075)
        Me.lblProcessed.Visible = False
        '
        'lblUptime
        '
        Me.lblUptime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblUptime.Location = New System.Drawing.Point(545, 13)
        Me.lblUptime.Name = PathHelper.AddQueue(16103)
        Me.lblUptime.Size = New System.Drawing.Size(23, 29)
        Me.lblUptime.TabIndex = 44
        Me.lblUptime.Values.Text = PathHelper.AddQueue(16075)
        Me.lblUptime.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(423, 50)
        Me.Label4.Name = PathHelper.AddQueue(16122)
        Me.Label4.Size = New System.Drawing.Size(128, 20)
        Me.Label4.TabIndex = 43
        Me.Label4.Values.Text = PathHelper.AddQueue(16135)
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(491, 18)
        Me.Label3.Name = PathHelper.AddQueue(9842)
        Me.Label3.Size = New System.Drawing.Size(57, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Values.Text = PathHelper.AddQueue(16176)
        Me.Label3.Visible = False
        '
        'lblOutlook
        '
        Me.lblOutlook.BackColor = System.Drawing.Color.LightGray
        Me.lblOutlook.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutlook.Font = New System.Drawing.Font(PathHelper.AddQueue(9756), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutlook.ForeColor = System.Drawing.Color.White
        Me.lblOutlook.Location = New System.Drawing.Point(269, 45)
        Me.lblOutlook.Name = PathHelper.AddQueue(16193)
        Me.lblOutlook.Size = New System.Drawing.Size(140, 30)
        Me.lblOutlook.TabIndex = 41
        Me.lblOutlook.Text = PathHelper.AddQueue(14247)
        Me.lblOutlook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblService
        '
        Me.lblService.BackColor = System.Drawing.Color.LightGray
        Me.lblService.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblService.Font = New System.Drawing.Font(PathHelper.AddQueue(9756), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblService.ForeColor = System.Drawing.Color.White
        Me.lblService.Location = New System.Drawing.Point(269, 13)
        Me.lblService.Name = PathHelper.AddQueue(16214)
        Me.lblService.Size = New System.Drawing.Size(140, 30)
        Me.lblService.TabIndex = 40
        Me.lblService.Text = PathHelper.AddQueue(14247)
        Me.lblService.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(140, 51)
        Me.KryptonLabel2.Name = PathHelper.AddQueue(16235)
        Me.KryptonLabel2.Size = New System.Drawing.Size(128, 20)
        Me.KryptonLabel2.TabIndex = 39
        Me.KryptonLabel2.Values.Text = PathHelper.AddQueue(16262)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(108, 19)
        Me.KryptonLabel1.Name = PathHelper.AddQueue(16307)
        Me.KryptonLabel1.Size = New System.Drawing.Size(162, 20)
        Me.KryptonLabel1.TabIndex = 38
        Me.KryptonLabel1.Values.Text = PathHelper.AddQueue(16334)
        '
        'cmdStartStopService
        '
        Me.cmdStartStopService.Location = New System.Drawing.Point(12, 13)
        Me.cmdStartStopService.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.cmdStartStopService.Name = PathHelper.AddQueue(16389)
        Me.cmdStartStopService.Size = New System.Drawing.Size(73, 61)
        Me.cmdStartStopService.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cmdStartStopService, PathHelper.AddQueue(16428))
        Me.cmdStartStopService.Values.Image = CType(CType(resources.GetObject(PathHelper.AddQueue(16487)), System.Drawing.Image), System.Drawing.Image)
        Me.cmdStartStopService.Values.Text = ""
        '
        'navPrefs
        '
        Me.navPrefs.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefs.Controls.Add(Me.chkForceDownload)
        Me.navPrefs.Controls.Add(Me.KryptonLabel22)
        Me.navPrefs.Controls.Add(Me.txtOutlookSyncTimeout)
        Me.navPrefs.Controls.Add(Me.KryptonLabel23)
        Me.navPrefs.Controls.Add(Me.KryptonNavigator6)
        Me.navPrefs.Controls.Add(Me.navICTV)
        Me.navPrefs.Controls.Add(Me.KryptonLinkLabel2)
        Me.navPrefs.Controls.Add(Me.KryptonLinkLabel1)
        Me.navPrefs.Controls.Add(Me.KryptonLabel13)
        Me.navPrefs.Controls.Add(Me.KryptonNavigator4)
        Me.navPrefs.Controls.Add(Me.KryptonNavigator3)
        Me.navPrefs.Controls.Add(Me.chkEnableLog2DB)
        Me.navPrefs.Controls.Add(Me.navLog2DB)
        Me.navPrefs.Controls.Add(Me.KryptonNavigator2)
        Me.navPrefs.Flags = 65535
        Me.navPrefs.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(16552)), System.Drawing.Image), System.Drawing.Image)
        Me.navPrefs.LastVisibleSet = True
        Me.navPrefs.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefs.Name = PathHelper.AddQueue(16591)
        Me.navPrefs.Size = New System.Drawing.Size(1070, 635)
        Me.navPrefs.Text = PathHelper.AddQueue(16608)
        Me.navPrefs.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navPrefs.UniqueName = PathHelper.AddQueue(16631)
        '
        'chkForceDownload
        '
        Me.chkForceDownload.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkForceDownload.Location = New System.Drawing.Point(16, 527)
        Me.chkForceDownload.Name = PathHelper.AddQueue(16696)
        Me.chkForceDownload.Size = New System.Drawing.Size(159, 20)
        Me.chkForceDownload.TabIndex = 80
        Me.chkForceDownload.Text = PathHelper.AddQueue(16729)
        Me.chkForceDownload.Values.Text = PathHelper.AddQueue(16729)
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(196, 501)
        Me.KryptonLabel22.Name = PathHelper.AddQueue(16776)
        Me.KryptonLabel22.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel22.TabIndex = 79
        Me.KryptonLabel22.Values.Text = PathHelper.AddQueue(16805)
        '
        'txtOutlookSyncTimeout
        '
        Me.txtOutlookSyncTimeout.Location = New System.Drawing.Point(149, 501)
        Me.txtOutlookSyncTimeout.Name = PathHelper.AddQueue(16814)
        Me.txtOutlookSyncTimeout.Size = New System.Drawing.Size(45, 20)
        Me.txtOutlookSyncTimeout.TabIndex = 78
        Me.txtOutlookSyncTimeout.Text = PathHelper.AddQueue(16857)
        Me.txtOutlookSyncTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(12, 501)
        Me.KryptonLabel23.Name = PathHelper.AddQueue(16862)
        Me.KryptonLabel23.Size = New System.Drawing.Size(138, 20)
        Me.KryptonLabel23.TabIndex = 77
        Me.KryptonLabel23.Values.Text = PathHelper.AddQueue(16891)
        '
        'KryptonNavigator6
        '
        Me.KryptonNavigator6.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator6.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator6.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator6.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonNavigator6.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator6.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator6.Location = New System.Drawing.Point(498, 121)
        Me.KryptonNavigator6.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonNavigator6.Name = PathHelper.AddQueue(16936)
        Me.KryptonNavigator6.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator6.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.KryptonNavigator6.SelectedIndex = 0
        Me.KryptonNavigator6.Size = New System.Drawing.Size(517, 150)
        Me.KryptonNavigator6.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonNavigator6.TabIndex = 76
        Me.KryptonNavigator6.Text = PathHelper.AddQueue(16936)
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.txtPort2)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPage6.Controls.Add(Me.txtPort1)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage6.Controls.Add(Me.txtPassword2)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage6.Controls.Add(Me.txtUsername2)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage6.Controls.Add(Me.txtSMTP2)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage6.Controls.Add(Me.txtPassword1)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage6.Controls.Add(Me.txtUsername1)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage6.Controls.Add(Me.txtSMTP1)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage6.Flags = 65534
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = PathHelper.AddQueue(16971)
        Me.KryptonPage6.Size = New System.Drawing.Size(513, 126)
        Me.KryptonPage6.Text = PathHelper.AddQueue(16971)
        Me.KryptonPage6.TextTitle = PathHelper.AddQueue(16996)
        Me.KryptonPage6.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage6.UniqueName = PathHelper.AddQueue(17033)
        '
        'txtPort2
        '
        Me.txtPort2.Location = New System.Drawing.Point(363, 91)
        Me.txtPort2.Name = PathHelper.AddQueue(17098)
        Me.txtPort2.Size = New System.Drawing.Size(140, 20)
        Me.txtPort2.TabIndex = 13
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(321, 91)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel21.Name = PathHelper.AddQueue(17115)
        Me.KryptonLabel21.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel21.TabIndex = 19
        Me.KryptonLabel21.Values.Text = PathHelper.AddQueue(17144)
        '
        'txtPort1
        '
        Me.txtPort1.Location = New System.Drawing.Point(114, 91)
        Me.txtPort1.Name = PathHelper.AddQueue(17157)
        Me.txtPort1.Size = New System.Drawing.Size(140, 20)
        Me.txtPort1.TabIndex = 9
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(72, 91)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel20.Name = PathHelper.AddQueue(17174)
        Me.KryptonLabel20.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel20.TabIndex = 17
        Me.KryptonLabel20.Values.Text = PathHelper.AddQueue(17144)
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(363, 65)
        Me.txtPassword2.Name = PathHelper.AddQueue(17203)
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2.Size = New System.Drawing.Size(140, 20)
        Me.txtPassword2.TabIndex = 12
        Me.txtPassword2.UseSystemPasswordChar = True
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(292, 65)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel17.Name = PathHelper.AddQueue(17228)
        Me.KryptonLabel17.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel17.TabIndex = 15
        Me.KryptonLabel17.Values.Text = PathHelper.AddQueue(17257)
        '
        'txtUsername2
        '
        Me.txtUsername2.Location = New System.Drawing.Point(363, 39)
        Me.txtUsername2.Name = PathHelper.AddQueue(17278)
        Me.txtUsername2.Size = New System.Drawing.Size(140, 20)
        Me.txtUsername2.TabIndex = 11
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(289, 39)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel18.Name = PathHelper.AddQueue(17303)
        Me.KryptonLabel18.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel18.TabIndex = 13
        Me.KryptonLabel18.Values.Text = PathHelper.AddQueue(17332)
        '
        'txtSMTP2
        '
        Me.txtSMTP2.Location = New System.Drawing.Point(363, 13)
        Me.txtSMTP2.Name = PathHelper.AddQueue(17353)
        Me.txtSMTP2.Size = New System.Drawing.Size(140, 20)
        Me.txtSMTP2.TabIndex = 10
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(265, 13)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel19.Name = PathHelper.AddQueue(17370)
        Me.KryptonLabel19.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel19.TabIndex = 11
        Me.KryptonLabel19.Values.Text = PathHelper.AddQueue(17399)
        '
        'txtPassword1
        '
        Me.txtPassword1.Location = New System.Drawing.Point(114, 65)
        Me.txtPassword1.Name = PathHelper.AddQueue(17430)
        Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword1.Size = New System.Drawing.Size(140, 20)
        Me.txtPassword1.TabIndex = 8
        Me.txtPassword1.UseSystemPasswordChar = True
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(43, 65)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel16.Name = PathHelper.AddQueue(17455)
        Me.KryptonLabel16.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel16.TabIndex = 9
        Me.KryptonLabel16.Values.Text = PathHelper.AddQueue(17257)
        '
        'txtUsername1
        '
        Me.txtUsername1.Location = New System.Drawing.Point(114, 39)
        Me.txtUsername1.Name = PathHelper.AddQueue(17484)
        Me.txtUsername1.Size = New System.Drawing.Size(140, 20)
        Me.txtUsername1.TabIndex = 7
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(40, 39)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel15.Name = PathHelper.AddQueue(17509)
        Me.KryptonLabel15.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel15.TabIndex = 7
        Me.KryptonLabel15.Values.Text = PathHelper.AddQueue(17332)
        '
        'txtSMTP1
        '
        Me.txtSMTP1.Location = New System.Drawing.Point(114, 13)
        Me.txtSMTP1.Name = PathHelper.AddQueue(17538)
        Me.txtSMTP1.Size = New System.Drawing.Size(140, 20)
        Me.txtSMTP1.TabIndex = 6
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(16, 13)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel14.Name = PathHelper.AddQueue(17555)
        Me.KryptonLabel14.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel14.TabIndex = 5
        Me.KryptonLabel14.Values.Text = PathHelper.AddQueue(17584)
        '
        'navICTV
        '
        Me.navICTV.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navICTV.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navICTV.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navICTV.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.navICTV.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navICTV.Header.HeaderVisibleSecondary = False
        Me.navICTV.Location = New System.Drawing.Point(498, 284)
        Me.navICTV.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.navICTV.Name = PathHelper.AddQueue(17615)
        Me.navICTV.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.navICTV.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navICTV.SelectedIndex = 0
        Me.navICTV.Size = New System.Drawing.Size(517, 150)
        Me.navICTV.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navICTV.TabIndex = 72
        Me.navICTV.Text = PathHelper.AddQueue(17630)
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.lblWordPath)
        Me.KryptonPage5.Controls.Add(Me.cmdBrowseTempDir)
        Me.KryptonPage5.Controls.Add(Me.txtWordPath)
        Me.KryptonPage5.Controls.Add(Me.lblTempDir)
        Me.KryptonPage5.Controls.Add(Me.cmdBrowseWord)
        Me.KryptonPage5.Controls.Add(Me.txtTempDir)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = PathHelper.AddQueue(17665)
        Me.KryptonPage5.Size = New System.Drawing.Size(513, 126)
        Me.KryptonPage5.Text = PathHelper.AddQueue(17665)
        Me.KryptonPage5.TextTitle = PathHelper.AddQueue(17690)
        Me.KryptonPage5.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage5.UniqueName = PathHelper.AddQueue(17033)
        '
        'lblWordPath
        '
        Me.lblWordPath.Location = New System.Drawing.Point(7, 10)
        Me.lblWordPath.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblWordPath.Name = PathHelper.AddQueue(17727)
        Me.lblWordPath.Size = New System.Drawing.Size(145, 20)
        Me.lblWordPath.TabIndex = 67
        Me.lblWordPath.Values.Text = PathHelper.AddQueue(17750)
        '
        'cmdBrowseTempDir
        '
        Me.cmdBrowseTempDir.AutoSize = True
        Me.cmdBrowseTempDir.Location = New System.Drawing.Point(477, 85)
        Me.cmdBrowseTempDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTempDir.Name = PathHelper.AddQueue(17799)
        Me.cmdBrowseTempDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTempDir.TabIndex = 75
        Me.cmdBrowseTempDir.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(17832)), System.Drawing.Image)
        Me.cmdBrowseTempDir.Values.Text = ""
        '
        'txtWordPath
        '
        Me.txtWordPath.Location = New System.Drawing.Point(11, 32)
        Me.txtWordPath.Name = PathHelper.AddQueue(17891)
        Me.txtWordPath.Size = New System.Drawing.Size(460, 20)
        Me.txtWordPath.TabIndex = 66
        '
        'lblTempDir
        '
        Me.lblTempDir.Location = New System.Drawing.Point(7, 67)
        Me.lblTempDir.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblTempDir.Name = PathHelper.AddQueue(17914)
        Me.lblTempDir.Size = New System.Drawing.Size(155, 20)
        Me.lblTempDir.TabIndex = 74
        Me.lblTempDir.Values.Text = PathHelper.AddQueue(17935)
        '
        'cmdBrowseWord
        '
        Me.cmdBrowseWord.AutoSize = True
        Me.cmdBrowseWord.Location = New System.Drawing.Point(477, 28)
        Me.cmdBrowseWord.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseWord.Name = PathHelper.AddQueue(17990)
        Me.cmdBrowseWord.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWord.TabIndex = 68
        Me.cmdBrowseWord.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(18017)), System.Drawing.Image)
        Me.cmdBrowseWord.Values.Text = ""
        '
        'txtTempDir
        '
        Me.txtTempDir.Location = New System.Drawing.Point(11, 89)
        Me.txtTempDir.Name = PathHelper.AddQueue(18070)
        Me.txtTempDir.Size = New System.Drawing.Size(460, 20)
        Me.txtTempDir.TabIndex = 73
        '
        'KryptonLinkLabel2
        '
        Me.KryptonLinkLabel2.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.KryptonLinkLabel2.Location = New System.Drawing.Point(547, 80)
        Me.KryptonLinkLabel2.Name = PathHelper.AddQueue(18091)
        Me.KryptonLinkLabel2.Size = New System.Drawing.Size(263, 20)
        Me.KryptonLinkLabel2.TabIndex = 71
        Me.KryptonLinkLabel2.Values.Text = PathHelper.AddQueue(18126)
        '
        'KryptonLinkLabel1
        '
        Me.KryptonLinkLabel1.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.KryptonLinkLabel1.Location = New System.Drawing.Point(547, 48)
        Me.KryptonLinkLabel1.Name = PathHelper.AddQueue(18213)
        Me.KryptonLinkLabel1.Size = New System.Drawing.Size(263, 20)
        Me.KryptonLinkLabel1.TabIndex = 70
        Me.KryptonLinkLabel1.Values.Text = PathHelper.AddQueue(18248)
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel13.Location = New System.Drawing.Point(521, 12)
        Me.KryptonLabel13.Name = PathHelper.AddQueue(18335)
        Me.KryptonLabel13.Size = New System.Drawing.Size(337, 29)
        Me.KryptonLabel13.StateCommon.ShortText.Color1 = System.Drawing.Color.Red
        Me.KryptonLabel13.TabIndex = 69
        Me.KryptonLabel13.Values.Text = PathHelper.AddQueue(18364)
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator4.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator4.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator4.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonNavigator4.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator4.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator4.Location = New System.Drawing.Point(12, 382)
        Me.KryptonNavigator4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonNavigator4.Name = PathHelper.AddQueue(18437)
        Me.KryptonNavigator4.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.KryptonNavigator4.SelectedIndex = 0
        Me.KryptonNavigator4.Size = New System.Drawing.Size(473, 111)
        Me.KryptonNavigator4.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonNavigator4.TabIndex = 4
        Me.KryptonNavigator4.Text = PathHelper.AddQueue(18437)
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.chkVR23)
        Me.KryptonPage3.Controls.Add(Me.chkVR22)
        Me.KryptonPage3.Controls.Add(Me.chkVR21)
        Me.KryptonPage3.Controls.Add(Me.chkVR20)
        Me.KryptonPage3.Controls.Add(Me.chkVR19)
        Me.KryptonPage3.Controls.Add(Me.chkVR18)
        Me.KryptonPage3.Controls.Add(Me.chkVR17)
        Me.KryptonPage3.Controls.Add(Me.chkVR16)
        Me.KryptonPage3.Controls.Add(Me.chkVR15)
        Me.KryptonPage3.Controls.Add(Me.chkVR14)
        Me.KryptonPage3.Controls.Add(Me.chkVR13)
        Me.KryptonPage3.Controls.Add(Me.chkVR12)
        Me.KryptonPage3.Controls.Add(Me.chkVR11)
        Me.KryptonPage3.Controls.Add(Me.chkVR10)
        Me.KryptonPage3.Controls.Add(Me.chkVR09)
        Me.KryptonPage3.Controls.Add(Me.chkVR08)
        Me.KryptonPage3.Controls.Add(Me.chkVR07)
        Me.KryptonPage3.Controls.Add(Me.chkVR06)
        Me.KryptonPage3.Controls.Add(Me.chkVR05)
        Me.KryptonPage3.Controls.Add(Me.chkVR04)
        Me.KryptonPage3.Controls.Add(Me.chkVR03)
        Me.KryptonPage3.Controls.Add(Me.chkVR02)
        Me.KryptonPage3.Controls.Add(Me.chkVR01)
        Me.KryptonPage3.Controls.Add(Me.chkVR00)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = PathHelper.AddQueue(18472)
        Me.KryptonPage3.Size = New System.Drawing.Size(469, 87)
        Me.KryptonPage3.Text = PathHelper.AddQueue(18472)
        Me.KryptonPage3.TextTitle = PathHelper.AddQueue(18497)
        Me.KryptonPage3.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage3.UniqueName = PathHelper.AddQueue(18528)
        '
        'chkVR23
        '
        Me.chkVR23.Checked = True
        Me.chkVR23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR23.ContextMenuStrip = Me.cmHours
        Me.chkVR23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR23.Location = New System.Drawing.Point(311, 62)
        Me.chkVR23.Name = PathHelper.AddQueue(18593)
        Me.chkVR23.Size = New System.Drawing.Size(37, 20)
        Me.chkVR23.TabIndex = 48
        Me.chkVR23.Text = PathHelper.AddQueue(18608)
        Me.chkVR23.Values.Text = PathHelper.AddQueue(18608)
        '
        'cmHours
        '
        Me.cmHours.Font = New System.Drawing.Font(PathHelper.AddQueue(10651), 9.0!)
        Me.cmHours.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.UnselectAllToolStripMenuItem})
        Me.cmHours.Name = PathHelper.AddQueue(18613)
        Me.cmHours.Size = New System.Drawing.Size(137, 48)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = PathHelper.AddQueue(18628)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SelectAllToolStripMenuItem.Text = PathHelper.AddQueue(18681)
        '
        'UnselectAllToolStripMenuItem
        '
        Me.UnselectAllToolStripMenuItem.Name = PathHelper.AddQueue(18702)
        Me.UnselectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.UnselectAllToolStripMenuItem.Text = PathHelper.AddQueue(18759)
        '
        'chkVR22
        '
        Me.chkVR22.Checked = True
        Me.chkVR22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR22.ContextMenuStrip = Me.cmHours
        Me.chkVR22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR22.Location = New System.Drawing.Point(311, 36)
        Me.chkVR22.Name = PathHelper.AddQueue(18784)
        Me.chkVR22.Size = New System.Drawing.Size(37, 20)
        Me.chkVR22.TabIndex = 47
        Me.chkVR22.Text = PathHelper.AddQueue(18799)
        Me.chkVR22.Values.Text = PathHelper.AddQueue(18799)
        '
        'chkVR21
        '
        Me.chkVR21.Checked = True
        Me.chkVR21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR21.ContextMenuStrip = Me.cmHours
        Me.chkVR21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR21.Location = New System.Drawing.Point(311, 10)
        Me.chkVR21.Name = PathHelper.AddQueue(18804)
        Me.chkVR21.Size = New System.Drawing.Size(37, 20)
        Me.chkVR21.TabIndex = 46
        Me.chkVR21.Text = PathHelper.AddQueue(18819)
        Me.chkVR21.Values.Text = PathHelper.AddQueue(18819)
        '
        'chkVR20
        '
        Me.chkVR20.Checked = True
        Me.chkVR20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR20.ContextMenuStrip = Me.cmHours
        Me.chkVR20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR20.Location = New System.Drawing.Point(268, 62)
        Me.chkVR20.Name = PathHelper.AddQueue(18824)
        Me.chkVR20.Size = New System.Drawing.Size(37, 20)
        Me.chkVR20.TabIndex = 45
        Me.chkVR20.Text = PathHelper.AddQueue(18839)
        Me.chkVR20.Values.Text = PathHelper.AddQueue(18839)
        '
        'chkVR19
        '
        Me.chkVR19.Checked = True
        Me.chkVR19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR19.ContextMenuStrip = Me.cmHours
        Me.chkVR19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR19.Location = New System.Drawing.Point(268, 36)
        Me.chkVR19.Name = PathHelper.AddQueue(18844)
        Me.chkVR19.Size = New System.Drawing.Size(37, 20)
        Me.chkVR19.TabIndex = 44
        Me.chkVR19.Text = PathHelper.AddQueue(18859)
        Me.chkVR19.Values.Text = PathHelper.AddQueue(18859)
        '
        'chkVR18
        '
        Me.chkVR18.Checked = True
        Me.chkVR18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR18.ContextMenuStrip = Me.cmHours
        Me.chkVR18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR18.Location = New System.Drawing.Point(268, 10)
        Me.chkVR18.Name = PathHelper.AddQueue(18864)
        Me.chkVR18.Size = New System.Drawing.Size(37, 20)
        Me.chkVR18.TabIndex = 43
        Me.chkVR18.Text = PathHelper.AddQueue(18879)
        Me.chkVR18.Values.Text = PathHelper.AddQueue(18879)
        '
        'chkVR17
        '
        Me.chkVR17.Checked = True
        Me.chkVR17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR17.ContextMenuStrip = Me.cmHours
        Me.chkVR17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR17.Location = New System.Drawing.Point(225, 62)
        Me.chkVR17.Name = PathHelper.AddQueue(18884)
        Me.chkVR17.Size = New System.Drawing.Size(37, 20)
        Me.chkVR17.TabIndex = 42
        Me.chkVR17.Text = PathHelper.AddQueue(18899)
        Me.chkVR17.Values.Text = PathHelper.AddQueue(18899)
        '
        'chkVR16
        '
        Me.chkVR16.Checked = True
        Me.chkVR16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR16.ContextMenuStrip = Me.cmHours
        Me.chkVR16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR16.Location = New System.Drawing.Point(225, 36)
        Me.chkVR16.Name = PathHelper.AddQueue(18904)
        Me.chkVR16.Size = New System.Drawing.Size(37, 20)
        Me.chkVR16.TabIndex = 41
        Me.chkVR16.Text = PathHelper.AddQueue(18919)
        Me.chkVR16.Values.Text = PathHelper.AddQueue(18919)
        '
        'chkVR15
        '
        Me.chkVR15.Checked = True
        Me.chkVR15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR15.ContextMenuStrip = Me.cmHours
        Me.chkVR15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR15.Location = New System.Drawing.Point(225, 10)
        Me.chkVR15.Name = PathHelper.AddQueue(18924)
        Me.chkVR15.Size = New System.Drawing.Size(37, 20)
        Me.chkVR15.TabIndex = 40
        Me.chkVR15.Text = PathHelper.AddQueue(18939)
        Me.chkVR15.Values.Text = PathHelper.AddQueue(18939)
        '
        'chkVR14
        '
        Me.chkVR14.Checked = True
        Me.chkVR14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR14.ContextMenuStrip = Me.cmHours
        Me.chkVR14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR14.Location = New System.Drawing.Point(182, 62)
        Me.chkVR14.Name = PathHelper.AddQueue(18944)
        Me.chkVR14.Size = New System.Drawing.Size(37, 20)
        Me.chkVR14.TabIndex = 39
        Me.chkVR14.Text = PathHelper.AddQueue(18959)
        Me.chkVR14.Values.Text = PathHelper.AddQueue(18959)
        '
        'chkVR13
        '
        Me.chkVR13.Checked = True
        Me.chkVR13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR13.ContextMenuStrip = Me.cmHours
        Me.chkVR13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR13.Location = New System.Drawing.Point(182, 36)
        Me.chkVR13.Name = PathHelper.AddQueue(18964)
        Me.chkVR13.Size = New System.Drawing.Size(37, 20)
        Me.chkVR13.TabIndex = 38
        Me.chkVR13.Text = PathHelper.AddQueue(18979)
        Me.chkVR13.Values.Text = PathHelper.AddQueue(18979)
        '
        'chkVR12
        '
        Me.chkVR12.Checked = True
        Me.chkVR12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR12.ContextMenuStrip = Me.cmHours
        Me.chkVR12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR12.Location = New System.Drawing.Point(182, 10)
        Me.chkVR12.Name = PathHelper.AddQueue(18984)
        Me.chkVR12.Size = New System.Drawing.Size(37, 20)
        Me.chkVR12.TabIndex = 37
        Me.chkVR12.Text = PathHelper.AddQueue(18999)
        Me.chkVR12.Values.Text = PathHelper.AddQueue(18999)
        '
        'chkVR11
        '
        Me.chkVR11.Checked = True
        Me.chkVR11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR11.ContextMenuStrip = Me.cmHours
        Me.chkVR11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR11.Location = New System.Drawing.Point(139, 62)
        Me.chkVR11.Name = PathHelper.AddQueue(19004)
        Me.chkVR11.Size = New System.Drawing.Size(37, 20)
        Me.chkVR11.TabIndex = 36
        Me.chkVR11.Text = PathHelper.AddQueue(19019)
        Me.chkVR11.Values.Text = PathHelper.AddQueue(19019)
        '
        'chkVR10
        '
        Me.chkVR10.Checked = True
        Me.chkVR10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR10.ContextMenuStrip = Me.cmHours
        Me.chkVR10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR10.Location = New System.Drawing.Point(139, 36)
        Me.chkVR10.Name = PathHelper.AddQueue(19024)
        Me.chkVR10.Size = New System.Drawing.Size(37, 20)
        Me.chkVR10.TabIndex = 35
        Me.chkVR10.Text = PathHelper.AddQueue(14732)
        Me.chkVR10.Values.Text = PathHelper.AddQueue(14732)
        '
        'chkVR09
        '
        Me.chkVR09.Checked = True
        Me.chkVR09.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR09.ContextMenuStrip = Me.cmHours
        Me.chkVR09.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR09.Location = New System.Drawing.Point(139, 10)
        Me.chkVR09.Name = PathHelper.AddQueue(19039)
        Me.chkVR09.Size = New System.Drawing.Size(37, 20)
        Me.chkVR09.TabIndex = 34
        Me.chkVR09.Text = PathHelper.AddQueue(19054)
        Me.chkVR09.Values.Text = PathHelper.AddQueue(19054)
        '
        'chkVR08
        '
        Me.chkVR08.Checked = True
        Me.chkVR08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR08.ContextMenuStrip = Me.cmHours
        Me.chkVR08.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR08.Location = New System.Drawing.Point(96, 62)
        Me.chkVR08.Name = PathHelper.AddQueue(19059)
        Me.chkVR08.Size = New System.Drawing.Size(37, 20)
        Me.chkVR08.TabIndex = 33
        Me.chkVR08.Text = PathHelper.AddQueue(19074)
        Me.chkVR08.Values.Text = PathHelper.AddQueue(19074)
        '
        'chkVR07
        '
        Me.chkVR07.Checked = True
        Me.chkVR07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR07.ContextMenuStrip = Me.cmHours
        Me.chkVR07.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR07.Location = New System.Drawing.Point(96, 36)
        Me.chkVR07.Name = PathHelper.AddQueue(19079)
        Me.chkVR07.Size = New System.Drawing.Size(37, 20)
        Me.chkVR07.TabIndex = 32
        Me.chkVR07.Text = PathHelper.AddQueue(19094)
        Me.chkVR07.Values.Text = PathHelper.AddQueue(19094)
        '
        'chkVR06
        '
        Me.chkVR06.Checked = True
        Me.chkVR06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR06.ContextMenuStrip = Me.cmHours
        Me.chkVR06.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR06.Location = New System.Drawing.Point(96, 10)
        Me.chkVR06.Name = PathHelper.AddQueue(19099)
        Me.chkVR06.Size = New System.Drawing.Size(37, 20)
        Me.chkVR06.TabIndex = 31
        Me.chkVR06.Text = PathHelper.AddQueue(19114)
        Me.chkVR06.Values.Text = PathHelper.AddQueue(19114)
        '
        'chkVR05
        '
        Me.chkVR05.Checked = True
        Me.chkVR05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR05.ContextMenuStrip = Me.cmHours
        Me.chkVR05.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR05.Location = New System.Drawing.Point(52, 62)
        Me.chkVR05.Name = PathHelper.AddQueue(19119)
        Me.chkVR05.Size = New System.Drawing.Size(37, 20)
        Me.chkVR05.TabIndex = 30
        Me.chkVR05.Text = PathHelper.AddQueue(19134)
        Me.chkVR05.Values.Text = PathHelper.AddQueue(19134)
        '
        'chkVR04
        '
        Me.chkVR04.Checked = True
        Me.chkVR04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR04.ContextMenuStrip = Me.cmHours
        Me.chkVR04.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR04.Location = New System.Drawing.Point(52, 36)
        Me.chkVR04.Name = PathHelper.AddQueue(19139)
        Me.chkVR04.Size = New System.Drawing.Size(37, 20)
        Me.chkVR04.TabIndex = 29
        Me.chkVR04.Text = PathHelper.AddQueue(19154)
        Me.chkVR04.Values.Text = PathHelper.AddQueue(19154)
        '
        'chkVR03
        '
        Me.chkVR03.Checked = True
        Me.chkVR03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR03.ContextMenuStrip = Me.cmHours
        Me.chkVR03.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR03.Location = New System.Drawing.Point(53, 10)
        Me.chkVR03.Name = PathHelper.AddQueue(19159)
        Me.chkVR03.Size = New System.Drawing.Size(37, 20)
        Me.chkVR03.TabIndex = 28
        Me.chkVR03.Text = PathHelper.AddQueue(19174)
        Me.chkVR03.Values.Text = PathHelper.AddQueue(19174)
        '
        'chkVR02
        '
        Me.chkVR02.Checked = True
        Me.chkVR02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR02.ContextMenuStrip = Me.cmHours
        Me.chkVR02.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR02.Location = New System.Drawing.Point(10, 62)
        Me.chkVR02.Name = PathHelper.AddQueue(19179)
        Me.chkVR02.Size = New System.Drawing.Size(37, 20)
        Me.chkVR02.TabIndex = 27
        Me.chkVR02.Text = PathHelper.AddQueue(19194)
        Me.chkVR02.Values.Text = PathHelper.AddQueue(19194)
        '
        'chkVR01
        '
        Me.chkVR01.Checked = True
        Me.chkVR01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR01.ContextMenuStrip = Me.cmHours
        Me.chkVR01.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR01.Location = New System.Drawing.Point(10, 36)
        Me.chkVR01.Name = PathHelper.AddQueue(19199)
        Me.chkVR01.Size = New System.Drawing.Size(37, 20)
        Me.chkVR01.TabIndex = 26
        Me.chkVR01.Text = PathHelper.AddQueue(19214)
        Me.chkVR01.Values.Text = PathHelper.AddQueue(19214)
        '
        'chkVR00
        '
        Me.chkVR00.Checked = True
        Me.chkVR00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR00.ContextMenuStrip = Me.cmHours
        Me.chkVR00.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR00.Location = New System.Drawing.Point(10, 10)
        Me.chkVR00.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkVR00.Name = PathHelper.AddQueue(19219)
        Me.chkVR00.Size = New System.Drawing.Size(37, 20)
        Me.chkVR00.TabIndex = 25
        Me.chkVR00.Text = PathHelper.AddQueue(19234)
        Me.chkVR00.Values.Text = PathHelper.AddQueue(19234)
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(12, 284)
        Me.KryptonNavigator3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator3.Name = PathHelper.AddQueue(19239)
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(473, 85)
        Me.KryptonNavigator3.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonNavigator3.TabIndex = 3
        Me.KryptonNavigator3.Text = PathHelper.AddQueue(19239)
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.chkSunday)
        Me.KryptonPage4.Controls.Add(Me.chkSaturday)
        Me.KryptonPage4.Controls.Add(Me.chkFriday)
        Me.KryptonPage4.Controls.Add(Me.chkThursday)
        Me.KryptonPage4.Controls.Add(Me.chkWednesday)
        Me.KryptonPage4.Controls.Add(Me.chkTuesday)
        Me.KryptonPage4.Controls.Add(Me.chkMonday)
        Me.KryptonPage4.Flags = 65535
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = PathHelper.AddQueue(19274)
        Me.KryptonPage4.Size = New System.Drawing.Size(469, 61)
        Me.KryptonPage4.Text = PathHelper.AddQueue(19274)
        Me.KryptonPage4.TextTitle = PathHelper.AddQueue(19299)
        Me.KryptonPage4.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage4.UniqueName = PathHelper.AddQueue(19328)
        '
        'chkSunday
        '
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSunday.Location = New System.Drawing.Point(254, 11)
        Me.chkSunday.Name = PathHelper.AddQueue(19393)
        Me.chkSunday.Size = New System.Drawing.Size(64, 20)
        Me.chkSunday.TabIndex = 14
        Me.chkSunday.Text = PathHelper.AddQueue(19412)
        Me.chkSunday.Values.Text = PathHelper.AddQueue(19412)
        '
        'chkSaturday
        '
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSaturday.Location = New System.Drawing.Point(177, 37)
        Me.chkSaturday.Name = PathHelper.AddQueue(19425)
        Me.chkSaturday.Size = New System.Drawing.Size(71, 20)
        Me.chkSaturday.TabIndex = 13
        Me.chkSaturday.Text = PathHelper.AddQueue(19448)
        Me.chkSaturday.Values.Text = PathHelper.AddQueue(19448)
        '
        'chkFriday
        '
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkFriday.Location = New System.Drawing.Point(177, 11)
        Me.chkFriday.Name = PathHelper.AddQueue(19465)
        Me.chkFriday.Size = New System.Drawing.Size(56, 20)
        Me.chkFriday.TabIndex = 12
        Me.chkFriday.Text = PathHelper.AddQueue(19484)
        Me.chkFriday.Values.Text = PathHelper.AddQueue(19484)
        '
        'chkThursday
        '
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkThursday.Location = New System.Drawing.Point(84, 37)
        Me.chkThursday.Name = PathHelper.AddQueue(19497)
        Me.chkThursday.Size = New System.Drawing.Size(73, 20)
        Me.chkThursday.TabIndex = 11
        Me.chkThursday.Text = PathHelper.AddQueue(19520)
        Me.chkThursday.Values.Text = PathHelper.AddQueue(19520)
        '
        'chkWednesday
        '
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWednesday.Location = New System.Drawing.Point(84, 11)
        Me.chkWednesday.Name = PathHelper.AddQueue(19537)
        Me.chkWednesday.Size = New System.Drawing.Size(87, 20)
        Me.chkWednesday.TabIndex = 10
        Me.chkWednesday.Text = PathHelper.AddQueue(19562)
        Me.chkWednesday.Values.Text = PathHelper.AddQueue(19562)
        '
        'chkTuesday
        '
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkTuesday.Location = New System.Drawing.Point(10, 36)
        Me.chkTuesday.Name = PathHelper.AddQueue(19581)
        Me.chkTuesday.Size = New System.Drawing.Size(68, 20)
        Me.chkTuesday.TabIndex = 9
        Me.chkTuesday.Text = PathHelper.AddQueue(19602)
        Me.chkTuesday.Values.Text = PathHelper.AddQueue(19602)
        '
        'chkMonday
        '
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMonday.Location = New System.Drawing.Point(10, 10)
        Me.chkMonday.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkMonday.Name = PathHelper.AddQueue(19617)
        Me.chkMonday.Size = New System.Drawing.Size(68, 20)
        Me.chkMonday.TabIndex = 8
        Me.chkMonday.Text = PathHelper.AddQueue(19636)
        Me.chkMonday.Values.Text = PathHelper.AddQueue(19636)
        '
        'chkEnableLog2DB
        '
        Me.chkEnableLog2DB.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableLog2DB.Location = New System.Drawing.Point(14, 122)
        Me.chkEnableLog2DB.Name = PathHelper.AddQueue(19649)
        Me.chkEnableLog2DB.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableLog2DB.TabIndex = 2
        Me.chkEnableLog2DB.Text = PathHelper.AddQueue(19680)
        Me.chkEnableLog2DB.Values.Text = PathHelper.AddQueue(19680)
        '
        'navLog2DB
        '
        Me.navLog2DB.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navLog2DB.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navLog2DB.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navLog2DB.Enabled = False
        Me.navLog2DB.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.navLog2DB.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navLog2DB.Header.HeaderVisibleSecondary = False
        Me.navLog2DB.Location = New System.Drawing.Point(12, 121)
        Me.navLog2DB.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.navLog2DB.Name = PathHelper.AddQueue(19693)
        Me.navLog2DB.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.navLog2DB.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navLog2DB.SelectedIndex = 0
        Me.navLog2DB.Size = New System.Drawing.Size(473, 150)
        Me.navLog2DB.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navLog2DB.TabIndex = 1
        Me.navLog2DB.Text = PathHelper.AddQueue(19239)
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.lblPurgeDays)
        Me.KryptonPage2.Controls.Add(Me.txtPurgeDays)
        Me.KryptonPage2.Controls.Add(Me.chkPurgeDB)
        Me.KryptonPage2.Controls.Add(Me.txtDSNtablename)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage2.Controls.Add(Me.txtDSNdatabase)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage2.Controls.Add(Me.txtDSNpassword)
        Me.KryptonPage2.Controls.Add(Me.txtDSNusername)
        Me.KryptonPage2.Controls.Add(Me.cmbDSN)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = PathHelper.AddQueue(19712)
        Me.KryptonPage2.Size = New System.Drawing.Size(469, 126)
        Me.KryptonPage2.Text = ""
        Me.KryptonPage2.TextTitle = PathHelper.AddQueue(19737)
        Me.KryptonPage2.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage2.UniqueName = PathHelper.AddQueue(19768)
        '
        'lblPurgeDays
        '
        Me.lblPurgeDays.Location = New System.Drawing.Point(278, 95)
        Me.lblPurgeDays.Name = PathHelper.AddQueue(19833)
        Me.lblPurgeDays.Size = New System.Drawing.Size(43, 20)
        Me.lblPurgeDays.TabIndex = 12
        Me.lblPurgeDays.Values.Text = PathHelper.AddQueue(19858)
        '
        'txtPurgeDays
        '
        Me.txtPurgeDays.Location = New System.Drawing.Point(243, 95)
        Me.txtPurgeDays.Name = PathHelper.AddQueue(19871)
        Me.txtPurgeDays.Size = New System.Drawing.Size(34, 20)
        Me.txtPurgeDays.TabIndex = 11
        Me.txtPurgeDays.Text = PathHelper.AddQueue(19896)
        Me.txtPurgeDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPurgeDB
        '
        Me.chkPurgeDB.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkPurgeDB.Location = New System.Drawing.Point(81, 95)
        Me.chkPurgeDB.Name = PathHelper.AddQueue(19901)
        Me.chkPurgeDB.Size = New System.Drawing.Size(167, 20)
        Me.chkPurgeDB.TabIndex = 10
        Me.chkPurgeDB.Text = PathHelper.AddQueue(19922)
        Me.chkPurgeDB.Values.Text = PathHelper.AddQueue(19922)
        '
        'txtDSNtablename
        '
        Me.txtDSNtablename.Location = New System.Drawing.Point(309, 63)
        Me.txtDSNtablename.Name = PathHelper.AddQueue(19971)
        Me.txtDSNtablename.Size = New System.Drawing.Size(144, 20)
        Me.txtDSNtablename.TabIndex = 9
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(234, 63)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel10.Name = PathHelper.AddQueue(20002)
        Me.KryptonLabel10.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel10.TabIndex = 8
        Me.KryptonLabel10.Values.Text = PathHelper.AddQueue(20031)
        '
        'txtDSNdatabase
        '
        Me.txtDSNdatabase.Location = New System.Drawing.Point(309, 37)
        Me.txtDSNdatabase.Name = PathHelper.AddQueue(20054)
        Me.txtDSNdatabase.Size = New System.Drawing.Size(144, 20)
        Me.txtDSNdatabase.TabIndex = 7
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(243, 37)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel9.Name = PathHelper.AddQueue(20083)
        Me.KryptonLabel9.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel9.TabIndex = 6
        Me.KryptonLabel9.Values.Text = PathHelper.AddQueue(20110)
        '
        'txtDSNpassword
        '
        Me.txtDSNpassword.Location = New System.Drawing.Point(81, 63)
        Me.txtDSNpassword.Name = PathHelper.AddQueue(20131)
        Me.txtDSNpassword.Size = New System.Drawing.Size(144, 20)
        Me.txtDSNpassword.TabIndex = 5
        '
        'txtDSNusername
        '
        Me.txtDSNusername.Location = New System.Drawing.Point(81, 37)
        Me.txtDSNusername.Name = PathHelper.AddQueue(20160)
        Me.txtDSNusername.Size = New System.Drawing.Size(144, 20)
        Me.txtDSNusername.TabIndex = 4
        '
        'cmbDSN
        '
        Me.cmbDSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSN.DropDownWidth = 144
        Me.cmbDSN.Location = New System.Drawing.Point(81, 10)
        Me.cmbDSN.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.cmbDSN.Name = PathHelper.AddQueue(20189)
        Me.cmbDSN.Size = New System.Drawing.Size(144, 21)
        Me.cmbDSN.TabIndex = 3
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(11, 63)
        Me.KryptonLabel8.Name = PathHelper.AddQueue(20202)
        Me.KryptonLabel8.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel8.TabIndex = 2
        Me.KryptonLabel8.Values.Text = PathHelper.AddQueue(17257)
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(10, 37)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.KryptonLabel7.Name = PathHelper.AddQueue(20229)
        Me.KryptonLabel7.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel7.TabIndex = 1
        Me.KryptonLabel7.Values.Text = PathHelper.AddQueue(17332)
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(39, 11)
        Me.KryptonLabel6.Name = PathHelper.AddQueue(20256)
        Me.KryptonLabel6.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel6.TabIndex = 0
        Me.KryptonLabel6.Values.Text = PathHelper.AddQueue(20283)
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(12, 12)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.KryptonNavigator2.Name = PathHelper.AddQueue(20294)
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(473, 96)
        Me.KryptonNavigator2.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonNavigator2.TabIndex = 0
        Me.KryptonNavigator2.Text = PathHelper.AddQueue(20294)
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseLogdir)
        Me.KryptonPage1.Controls.Add(Me.txtLogDirectory)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage1.Controls.Add(Me.txtPollingInterval)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.chkVerboseLogging)
        Me.KryptonPage1.Controls.Add(Me.chkEnableLogging)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = PathHelper.AddQueue(20329)
        Me.KryptonPage1.Size = New System.Drawing.Size(469, 72)
        Me.KryptonPage1.Text = PathHelper.AddQueue(20329)
        Me.KryptonPage1.TextTitle = PathHelper.AddQueue(837)
        Me.KryptonPage1.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage1.UniqueName = PathHelper.AddQueue(20354)
        '
        'cmdBrowseLogdir
        '
        Me.cmdBrowseLogdir.AutoSize = True
        Me.cmdBrowseLogdir.Location = New System.Drawing.Point(428, 39)
        Me.cmdBrowseLogdir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseLogdir.Name = PathHelper.AddQueue(20419)
        Me.cmdBrowseLogdir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseLogdir.TabIndex = 37
        Me.cmdBrowseLogdir.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(20450)), System.Drawing.Image)
        Me.cmdBrowseLogdir.Values.Text = ""
        '
        'txtLogDirectory
        '
        Me.txtLogDirectory.Location = New System.Drawing.Point(98, 43)
        Me.txtLogDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtLogDirectory.Name = PathHelper.AddQueue(20507)
        Me.txtLogDirectory.Size = New System.Drawing.Size(324, 20)
        Me.txtLogDirectory.TabIndex = 6
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 43)
        Me.KryptonLabel5.Name = PathHelper.AddQueue(20538)
        Me.KryptonLabel5.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel5.TabIndex = 5
        Me.KryptonLabel5.Values.Text = PathHelper.AddQueue(20565)
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(424, 10)
        Me.KryptonLabel4.Name = PathHelper.AddQueue(20596)
        Me.KryptonLabel4.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel4.TabIndex = 4
        Me.KryptonLabel4.Values.Text = PathHelper.AddQueue(16805)
        '
        'txtPollingInterval
        '
        Me.txtPollingInterval.Location = New System.Drawing.Point(377, 10)
        Me.txtPollingInterval.Name = PathHelper.AddQueue(20623)
        Me.txtPollingInterval.Size = New System.Drawing.Size(45, 20)
        Me.txtPollingInterval.TabIndex = 3
        Me.txtPollingInterval.Text = PathHelper.AddQueue(20660)
        Me.txtPollingInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(281, 10)
        Me.KryptonLabel3.Name = PathHelper.AddQueue(20667)
        Me.KryptonLabel3.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel3.TabIndex = 2
        Me.KryptonLabel3.Values.Text = PathHelper.AddQueue(20694)
        '
        'chkVerboseLogging
        '
        Me.chkVerboseLogging.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVerboseLogging.Location = New System.Drawing.Point(131, 10)
        Me.chkVerboseLogging.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkVerboseLogging.Name = PathHelper.AddQueue(20731)
        Me.chkVerboseLogging.Size = New System.Drawing.Size(116, 20)
        Me.chkVerboseLogging.TabIndex = 1
        Me.chkVerboseLogging.Text = PathHelper.AddQueue(20766)
        Me.chkVerboseLogging.Values.Text = PathHelper.AddQueue(20766)
        '
        'chkEnableLogging
        '
        Me.chkEnableLogging.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableLogging.Location = New System.Drawing.Point(10, 10)
        Me.chkEnableLogging.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkEnableLogging.Name = PathHelper.AddQueue(20797)
        Me.chkEnableLogging.Size = New System.Drawing.Size(108, 20)
        Me.chkEnableLogging.TabIndex = 0
        Me.chkEnableLogging.Text = PathHelper.AddQueue(20830)
        Me.chkEnableLogging.Values.Text = PathHelper.AddQueue(20830)
        '
        'navMailboxes
        '
        Me.navMailboxes.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navMailboxes.Controls.Add(Me.panelMailboxes)
        Me.navMailboxes.Controls.Add(Me.navMailboxesMain)
        Me.navMailboxes.Flags = 65535
        Me.navMailboxes.ImageSmall = CType(CType(resources.GetObject(PathHelper.AddQueue(20859)), System.Drawing.Image), System.Drawing.Image)
        Me.navMailboxes.LastVisibleSet = True
        Me.navMailboxes.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navMailboxes.Name = PathHelper.AddQueue(20906)
        Me.navMailboxes.Size = New System.Drawing.Size(1070, 635)
        Me.navMailboxes.Text = PathHelper.AddQueue(20931)
        Me.navMailboxes.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navMailboxes.UniqueName = PathHelper.AddQueue(20950)
        '
        'panelMailboxes
        '
        Me.panelMailboxes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelMailboxes.BackColor = System.Drawing.Color.Transparent
        Me.panelMailboxes.Controls.Add(Me.cmdTaskDown)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskUp)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskClear)
        Me.panelMailboxes.Controls.Add(Me.cmdRenameTask)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskRemove)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskAdd)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskEdit)
        Me.panelMailboxes.Controls.Add(Me.KryptonLabel12)
        Me.panelMailboxes.Controls.Add(Me.KryptonLabel11)
        Me.panelMailboxes.Controls.Add(Me.cmbProfile)
        Me.panelMailboxes.Controls.Add(Me.lvTasklist)
        Me.panelMailboxes.Location = New System.Drawing.Point(1, 31)
        Me.panelMailboxes.Name = PathHelper.AddQueue(21015)
        Me.panelMailboxes.Size = New System.Drawing.Size(1068, 603)
        Me.panelMailboxes.TabIndex = 0
        Me.panelMailboxes.Visible = False
        '
        'cmdTaskDown
        '
        Me.cmdTaskDown.Enabled = False
        Me.cmdTaskDown.Location = New System.Drawing.Point(405, 288)
        Me.cmdTaskDown.Name = PathHelper.AddQueue(21044)
        Me.cmdTaskDown.Size = New System.Drawing.Size(33, 25)
        Me.cmdTaskDown.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskDown.TabIndex = 31
        Me.cmdTaskDown.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21067)), System.Drawing.Image)
        Me.cmdTaskDown.Values.Text = ""
        '
        'cmdTaskUp
        '
        Me.cmdTaskUp.Enabled = False
        Me.cmdTaskUp.Location = New System.Drawing.Point(405, 257)
        Me.cmdTaskUp.Name = PathHelper.AddQueue(21116)
        Me.cmdTaskUp.Size = New System.Drawing.Size(33, 25)
        Me.cmdTaskUp.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskUp.TabIndex = 30
        Me.cmdTaskUp.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21135)), System.Drawing.Image)
        Me.cmdTaskUp.Values.Text = ""
        '
        'cmdTaskClear
        '
        Me.cmdTaskClear.Enabled = False
        Me.cmdTaskClear.Location = New System.Drawing.Point(405, 226)
        Me.cmdTaskClear.Name = PathHelper.AddQueue(21180)
        Me.cmdTaskClear.Size = New System.Drawing.Size(109, 25)
        Me.cmdTaskClear.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTaskClear.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskClear.TabIndex = 29
        Me.cmdTaskClear.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21205)), System.Drawing.Image)
        Me.cmdTaskClear.Values.Text = PathHelper.AddQueue(21256)
        '
        'cmdRenameTask
        '
        Me.cmdRenameTask.Enabled = False
        Me.cmdRenameTask.Location = New System.Drawing.Point(405, 181)
        Me.cmdRenameTask.Name = PathHelper.AddQueue(21277)
        Me.cmdRenameTask.Size = New System.Drawing.Size(109, 25)
        Me.cmdRenameTask.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdRenameTask.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRenameTask.TabIndex = 28
        Me.cmdRenameTask.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21304)), System.Drawing.Image)
        Me.cmdRenameTask.Values.Text = PathHelper.AddQueue(21357)
        '
        'cmdTaskRemove
        '
        Me.cmdTaskRemove.Enabled = False
        Me.cmdTaskRemove.Location = New System.Drawing.Point(405, 150)
        Me.cmdTaskRemove.Name = PathHelper.AddQueue(21370)
        Me.cmdTaskRemove.Size = New System.Drawing.Size(109, 25)
        Me.cmdTaskRemove.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTaskRemove.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskRemove.TabIndex = 27
        Me.cmdTaskRemove.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21397)), System.Drawing.Image)
        Me.cmdTaskRemove.Values.Text = PathHelper.AddQueue(21450)
        '
        'cmdTaskAdd
        '
        Me.cmdTaskAdd.Location = New System.Drawing.Point(405, 119)
        Me.cmdTaskAdd.Name = PathHelper.AddQueue(21463)
        Me.cmdTaskAdd.Size = New System.Drawing.Size(109, 25)
        Me.cmdTaskAdd.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTaskAdd.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskAdd.TabIndex = 26
        Me.cmdTaskAdd.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21484)), System.Drawing.Image)
        Me.cmdTaskAdd.Values.Text = PathHelper.AddQueue(21531)
        '
        'cmdTaskEdit
        '
        Me.cmdTaskEdit.Enabled = False
        Me.cmdTaskEdit.Location = New System.Drawing.Point(405, 88)
        Me.cmdTaskEdit.Name = PathHelper.AddQueue(21538)
        Me.cmdTaskEdit.Size = New System.Drawing.Size(109, 25)
        Me.cmdTaskEdit.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTaskEdit.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdTaskEdit.TabIndex = 25
        Me.cmdTaskEdit.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(21561)), System.Drawing.Image)
        Me.cmdTaskEdit.Values.Text = PathHelper.AddQueue(21610)
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(11, 66)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = PathHelper.AddQueue(21619)
        Me.KryptonLabel12.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel12.TabIndex = 24
        Me.KryptonLabel12.Values.Text = PathHelper.AddQueue(21648)
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel11.Name = PathHelper.AddQueue(21669)
        Me.KryptonLabel11.Size = New System.Drawing.Size(99, 20)
        Me.KryptonLabel11.TabIndex = 23
        Me.KryptonLabel11.Values.Text = PathHelper.AddQueue(21698)
        '
        'cmbProfile
        '
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.DropDownWidth = 234
        Me.cmbProfile.Location = New System.Drawing.Point(15, 32)
        Me.cmbProfile.Name = PathHelper.AddQueue(21733)
        Me.cmbProfile.Size = New System.Drawing.Size(234, 21)
        Me.cmbProfile.TabIndex = 22
        '
        'lvTasklist
        '
        Me.lvTasklist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvTasklist.CheckBoxes = True
        Me.lvTasklist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.lvTasklist.FullRowSelect = True
        Me.lvTasklist.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvTasklist.HideSelection = False
        Me.lvTasklist.Location = New System.Drawing.Point(15, 88)
        Me.lvTasklist.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.lvTasklist.MultiSelect = False
        Me.lvTasklist.Name = PathHelper.AddQueue(21754)
        Me.lvTasklist.Size = New System.Drawing.Size(384, 500)
        Me.lvTasklist.TabIndex = 21
        Me.lvTasklist.UseCompatibleStateImageBehavior = False
        Me.lvTasklist.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 344
        '
        'navMailboxesMain
        '
        Me.navMailboxesMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.navMailboxesMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMailboxesMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMailboxesMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonStandalone
        Me.navMailboxesMain.Location = New System.Drawing.Point(0, 0)
        Me.navMailboxesMain.Name = PathHelper.AddQueue(21775)
        Me.navMailboxesMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMailboxesMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageMailbox})
        Me.navMailboxesMain.SelectedIndex = 0
        Me.navMailboxesMain.Size = New System.Drawing.Size(1070, 635)
        Me.navMailboxesMain.TabIndex = 1
        Me.navMailboxesMain.Text = PathHelper.AddQueue(17630)
        '
        'pageMailbox
        '
        Me.pageMailbox.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageMailbox.Flags = 65535
        Me.pageMailbox.LastVisibleSet = True
        Me.pageMailbox.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageMailbox.Name = PathHelper.AddQueue(21808)
        Me.pageMailbox.Size = New System.Drawing.Size(1066, 604)
        Me.pageMailbox.Text = PathHelper.AddQueue(21831)
        Me.pageMailbox.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.pageMailbox.UniqueName = PathHelper.AddQueue(21842)
        '
        'KryptonManagerMain
        '
        Me.KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1074, 742)
        Me.Controls.Add(Me.navMain)
        Me.Controls.Add(Me.tbMail)
        Me.Controls.Add(Me.StatusMain)
        Me.Controls.Add(Me.mnuMain)
        Me.HelpButton = True
        Me.myHelp.SetHelpKeyword(Me, PathHelper.AddQueue(21907))
        Me.myHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject(PathHelper.AddQueue(21946)), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = PathHelper.AddQueue(21967)
        Me.myHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = PathHelper.AddQueue(21982)
        Me.StatusMain.ResumeLayout(False)
        Me.StatusMain.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tbMail.ResumeLayout(False)
        Me.tbMail.PerformLayout()
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogdirWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatus.ResumeLayout(False)
        Me.navStatus.PerformLayout()
        CType(Me.navStatusMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatusMain.ResumeLayout(False)
        CType(Me.navStatusLogviewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatusLogviewer.ResumeLayout(False)
        Me.navStatusLogviewer.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.navLogviewerPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navLogviewerPage.ResumeLayout(False)
        CType(Me.navStatusStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatusStats.ResumeLayout(False)
        Me.navStatusStats.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.navStatusDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatusDatabase.ResumeLayout(False)
        Me.navStatusDatabase.PerformLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.navPrefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefs.ResumeLayout(False)
        Me.navPrefs.PerformLayout()
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator6.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.navICTV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navICTV.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator4.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        Me.cmHours.ResumeLayout(False)
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.navLog2DB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navLog2DB.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.navMailboxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMailboxes.ResumeLayout(False)
        Me.panelMailboxes.ResumeLayout(False)
        Me.panelMailboxes.PerformLayout()
        CType(Me.cmbProfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMailboxesMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMailboxesMain.ResumeLayout(False)
        CType(Me.pageMailbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
