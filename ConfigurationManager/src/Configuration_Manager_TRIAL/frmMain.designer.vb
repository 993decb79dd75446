Namespace Configuration_Manager_TRIAL
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusMain = New System.Windows.Forms.StatusStrip
        Me.StatusMainLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusRW = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsMailboxAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsMailboxRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsMailboxRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptionsTaskAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsTaskRemove = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsTaskRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptionsService = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpWebUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpCheckNow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAutoCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tbMail = New System.Windows.Forms.ToolStrip
        Me.tbSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tbMailboxAdd = New System.Windows.Forms.ToolStripButton
        Me.tbMailboxRemove = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tbTaskAdd = New System.Windows.Forms.ToolStripButton
        Me.tbTaskRemove = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabMainStatus = New System.Windows.Forms.TabPage
        Me.tabMainOptions = New System.Windows.Forms.TabControl
        Me.tabOptionsLogviewer = New System.Windows.Forms.TabPage
        Me.txtLogviewer = New System.Windows.Forms.TextBox
        Me.chkAutoTail = New System.Windows.Forms.CheckBox
        Me.cmbLogfiles = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbViewLog = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblLogfilename = New System.Windows.Forms.Label
        Me.tabOptionsStatistics = New System.Windows.Forms.TabPage
        Me.chkRefreshStats = New System.Windows.Forms.CheckBox
        Me.cmdClearStats = New System.Windows.Forms.Button
        Me.cmdRefreshStats = New System.Windows.Forms.Button
        Me.lvStats = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tbStatistics = New System.Windows.Forms.ToolStrip
        Me.tbStatRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tbStatClear = New System.Windows.Forms.ToolStripButton
        Me.tabOptionsDatabase = New System.Windows.Forms.TabPage
        Me.chkRefreshLogdb = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdRefreshLogdb = New System.Windows.Forms.Button
        Me.dgLog = New System.Windows.Forms.DataGridView
        Me.ilMain = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdStartStopService = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblProcessed = New System.Windows.Forms.Label
        Me.lblUptime = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblOutlook = New System.Windows.Forms.Label
        Me.lblService = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabMainPreferences = New System.Windows.Forms.TabPage
        Me.gbLogging = New System.Windows.Forms.GroupBox
        Me.chkEnableLogging = New System.Windows.Forms.CheckBox
        Me.cmdBrowseLogdir = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPollingInterval = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLogDirectory = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkVerboseLogging = New System.Windows.Forms.CheckBox
        Me.chkEnableLog2DB = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkVR23 = New System.Windows.Forms.CheckBox
        Me.chkVR22 = New System.Windows.Forms.CheckBox
        Me.chkVR21 = New System.Windows.Forms.CheckBox
        Me.chkVR20 = New System.Windows.Forms.CheckBox
        Me.chkVR19 = New System.Windows.Forms.CheckBox
        Me.chkVR18 = New System.Windows.Forms.CheckBox
        Me.chkVR17 = New System.Windows.Forms.CheckBox
        Me.chkVR16 = New System.Windows.Forms.CheckBox
        Me.chkVR15 = New System.Windows.Forms.CheckBox
        Me.chkVR14 = New System.Windows.Forms.CheckBox
        Me.chkVR13 = New System.Windows.Forms.CheckBox
        Me.chkVR12 = New System.Windows.Forms.CheckBox
        Me.chkVR11 = New System.Windows.Forms.CheckBox
        Me.chkVR10 = New System.Windows.Forms.CheckBox
        Me.chkVR09 = New System.Windows.Forms.CheckBox
        Me.chkVR08 = New System.Windows.Forms.CheckBox
        Me.chkVR07 = New System.Windows.Forms.CheckBox
        Me.chkVR06 = New System.Windows.Forms.CheckBox
        Me.chkVR05 = New System.Windows.Forms.CheckBox
        Me.chkVR04 = New System.Windows.Forms.CheckBox
        Me.chkVR03 = New System.Windows.Forms.CheckBox
        Me.chkVR02 = New System.Windows.Forms.CheckBox
        Me.chkVR01 = New System.Windows.Forms.CheckBox
        Me.chkVR00 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.gbDatabase = New System.Windows.Forms.GroupBox
        Me.lblPurgeDays = New System.Windows.Forms.Label
        Me.txtPurgeDays = New System.Windows.Forms.TextBox
        Me.chkPurgeDB = New System.Windows.Forms.CheckBox
        Me.txtDSNtablename = New System.Windows.Forms.TextBox
        Me.txtDSNdatabase = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDSNpassword = New System.Windows.Forms.TextBox
        Me.txtDSNusername = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbDSN = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tabMainMailboxes = New System.Windows.Forms.TabPage
        Me.panelMailboxes = New System.Windows.Forms.Panel
        Me.cmdRenameTask = New System.Windows.Forms.Button
        Me.cmdTaskDown = New System.Windows.Forms.Button
        Me.cmdTaskUp = New System.Windows.Forms.Button
        Me.cmdTaskClear = New System.Windows.Forms.Button
        Me.cmdTaskRemove = New System.Windows.Forms.Button
        Me.cmdTaskAdd = New System.Windows.Forms.Button
        Me.cmdTaskEdit = New System.Windows.Forms.Button
        Me.lvTasklist = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmbProfile = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tabMailboxes = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.fWatchLogfile = New System.IO.FileSystemWatcher
        Me.ilStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.myHelp = New System.Windows.Forms.HelpProvider
        Me.LogdirWatcher = New System.IO.FileSystemWatcher
        Me.StatusMain.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.tbMail.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabMainStatus.SuspendLayout()
        Me.tabMainOptions.SuspendLayout()
        Me.tabOptionsLogviewer.SuspendLayout()
        Me.tabOptionsStatistics.SuspendLayout()
        Me.tbStatistics.SuspendLayout()
        Me.tabOptionsDatabase.SuspendLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMainPreferences.SuspendLayout()
        Me.gbLogging.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbDatabase.SuspendLayout()
        Me.tabMainMailboxes.SuspendLayout()
        Me.panelMailboxes.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabMailboxes.SuspendLayout()
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogdirWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusMain
        '
        Me.StatusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMainLabel, Me.StatusRW})
        Me.StatusMain.Location = New System.Drawing.Point(0, 565)
        Me.StatusMain.Name = "StatusMain"
        Me.StatusMain.Size = New System.Drawing.Size(705, 26)
        Me.StatusMain.TabIndex = 0
        Me.StatusMain.Text = "StatusStrip1"
        '
        'StatusMainLabel
        '
        Me.StatusMainLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusMainLabel.Name = "StatusMainLabel"
        Me.StatusMainLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.StatusMainLabel.Size = New System.Drawing.Size(658, 21)
        Me.StatusMainLabel.Spring = True
        Me.StatusMainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusRW
        '
        Me.StatusRW.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusRW.Name = "StatusRW"
        Me.StatusRW.Padding = New System.Windows.Forms.Padding(2)
        Me.StatusRW.Size = New System.Drawing.Size(32, 21)
        Me.StatusRW.Text = "RW"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(705, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.ToolStripSeparator1, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(147, 22)
        Me.mnuFileSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Image = CType(resources.GetObject("mnuFileExit.Image"), System.Drawing.Image)
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(147, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionsMailboxAdd, Me.mnuOptionsMailboxRemove, Me.mnuOptionsMailboxRename, Me.ToolStripSeparator3, Me.mnuOptionsTaskAdd, Me.mnuOptionsTaskRemove, Me.mnuOptionsTaskRename, Me.ToolStripSeparator4, Me.mnuOptionsService})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(56, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptionsMailboxAdd
        '
        Me.mnuOptionsMailboxAdd.Image = CType(resources.GetObject("mnuOptionsMailboxAdd.Image"), System.Drawing.Image)
        Me.mnuOptionsMailboxAdd.Name = "mnuOptionsMailboxAdd"
        Me.mnuOptionsMailboxAdd.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsMailboxAdd.Text = "Add Mailbox"
        '
        'mnuOptionsMailboxRemove
        '
        Me.mnuOptionsMailboxRemove.Enabled = False
        Me.mnuOptionsMailboxRemove.Image = CType(resources.GetObject("mnuOptionsMailboxRemove.Image"), System.Drawing.Image)
        Me.mnuOptionsMailboxRemove.Name = "mnuOptionsMailboxRemove"
        Me.mnuOptionsMailboxRemove.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsMailboxRemove.Text = "Remove Mailbox"
        '
        'mnuOptionsMailboxRename
        '
        Me.mnuOptionsMailboxRename.Enabled = False
        Me.mnuOptionsMailboxRename.Image = CType(resources.GetObject("mnuOptionsMailboxRename.Image"), System.Drawing.Image)
        Me.mnuOptionsMailboxRename.Name = "mnuOptionsMailboxRename"
        Me.mnuOptionsMailboxRename.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsMailboxRename.Text = "Rename Mailbox"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(160, 6)
        '
        'mnuOptionsTaskAdd
        '
        Me.mnuOptionsTaskAdd.Enabled = False
        Me.mnuOptionsTaskAdd.Image = CType(resources.GetObject("mnuOptionsTaskAdd.Image"), System.Drawing.Image)
        Me.mnuOptionsTaskAdd.Name = "mnuOptionsTaskAdd"
        Me.mnuOptionsTaskAdd.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsTaskAdd.Text = "Add Task"
        '
        'mnuOptionsTaskRemove
        '
        Me.mnuOptionsTaskRemove.Enabled = False
        Me.mnuOptionsTaskRemove.Image = CType(resources.GetObject("mnuOptionsTaskRemove.Image"), System.Drawing.Image)
        Me.mnuOptionsTaskRemove.Name = "mnuOptionsTaskRemove"
        Me.mnuOptionsTaskRemove.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsTaskRemove.Text = "Remove Task"
        '
        'mnuOptionsTaskRename
        '
        Me.mnuOptionsTaskRename.Enabled = False
        Me.mnuOptionsTaskRename.Image = CType(resources.GetObject("mnuOptionsTaskRename.Image"), System.Drawing.Image)
        Me.mnuOptionsTaskRename.Name = "mnuOptionsTaskRename"
        Me.mnuOptionsTaskRename.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsTaskRename.Text = "Rename Task"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(160, 6)
        '
        'mnuOptionsService
        '
        Me.mnuOptionsService.Image = CType(resources.GetObject("mnuOptionsService.Image"), System.Drawing.Image)
        Me.mnuOptionsService.Name = "mnuOptionsService"
        Me.mnuOptionsService.Size = New System.Drawing.Size(163, 22)
        Me.mnuOptionsService.Text = "Control Service"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpWebUpdate, Me.ToolStripSeparator2, Me.mnuHelpHelp, Me.ToolStripSeparator5, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpWebUpdate
        '
        Me.mnuHelpWebUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpCheckNow, Me.mnuHelpAutoCheck})
        Me.mnuHelpWebUpdate.Image = CType(resources.GetObject("mnuHelpWebUpdate.Image"), System.Drawing.Image)
        Me.mnuHelpWebUpdate.Name = "mnuHelpWebUpdate"
        Me.mnuHelpWebUpdate.Size = New System.Drawing.Size(174, 22)
        Me.mnuHelpWebUpdate.Text = "Web Update"
        '
        'mnuHelpCheckNow
        '
        Me.mnuHelpCheckNow.Image = CType(resources.GetObject("mnuHelpCheckNow.Image"), System.Drawing.Image)
        Me.mnuHelpCheckNow.Name = "mnuHelpCheckNow"
        Me.mnuHelpCheckNow.Size = New System.Drawing.Size(198, 22)
        Me.mnuHelpCheckNow.Text = "Check for Updates Now"
        '
        'mnuHelpAutoCheck
        '
        Me.mnuHelpAutoCheck.Image = CType(resources.GetObject("mnuHelpAutoCheck.Image"), System.Drawing.Image)
        Me.mnuHelpAutoCheck.Name = "mnuHelpAutoCheck"
        Me.mnuHelpAutoCheck.Size = New System.Drawing.Size(198, 22)
        Me.mnuHelpAutoCheck.Text = "AutoCheck for Updates"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Image = CType(resources.GetObject("mnuHelpHelp.Image"), System.Drawing.Image)
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(174, 22)
        Me.mnuHelpHelp.Text = "Help"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(171, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Image = CType(resources.GetObject("mnuHelpAbout.Image"), System.Drawing.Image)
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(174, 22)
        Me.mnuHelpAbout.Text = "About MailDaemon"
        '
        'tbMail
        '
        Me.tbMail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbSave, Me.ToolStripSeparator6, Me.tbMailboxAdd, Me.tbMailboxRemove, Me.ToolStripSeparator7, Me.tbTaskAdd, Me.tbTaskRemove, Me.ToolStripSeparator8})
        Me.tbMail.Location = New System.Drawing.Point(0, 24)
        Me.tbMail.Name = "tbMail"
        Me.tbMail.Size = New System.Drawing.Size(705, 25)
        Me.tbMail.TabIndex = 2
        Me.tbMail.Text = "ToolStrip1"
        '
        'tbSave
        '
        Me.tbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSave.Image = CType(resources.GetObject("tbSave.Image"), System.Drawing.Image)
        Me.tbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Size = New System.Drawing.Size(23, 22)
        Me.tbSave.Text = "Save Configuration"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tbMailboxAdd
        '
        Me.tbMailboxAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbMailboxAdd.Image = CType(resources.GetObject("tbMailboxAdd.Image"), System.Drawing.Image)
        Me.tbMailboxAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbMailboxAdd.Name = "tbMailboxAdd"
        Me.tbMailboxAdd.Size = New System.Drawing.Size(23, 22)
        Me.tbMailboxAdd.Text = "Add Mailbox"
        '
        'tbMailboxRemove
        '
        Me.tbMailboxRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbMailboxRemove.Enabled = False
        Me.tbMailboxRemove.Image = CType(resources.GetObject("tbMailboxRemove.Image"), System.Drawing.Image)
        Me.tbMailboxRemove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbMailboxRemove.Name = "tbMailboxRemove"
        Me.tbMailboxRemove.Size = New System.Drawing.Size(23, 22)
        Me.tbMailboxRemove.Text = "Remove Mailbox"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tbTaskAdd
        '
        Me.tbTaskAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbTaskAdd.Enabled = False
        Me.tbTaskAdd.Image = CType(resources.GetObject("tbTaskAdd.Image"), System.Drawing.Image)
        Me.tbTaskAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTaskAdd.Name = "tbTaskAdd"
        Me.tbTaskAdd.Size = New System.Drawing.Size(23, 22)
        Me.tbTaskAdd.Text = "Add Task"
        '
        'tbTaskRemove
        '
        Me.tbTaskRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbTaskRemove.Enabled = False
        Me.tbTaskRemove.Image = CType(resources.GetObject("tbTaskRemove.Image"), System.Drawing.Image)
        Me.tbTaskRemove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbTaskRemove.Name = "tbTaskRemove"
        Me.tbTaskRemove.Size = New System.Drawing.Size(23, 22)
        Me.tbTaskRemove.Text = "Remove Task"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabMainStatus)
        Me.tabMain.Controls.Add(Me.tabMainPreferences)
        Me.tabMain.Controls.Add(Me.tabMainMailboxes)
        Me.tabMain.HotTrack = True
        Me.tabMain.ImageList = Me.ilMain
        Me.tabMain.ItemSize = New System.Drawing.Size(120, 20)
        Me.tabMain.Location = New System.Drawing.Point(2, 52)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(701, 511)
        Me.tabMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabMain.TabIndex = 3
        '
        'tabMainStatus
        '
        Me.tabMainStatus.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tabMainStatus.Controls.Add(Me.tabMainOptions)
        Me.tabMainStatus.Controls.Add(Me.cmdStartStopService)
        Me.tabMainStatus.Controls.Add(Me.lblTotal)
        Me.tabMainStatus.Controls.Add(Me.lblProcessed)
        Me.tabMainStatus.Controls.Add(Me.lblUptime)
        Me.tabMainStatus.Controls.Add(Me.Label4)
        Me.tabMainStatus.Controls.Add(Me.Label3)
        Me.tabMainStatus.Controls.Add(Me.lblOutlook)
        Me.tabMainStatus.Controls.Add(Me.lblService)
        Me.tabMainStatus.Controls.Add(Me.Label2)
        Me.tabMainStatus.Controls.Add(Me.Label1)
        Me.tabMainStatus.ImageIndex = 5
        Me.tabMainStatus.Location = New System.Drawing.Point(4, 24)
        Me.tabMainStatus.Name = "tabMainStatus"
        Me.tabMainStatus.Padding = New System.Windows.Forms.Padding(5)
        Me.tabMainStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabMainStatus.Size = New System.Drawing.Size(693, 483)
        Me.tabMainStatus.TabIndex = 0
        Me.tabMainStatus.Text = "Status"
        '
        'tabMainOptions
        '
        Me.tabMainOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMainOptions.Controls.Add(Me.tabOptionsLogviewer)
        Me.tabMainOptions.Controls.Add(Me.tabOptionsStatistics)
        Me.tabMainOptions.Controls.Add(Me.tabOptionsDatabase)
        Me.tabMainOptions.HotTrack = True
        Me.tabMainOptions.ImageList = Me.ilMain
        Me.tabMainOptions.ItemSize = New System.Drawing.Size(120, 20)
        Me.tabMainOptions.Location = New System.Drawing.Point(5, 83)
        Me.tabMainOptions.Name = "tabMainOptions"
        Me.tabMainOptions.SelectedIndex = 0
        Me.tabMainOptions.Size = New System.Drawing.Size(683, 396)
        Me.tabMainOptions.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabMainOptions.TabIndex = 37
        '
        'tabOptionsLogviewer
        '
        Me.tabOptionsLogviewer.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptionsLogviewer.Controls.Add(Me.txtLogviewer)
        Me.tabOptionsLogviewer.Controls.Add(Me.chkAutoTail)
        Me.tabOptionsLogviewer.Controls.Add(Me.cmbLogfiles)
        Me.tabOptionsLogviewer.Controls.Add(Me.Label7)
        Me.tabOptionsLogviewer.Controls.Add(Me.Label6)
        Me.tabOptionsLogviewer.Controls.Add(Me.cmbViewLog)
        Me.tabOptionsLogviewer.Controls.Add(Me.Label5)
        Me.tabOptionsLogviewer.Controls.Add(Me.lblLogfilename)
        Me.tabOptionsLogviewer.ImageIndex = 1
        Me.tabOptionsLogviewer.Location = New System.Drawing.Point(4, 24)
        Me.tabOptionsLogviewer.Name = "tabOptionsLogviewer"
        Me.tabOptionsLogviewer.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.tabOptionsLogviewer.Size = New System.Drawing.Size(675, 368)
        Me.tabOptionsLogviewer.TabIndex = 0
        Me.tabOptionsLogviewer.Text = "Log Viewer"
        '
        'txtLogviewer
        '
        Me.txtLogviewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogviewer.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogviewer.HideSelection = False
        Me.txtLogviewer.Location = New System.Drawing.Point(3, 54)
        Me.txtLogviewer.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.txtLogviewer.MaxLength = 1024000
        Me.txtLogviewer.Multiline = True
        Me.txtLogviewer.Name = "txtLogviewer"
        Me.txtLogviewer.ReadOnly = True
        Me.txtLogviewer.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogviewer.Size = New System.Drawing.Size(669, 311)
        Me.txtLogviewer.TabIndex = 9
        Me.txtLogviewer.WordWrap = False
        '
        'chkAutoTail
        '
        Me.chkAutoTail.AutoSize = True
        Me.chkAutoTail.Checked = True
        Me.chkAutoTail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoTail.Location = New System.Drawing.Point(272, 33)
        Me.chkAutoTail.Name = "chkAutoTail"
        Me.chkAutoTail.Size = New System.Drawing.Size(88, 17)
        Me.chkAutoTail.TabIndex = 7
        Me.chkAutoTail.Text = "Auto Refresh"
        Me.chkAutoTail.UseVisualStyleBackColor = True
        '
        'cmbLogfiles
        '
        Me.cmbLogfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogfiles.FormattingEnabled = True
        Me.cmbLogfiles.Location = New System.Drawing.Point(58, 30)
        Me.cmbLogfiles.Name = "cmbLogfiles"
        Me.cmbLogfiles.Size = New System.Drawing.Size(208, 21)
        Me.cmbLogfiles.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Logfiles :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(476, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "kBytes"
        '
        'cmbViewLog
        '
        Me.cmbViewLog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbViewLog.FormattingEnabled = True
        Me.cmbViewLog.Items.AddRange(New Object() {"10", "50", "100", "500", "Max"})
        Me.cmbViewLog.Location = New System.Drawing.Point(420, 30)
        Me.cmbViewLog.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.cmbViewLog.Name = "cmbViewLog"
        Me.cmbViewLog.Size = New System.Drawing.Size(50, 21)
        Me.cmbViewLog.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(366, 34)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "View Last"
        '
        'lblLogfilename
        '
        Me.lblLogfilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLogfilename.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblLogfilename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogfilename.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogfilename.ForeColor = System.Drawing.Color.White
        Me.lblLogfilename.Location = New System.Drawing.Point(3, 3)
        Me.lblLogfilename.Name = "lblLogfilename"
        Me.lblLogfilename.Padding = New System.Windows.Forms.Padding(1)
        Me.lblLogfilename.Size = New System.Drawing.Size(669, 24)
        Me.lblLogfilename.TabIndex = 0
        Me.lblLogfilename.Text = "Logfilename"
        Me.lblLogfilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabOptionsStatistics
        '
        Me.tabOptionsStatistics.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptionsStatistics.Controls.Add(Me.chkRefreshStats)
        Me.tabOptionsStatistics.Controls.Add(Me.cmdClearStats)
        Me.tabOptionsStatistics.Controls.Add(Me.cmdRefreshStats)
        Me.tabOptionsStatistics.Controls.Add(Me.lvStats)
        Me.tabOptionsStatistics.Controls.Add(Me.tbStatistics)
        Me.tabOptionsStatistics.ImageIndex = 4
        Me.tabOptionsStatistics.Location = New System.Drawing.Point(4, 24)
        Me.tabOptionsStatistics.Name = "tabOptionsStatistics"
        Me.tabOptionsStatistics.Size = New System.Drawing.Size(675, 368)
        Me.tabOptionsStatistics.TabIndex = 1
        Me.tabOptionsStatistics.Text = "Statistics"
        '
        'chkRefreshStats
        '
        Me.chkRefreshStats.AutoSize = True
        Me.chkRefreshStats.Checked = True
        Me.chkRefreshStats.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRefreshStats.Location = New System.Drawing.Point(67, 7)
        Me.chkRefreshStats.Name = "chkRefreshStats"
        Me.chkRefreshStats.Size = New System.Drawing.Size(88, 17)
        Me.chkRefreshStats.TabIndex = 7
        Me.chkRefreshStats.Text = "Auto Refresh"
        Me.chkRefreshStats.UseVisualStyleBackColor = True
        '
        'cmdClearStats
        '
        Me.cmdClearStats.Image = CType(resources.GetObject("cmdClearStats.Image"), System.Drawing.Image)
        Me.cmdClearStats.Location = New System.Drawing.Point(35, 3)
        Me.cmdClearStats.Name = "cmdClearStats"
        Me.cmdClearStats.Size = New System.Drawing.Size(26, 23)
        Me.cmdClearStats.TabIndex = 3
        Me.cmdClearStats.UseVisualStyleBackColor = True
        '
        'cmdRefreshStats
        '
        Me.cmdRefreshStats.Image = CType(resources.GetObject("cmdRefreshStats.Image"), System.Drawing.Image)
        Me.cmdRefreshStats.Location = New System.Drawing.Point(3, 3)
        Me.cmdRefreshStats.Name = "cmdRefreshStats"
        Me.cmdRefreshStats.Size = New System.Drawing.Size(26, 23)
        Me.cmdRefreshStats.TabIndex = 2
        Me.cmdRefreshStats.UseVisualStyleBackColor = True
        '
        'lvStats
        '
        Me.lvStats.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvStats.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6})
        Me.lvStats.FullRowSelect = True
        Me.lvStats.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvStats.Location = New System.Drawing.Point(3, 29)
        Me.lvStats.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lvStats.Name = "lvStats"
        Me.lvStats.Size = New System.Drawing.Size(669, 336)
        Me.lvStats.TabIndex = 1
        Me.lvStats.UseCompatibleStateImageBehavior = False
        Me.lvStats.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mailbox"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Task Name"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Processed"
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Errors"
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Total Processed"
        Me.ColumnHeader6.Width = 75
        '
        'tbStatistics
        '
        Me.tbStatistics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbStatRefresh, Me.ToolStripSeparator9, Me.tbStatClear})
        Me.tbStatistics.Location = New System.Drawing.Point(3, 3)
        Me.tbStatistics.Name = "tbStatistics"
        Me.tbStatistics.Size = New System.Drawing.Size(669, 25)
        Me.tbStatistics.TabIndex = 0
        Me.tbStatistics.Visible = False
        '
        'tbStatRefresh
        '
        Me.tbStatRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbStatRefresh.Image = CType(resources.GetObject("tbStatRefresh.Image"), System.Drawing.Image)
        Me.tbStatRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbStatRefresh.Name = "tbStatRefresh"
        Me.tbStatRefresh.Size = New System.Drawing.Size(23, 22)
        Me.tbStatRefresh.Text = "ToolStripButton1"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'tbStatClear
        '
        Me.tbStatClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbStatClear.Image = CType(resources.GetObject("tbStatClear.Image"), System.Drawing.Image)
        Me.tbStatClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbStatClear.Name = "tbStatClear"
        Me.tbStatClear.Size = New System.Drawing.Size(23, 22)
        Me.tbStatClear.Text = "ToolStripButton2"
        '
        'tabOptionsDatabase
        '
        Me.tabOptionsDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.tabOptionsDatabase.Controls.Add(Me.chkRefreshLogdb)
        Me.tabOptionsDatabase.Controls.Add(Me.Button1)
        Me.tabOptionsDatabase.Controls.Add(Me.cmdRefreshLogdb)
        Me.tabOptionsDatabase.Controls.Add(Me.dgLog)
        Me.tabOptionsDatabase.ImageIndex = 0
        Me.tabOptionsDatabase.Location = New System.Drawing.Point(4, 24)
        Me.tabOptionsDatabase.Name = "tabOptionsDatabase"
        Me.tabOptionsDatabase.Size = New System.Drawing.Size(675, 368)
        Me.tabOptionsDatabase.TabIndex = 2
        Me.tabOptionsDatabase.Text = "Database History"
        '
        'chkRefreshLogdb
        '
        Me.chkRefreshLogdb.AutoSize = True
        Me.chkRefreshLogdb.Checked = True
        Me.chkRefreshLogdb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRefreshLogdb.Location = New System.Drawing.Point(67, 7)
        Me.chkRefreshLogdb.Name = "chkRefreshLogdb"
        Me.chkRefreshLogdb.Size = New System.Drawing.Size(88, 17)
        Me.chkRefreshLogdb.TabIndex = 6
        Me.chkRefreshLogdb.Text = "Auto Refresh"
        Me.chkRefreshLogdb.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(35, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdRefreshLogdb
        '
        Me.cmdRefreshLogdb.Image = CType(resources.GetObject("cmdRefreshLogdb.Image"), System.Drawing.Image)
        Me.cmdRefreshLogdb.Location = New System.Drawing.Point(3, 3)
        Me.cmdRefreshLogdb.Name = "cmdRefreshLogdb"
        Me.cmdRefreshLogdb.Size = New System.Drawing.Size(26, 23)
        Me.cmdRefreshLogdb.TabIndex = 4
        Me.cmdRefreshLogdb.UseVisualStyleBackColor = True
        '
        'dgLog
        '
        Me.dgLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLog.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLog.Location = New System.Drawing.Point(3, 29)
        Me.dgLog.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.dgLog.MultiSelect = False
        Me.dgLog.Name = "dgLog"
        Me.dgLog.ReadOnly = True
        Me.dgLog.Size = New System.Drawing.Size(669, 336)
        Me.dgLog.TabIndex = 0
        '
        'ilMain
        '
        Me.ilMain.ImageStream = CType(resources.GetObject("ilMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilMain.Images.SetKeyName(0, "databaseview_16xp.ico")
        Me.ilMain.Images.SetKeyName(1, "docview_16xp.ico")
        Me.ilMain.Images.SetKeyName(2, "mailboxes_xp.ico")
        Me.ilMain.Images.SetKeyName(3, "prefs_16xp.ico")
        Me.ilMain.Images.SetKeyName(4, "stats.ico")
        Me.ilMain.Images.SetKeyName(5, "view_16xp.ico")
        Me.ilMain.Images.SetKeyName(6, "refresh_16_xp.ico")
        Me.ilMain.Images.SetKeyName(7, "stopped_16xp.ico")
        Me.ilMain.Images.SetKeyName(8, "mailbox_xp.ico")
        Me.ilMain.Images.SetKeyName(9, "mailbox_full.ico")
        '
        'cmdStartStopService
        '
        Me.cmdStartStopService.Image = CType(resources.GetObject("cmdStartStopService.Image"), System.Drawing.Image)
        Me.cmdStartStopService.Location = New System.Drawing.Point(9, 16)
        Me.cmdStartStopService.Name = "cmdStartStopService"
        Me.cmdStartStopService.Size = New System.Drawing.Size(73, 52)
        Me.cmdStartStopService.TabIndex = 36
        Me.cmdStartStopService.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblTotal.Location = New System.Drawing.Point(621, 54)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(15, 15)
        Me.lblTotal.TabIndex = 35
        Me.lblTotal.Text = "0"
        Me.lblTotal.Visible = False
        '
        'lblProcessed
        '
        Me.lblProcessed.AutoSize = True
        Me.lblProcessed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessed.Location = New System.Drawing.Point(556, 54)
        Me.lblProcessed.Name = "lblProcessed"
        Me.lblProcessed.Size = New System.Drawing.Size(15, 15)
        Me.lblProcessed.TabIndex = 34
        Me.lblProcessed.Text = "0"
        Me.lblProcessed.Visible = False
        '
        'lblUptime
        '
        Me.lblUptime.AutoSize = True
        Me.lblUptime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUptime.Location = New System.Drawing.Point(556, 16)
        Me.lblUptime.Name = "lblUptime"
        Me.lblUptime.Size = New System.Drawing.Size(15, 15)
        Me.lblUptime.TabIndex = 33
        Me.lblUptime.Text = "0"
        Me.lblUptime.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(415, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 15)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Processed Messages :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(493, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Uptime :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.Visible = False
        '
        'lblOutlook
        '
        Me.lblOutlook.BackColor = System.Drawing.Color.LightGray
        Me.lblOutlook.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutlook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutlook.ForeColor = System.Drawing.Color.White
        Me.lblOutlook.Location = New System.Drawing.Point(264, 45)
        Me.lblOutlook.Name = "lblOutlook"
        Me.lblOutlook.Size = New System.Drawing.Size(140, 30)
        Me.lblOutlook.TabIndex = 30
        Me.lblOutlook.Text = "Status"
        Me.lblOutlook.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblService
        '
        Me.lblService.BackColor = System.Drawing.Color.LightGray
        Me.lblService.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblService.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblService.ForeColor = System.Drawing.Color.White
        Me.lblService.Location = New System.Drawing.Point(264, 8)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(140, 30)
        Me.lblService.TabIndex = 29
        Me.lblService.Text = "Status"
        Me.lblService.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(132, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Microsoft Outlook is :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(90, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 15)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "The MailDaemon service is :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabMainPreferences
        '
        Me.tabMainPreferences.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tabMainPreferences.Controls.Add(Me.gbLogging)
        Me.tabMainPreferences.Controls.Add(Me.chkEnableLog2DB)
        Me.tabMainPreferences.Controls.Add(Me.GroupBox4)
        Me.tabMainPreferences.Controls.Add(Me.GroupBox3)
        Me.tabMainPreferences.Controls.Add(Me.gbDatabase)
        Me.tabMainPreferences.ImageIndex = 3
        Me.tabMainPreferences.Location = New System.Drawing.Point(4, 24)
        Me.tabMainPreferences.Name = "tabMainPreferences"
        Me.tabMainPreferences.Padding = New System.Windows.Forms.Padding(10)
        Me.tabMainPreferences.Size = New System.Drawing.Size(693, 483)
        Me.tabMainPreferences.TabIndex = 1
        Me.tabMainPreferences.Text = "Preferences"
        '
        'gbLogging
        '
        Me.gbLogging.Controls.Add(Me.chkEnableLogging)
        Me.gbLogging.Controls.Add(Me.cmdBrowseLogdir)
        Me.gbLogging.Controls.Add(Me.Label10)
        Me.gbLogging.Controls.Add(Me.txtPollingInterval)
        Me.gbLogging.Controls.Add(Me.Label9)
        Me.gbLogging.Controls.Add(Me.txtLogDirectory)
        Me.gbLogging.Controls.Add(Me.Label8)
        Me.gbLogging.Controls.Add(Me.chkVerboseLogging)
        Me.gbLogging.Location = New System.Drawing.Point(13, 13)
        Me.gbLogging.Margin = New System.Windows.Forms.Padding(5)
        Me.gbLogging.Name = "gbLogging"
        Me.gbLogging.Padding = New System.Windows.Forms.Padding(10)
        Me.gbLogging.Size = New System.Drawing.Size(439, 104)
        Me.gbLogging.TabIndex = 0
        Me.gbLogging.TabStop = False
        Me.gbLogging.Text = "Logging"
        '
        'chkEnableLogging
        '
        Me.chkEnableLogging.AutoSize = True
        Me.chkEnableLogging.Location = New System.Drawing.Point(13, 26)
        Me.chkEnableLogging.Name = "chkEnableLogging"
        Me.chkEnableLogging.Size = New System.Drawing.Size(100, 17)
        Me.chkEnableLogging.TabIndex = 4
        Me.chkEnableLogging.Text = "Enable Logging"
        Me.chkEnableLogging.UseVisualStyleBackColor = True
        '
        'cmdBrowseLogdir
        '
        Me.cmdBrowseLogdir.Location = New System.Drawing.Point(402, 71)
        Me.cmdBrowseLogdir.Name = "cmdBrowseLogdir"
        Me.cmdBrowseLogdir.Size = New System.Drawing.Size(26, 20)
        Me.cmdBrowseLogdir.TabIndex = 7
        Me.cmdBrowseLogdir.Text = "..."
        Me.cmdBrowseLogdir.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(399, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "sec."
        '
        'txtPollingInterval
        '
        Me.txtPollingInterval.Location = New System.Drawing.Point(348, 24)
        Me.txtPollingInterval.Name = "txtPollingInterval"
        Me.txtPollingInterval.Size = New System.Drawing.Size(45, 20)
        Me.txtPollingInterval.TabIndex = 5
        Me.txtPollingInterval.Text = "300"
        Me.txtPollingInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(260, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Polling Interval :"
        '
        'txtLogDirectory
        '
        Me.txtLogDirectory.Location = New System.Drawing.Point(13, 71)
        Me.txtLogDirectory.Name = "txtLogDirectory"
        Me.txtLogDirectory.Size = New System.Drawing.Size(380, 20)
        Me.txtLogDirectory.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Log Directory :"
        '
        'chkVerboseLogging
        '
        Me.chkVerboseLogging.AutoSize = True
        Me.chkVerboseLogging.Location = New System.Drawing.Point(119, 26)
        Me.chkVerboseLogging.Name = "chkVerboseLogging"
        Me.chkVerboseLogging.Size = New System.Drawing.Size(106, 17)
        Me.chkVerboseLogging.TabIndex = 1
        Me.chkVerboseLogging.Text = "Verbose Logging"
        Me.chkVerboseLogging.UseVisualStyleBackColor = True
        '
        'chkEnableLog2DB
        '
        Me.chkEnableLog2DB.AutoSize = True
        Me.chkEnableLog2DB.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chkEnableLog2DB.Location = New System.Drawing.Point(32, 127)
        Me.chkEnableLog2DB.Name = "chkEnableLog2DB"
        Me.chkEnableLog2DB.Size = New System.Drawing.Size(105, 17)
        Me.chkEnableLog2DB.TabIndex = 4
        Me.chkEnableLog2DB.Text = "Log to Database"
        Me.chkEnableLog2DB.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkVR23)
        Me.GroupBox4.Controls.Add(Me.chkVR22)
        Me.GroupBox4.Controls.Add(Me.chkVR21)
        Me.GroupBox4.Controls.Add(Me.chkVR20)
        Me.GroupBox4.Controls.Add(Me.chkVR19)
        Me.GroupBox4.Controls.Add(Me.chkVR18)
        Me.GroupBox4.Controls.Add(Me.chkVR17)
        Me.GroupBox4.Controls.Add(Me.chkVR16)
        Me.GroupBox4.Controls.Add(Me.chkVR15)
        Me.GroupBox4.Controls.Add(Me.chkVR14)
        Me.GroupBox4.Controls.Add(Me.chkVR13)
        Me.GroupBox4.Controls.Add(Me.chkVR12)
        Me.GroupBox4.Controls.Add(Me.chkVR11)
        Me.GroupBox4.Controls.Add(Me.chkVR10)
        Me.GroupBox4.Controls.Add(Me.chkVR09)
        Me.GroupBox4.Controls.Add(Me.chkVR08)
        Me.GroupBox4.Controls.Add(Me.chkVR07)
        Me.GroupBox4.Controls.Add(Me.chkVR06)
        Me.GroupBox4.Controls.Add(Me.chkVR05)
        Me.GroupBox4.Controls.Add(Me.chkVR04)
        Me.GroupBox4.Controls.Add(Me.chkVR03)
        Me.GroupBox4.Controls.Add(Me.chkVR02)
        Me.GroupBox4.Controls.Add(Me.chkVR01)
        Me.GroupBox4.Controls.Add(Me.chkVR00)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 371)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox4.Size = New System.Drawing.Size(438, 99)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Valid RunHours"
        '
        'chkVR23
        '
        Me.chkVR23.AutoSize = True
        Me.chkVR23.Checked = True
        Me.chkVR23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR23.Location = New System.Drawing.Point(321, 72)
        Me.chkVR23.Name = "chkVR23"
        Me.chkVR23.Size = New System.Drawing.Size(38, 17)
        Me.chkVR23.TabIndex = 24
        Me.chkVR23.Text = "23"
        Me.chkVR23.UseVisualStyleBackColor = True
        '
        'chkVR22
        '
        Me.chkVR22.AutoSize = True
        Me.chkVR22.Checked = True
        Me.chkVR22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR22.Location = New System.Drawing.Point(321, 49)
        Me.chkVR22.Name = "chkVR22"
        Me.chkVR22.Size = New System.Drawing.Size(38, 17)
        Me.chkVR22.TabIndex = 23
        Me.chkVR22.Text = "22"
        Me.chkVR22.UseVisualStyleBackColor = True
        '
        'chkVR21
        '
        Me.chkVR21.AutoSize = True
        Me.chkVR21.Checked = True
        Me.chkVR21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR21.Location = New System.Drawing.Point(321, 26)
        Me.chkVR21.Name = "chkVR21"
        Me.chkVR21.Size = New System.Drawing.Size(38, 17)
        Me.chkVR21.TabIndex = 22
        Me.chkVR21.Text = "21"
        Me.chkVR21.UseVisualStyleBackColor = True
        '
        'chkVR20
        '
        Me.chkVR20.AutoSize = True
        Me.chkVR20.Checked = True
        Me.chkVR20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR20.Location = New System.Drawing.Point(277, 72)
        Me.chkVR20.Name = "chkVR20"
        Me.chkVR20.Size = New System.Drawing.Size(38, 17)
        Me.chkVR20.TabIndex = 21
        Me.chkVR20.Text = "20"
        Me.chkVR20.UseVisualStyleBackColor = True
        '
        'chkVR19
        '
        Me.chkVR19.AutoSize = True
        Me.chkVR19.Checked = True
        Me.chkVR19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR19.Location = New System.Drawing.Point(277, 49)
        Me.chkVR19.Name = "chkVR19"
        Me.chkVR19.Size = New System.Drawing.Size(38, 17)
        Me.chkVR19.TabIndex = 20
        Me.chkVR19.Text = "19"
        Me.chkVR19.UseVisualStyleBackColor = True
        '
        'chkVR18
        '
        Me.chkVR18.AutoSize = True
        Me.chkVR18.Checked = True
        Me.chkVR18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR18.Location = New System.Drawing.Point(277, 26)
        Me.chkVR18.Name = "chkVR18"
        Me.chkVR18.Size = New System.Drawing.Size(38, 17)
        Me.chkVR18.TabIndex = 19
        Me.chkVR18.Text = "18"
        Me.chkVR18.UseVisualStyleBackColor = True
        '
        'chkVR17
        '
        Me.chkVR17.AutoSize = True
        Me.chkVR17.Checked = True
        Me.chkVR17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR17.Location = New System.Drawing.Point(233, 72)
        Me.chkVR17.Name = "chkVR17"
        Me.chkVR17.Size = New System.Drawing.Size(38, 17)
        Me.chkVR17.TabIndex = 18
        Me.chkVR17.Text = "17"
        Me.chkVR17.UseVisualStyleBackColor = True
        '
        'chkVR16
        '
        Me.chkVR16.AutoSize = True
        Me.chkVR16.Checked = True
        Me.chkVR16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR16.Location = New System.Drawing.Point(233, 49)
        Me.chkVR16.Name = "chkVR16"
        Me.chkVR16.Size = New System.Drawing.Size(38, 17)
        Me.chkVR16.TabIndex = 17
        Me.chkVR16.Text = "16"
        Me.chkVR16.UseVisualStyleBackColor = True
        '
        'chkVR15
        '
        Me.chkVR15.AutoSize = True
        Me.chkVR15.Checked = True
        Me.chkVR15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR15.Location = New System.Drawing.Point(233, 26)
        Me.chkVR15.Name = "chkVR15"
        Me.chkVR15.Size = New System.Drawing.Size(38, 17)
        Me.chkVR15.TabIndex = 16
        Me.chkVR15.Text = "15"
        Me.chkVR15.UseVisualStyleBackColor = True
        '
        'chkVR14
        '
        Me.chkVR14.AutoSize = True
        Me.chkVR14.Checked = True
        Me.chkVR14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR14.Location = New System.Drawing.Point(189, 72)
        Me.chkVR14.Name = "chkVR14"
        Me.chkVR14.Size = New System.Drawing.Size(38, 17)
        Me.chkVR14.TabIndex = 15
        Me.chkVR14.Text = "14"
        Me.chkVR14.UseVisualStyleBackColor = True
        '
        'chkVR13
        '
        Me.chkVR13.AutoSize = True
        Me.chkVR13.Checked = True
        Me.chkVR13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR13.Location = New System.Drawing.Point(189, 49)
        Me.chkVR13.Name = "chkVR13"
        Me.chkVR13.Size = New System.Drawing.Size(38, 17)
        Me.chkVR13.TabIndex = 14
        Me.chkVR13.Text = "13"
        Me.chkVR13.UseVisualStyleBackColor = True
        '
        'chkVR12
        '
        Me.chkVR12.AutoSize = True
        Me.chkVR12.Checked = True
        Me.chkVR12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR12.Location = New System.Drawing.Point(189, 26)
        Me.chkVR12.Name = "chkVR12"
        Me.chkVR12.Size = New System.Drawing.Size(38, 17)
        Me.chkVR12.TabIndex = 13
        Me.chkVR12.Text = "12"
        Me.chkVR12.UseVisualStyleBackColor = True
        '
        'chkVR11
        '
        Me.chkVR11.AutoSize = True
        Me.chkVR11.Checked = True
        Me.chkVR11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR11.Location = New System.Drawing.Point(145, 72)
        Me.chkVR11.Name = "chkVR11"
        Me.chkVR11.Size = New System.Drawing.Size(38, 17)
        Me.chkVR11.TabIndex = 12
        Me.chkVR11.Text = "11"
        Me.chkVR11.UseVisualStyleBackColor = True
        '
        'chkVR10
        '
        Me.chkVR10.AutoSize = True
        Me.chkVR10.Checked = True
        Me.chkVR10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR10.Location = New System.Drawing.Point(145, 49)
        Me.chkVR10.Name = "chkVR10"
        Me.chkVR10.Size = New System.Drawing.Size(38, 17)
        Me.chkVR10.TabIndex = 11
        Me.chkVR10.Text = "10"
        Me.chkVR10.UseVisualStyleBackColor = True
        '
        'chkVR09
        '
        Me.chkVR09.AutoSize = True
        Me.chkVR09.Checked = True
        Me.chkVR09.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR09.Location = New System.Drawing.Point(145, 26)
        Me.chkVR09.Name = "chkVR09"
        Me.chkVR09.Size = New System.Drawing.Size(38, 17)
        Me.chkVR09.TabIndex = 10
        Me.chkVR09.Text = "09"
        Me.chkVR09.UseVisualStyleBackColor = True
        '
        'chkVR08
        '
        Me.chkVR08.AutoSize = True
        Me.chkVR08.Checked = True
        Me.chkVR08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR08.Location = New System.Drawing.Point(101, 72)
        Me.chkVR08.Name = "chkVR08"
        Me.chkVR08.Size = New System.Drawing.Size(38, 17)
        Me.chkVR08.TabIndex = 9
        Me.chkVR08.Text = "08"
        Me.chkVR08.UseVisualStyleBackColor = True
        '
        'chkVR07
        '
        Me.chkVR07.AutoSize = True
        Me.chkVR07.Checked = True
        Me.chkVR07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR07.Location = New System.Drawing.Point(101, 49)
        Me.chkVR07.Name = "chkVR07"
        Me.chkVR07.Size = New System.Drawing.Size(38, 17)
        Me.chkVR07.TabIndex = 8
        Me.chkVR07.Text = "07"
        Me.chkVR07.UseVisualStyleBackColor = True
        '
        'chkVR06
        '
        Me.chkVR06.AutoSize = True
        Me.chkVR06.Checked = True
        Me.chkVR06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR06.Location = New System.Drawing.Point(101, 26)
        Me.chkVR06.Name = "chkVR06"
        Me.chkVR06.Size = New System.Drawing.Size(38, 17)
        Me.chkVR06.TabIndex = 7
        Me.chkVR06.Text = "06"
        Me.chkVR06.UseVisualStyleBackColor = True
        '
        'chkVR05
        '
        Me.chkVR05.AutoSize = True
        Me.chkVR05.Checked = True
        Me.chkVR05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR05.Location = New System.Drawing.Point(57, 72)
        Me.chkVR05.Name = "chkVR05"
        Me.chkVR05.Size = New System.Drawing.Size(38, 17)
        Me.chkVR05.TabIndex = 6
        Me.chkVR05.Text = "05"
        Me.chkVR05.UseVisualStyleBackColor = True
        '
        'chkVR04
        '
        Me.chkVR04.AutoSize = True
        Me.chkVR04.Checked = True
        Me.chkVR04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR04.Location = New System.Drawing.Point(57, 49)
        Me.chkVR04.Name = "chkVR04"
        Me.chkVR04.Size = New System.Drawing.Size(38, 17)
        Me.chkVR04.TabIndex = 5
        Me.chkVR04.Text = "04"
        Me.chkVR04.UseVisualStyleBackColor = True
        '
        'chkVR03
        '
        Me.chkVR03.AutoSize = True
        Me.chkVR03.Checked = True
        Me.chkVR03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR03.Location = New System.Drawing.Point(57, 26)
        Me.chkVR03.Name = "chkVR03"
        Me.chkVR03.Size = New System.Drawing.Size(38, 17)
        Me.chkVR03.TabIndex = 4
        Me.chkVR03.Text = "03"
        Me.chkVR03.UseVisualStyleBackColor = True
        '
        'chkVR02
        '
        Me.chkVR02.AutoSize = True
        Me.chkVR02.Checked = True
        Me.chkVR02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR02.Location = New System.Drawing.Point(13, 72)
        Me.chkVR02.Name = "chkVR02"
        Me.chkVR02.Size = New System.Drawing.Size(38, 17)
        Me.chkVR02.TabIndex = 3
        Me.chkVR02.Text = "02"
        Me.chkVR02.UseVisualStyleBackColor = True
        '
        'chkVR01
        '
        Me.chkVR01.AutoSize = True
        Me.chkVR01.Checked = True
        Me.chkVR01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR01.Location = New System.Drawing.Point(13, 49)
        Me.chkVR01.Name = "chkVR01"
        Me.chkVR01.Size = New System.Drawing.Size(38, 17)
        Me.chkVR01.TabIndex = 2
        Me.chkVR01.Text = "01"
        Me.chkVR01.UseVisualStyleBackColor = True
        '
        'chkVR00
        '
        Me.chkVR00.AutoSize = True
        Me.chkVR00.Checked = True
        Me.chkVR00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR00.Location = New System.Drawing.Point(13, 26)
        Me.chkVR00.Name = "chkVR00"
        Me.chkVR00.Size = New System.Drawing.Size(38, 17)
        Me.chkVR00.TabIndex = 1
        Me.chkVR00.Text = "00"
        Me.chkVR00.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSunday)
        Me.GroupBox3.Controls.Add(Me.chkSaturday)
        Me.GroupBox3.Controls.Add(Me.chkFriday)
        Me.GroupBox3.Controls.Add(Me.chkThursday)
        Me.GroupBox3.Controls.Add(Me.chkWednesday)
        Me.GroupBox3.Controls.Add(Me.chkTuesday)
        Me.GroupBox3.Controls.Add(Me.chkMonday)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 282)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox3.Size = New System.Drawing.Size(438, 79)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Valid RunDays"
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.Location = New System.Drawing.Point(258, 26)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(62, 17)
        Me.chkSunday.TabIndex = 6
        Me.chkSunday.Text = "Sunday"
        Me.chkSunday.UseVisualStyleBackColor = True
        '
        'chkSaturday
        '
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.Location = New System.Drawing.Point(185, 49)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(68, 17)
        Me.chkSaturday.TabIndex = 5
        Me.chkSaturday.Text = "Saturday"
        Me.chkSaturday.UseVisualStyleBackColor = True
        '
        'chkFriday
        '
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.Location = New System.Drawing.Point(185, 26)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(54, 17)
        Me.chkFriday.TabIndex = 4
        Me.chkFriday.Text = "Friday"
        Me.chkFriday.UseVisualStyleBackColor = True
        '
        'chkThursday
        '
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.Location = New System.Drawing.Point(96, 49)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(70, 17)
        Me.chkThursday.TabIndex = 3
        Me.chkThursday.Text = "Thursday"
        Me.chkThursday.UseVisualStyleBackColor = True
        '
        'chkWednesday
        '
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.Location = New System.Drawing.Point(96, 26)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(83, 17)
        Me.chkWednesday.TabIndex = 2
        Me.chkWednesday.Text = "Wednesday"
        Me.chkWednesday.UseVisualStyleBackColor = True
        '
        'chkTuesday
        '
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.Location = New System.Drawing.Point(13, 49)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(67, 17)
        Me.chkTuesday.TabIndex = 1
        Me.chkTuesday.Text = "Tuesday"
        Me.chkTuesday.UseVisualStyleBackColor = True
        '
        'chkMonday
        '
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.Location = New System.Drawing.Point(13, 26)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(64, 17)
        Me.chkMonday.TabIndex = 0
        Me.chkMonday.Text = "Monday"
        Me.chkMonday.UseVisualStyleBackColor = True
        '
        'gbDatabase
        '
        Me.gbDatabase.Controls.Add(Me.lblPurgeDays)
        Me.gbDatabase.Controls.Add(Me.txtPurgeDays)
        Me.gbDatabase.Controls.Add(Me.chkPurgeDB)
        Me.gbDatabase.Controls.Add(Me.txtDSNtablename)
        Me.gbDatabase.Controls.Add(Me.txtDSNdatabase)
        Me.gbDatabase.Controls.Add(Me.Label14)
        Me.gbDatabase.Controls.Add(Me.Label15)
        Me.gbDatabase.Controls.Add(Me.txtDSNpassword)
        Me.gbDatabase.Controls.Add(Me.txtDSNusername)
        Me.gbDatabase.Controls.Add(Me.Label13)
        Me.gbDatabase.Controls.Add(Me.Label12)
        Me.gbDatabase.Controls.Add(Me.cmbDSN)
        Me.gbDatabase.Controls.Add(Me.Label11)
        Me.gbDatabase.Enabled = False
        Me.gbDatabase.Location = New System.Drawing.Point(13, 127)
        Me.gbDatabase.Margin = New System.Windows.Forms.Padding(5)
        Me.gbDatabase.Name = "gbDatabase"
        Me.gbDatabase.Padding = New System.Windows.Forms.Padding(10, 15, 10, 10)
        Me.gbDatabase.Size = New System.Drawing.Size(438, 145)
        Me.gbDatabase.TabIndex = 1
        Me.gbDatabase.TabStop = False
        '
        'lblPurgeDays
        '
        Me.lblPurgeDays.AutoSize = True
        Me.lblPurgeDays.Enabled = False
        Me.lblPurgeDays.Location = New System.Drawing.Point(217, 115)
        Me.lblPurgeDays.Name = "lblPurgeDays"
        Me.lblPurgeDays.Size = New System.Drawing.Size(35, 13)
        Me.lblPurgeDays.TabIndex = 13
        Me.lblPurgeDays.Text = "day(s)"
        '
        'txtPurgeDays
        '
        Me.txtPurgeDays.Enabled = False
        Me.txtPurgeDays.Location = New System.Drawing.Point(176, 112)
        Me.txtPurgeDays.Name = "txtPurgeDays"
        Me.txtPurgeDays.Size = New System.Drawing.Size(35, 20)
        Me.txtPurgeDays.TabIndex = 12
        Me.txtPurgeDays.Text = "30"
        Me.txtPurgeDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPurgeDB
        '
        Me.chkPurgeDB.AutoSize = True
        Me.chkPurgeDB.Location = New System.Drawing.Point(28, 114)
        Me.chkPurgeDB.Name = "chkPurgeDB"
        Me.chkPurgeDB.Size = New System.Drawing.Size(142, 17)
        Me.chkPurgeDB.TabIndex = 11
        Me.chkPurgeDB.Text = "Purge records older then"
        Me.chkPurgeDB.UseVisualStyleBackColor = True
        '
        'txtDSNtablename
        '
        Me.txtDSNtablename.Location = New System.Drawing.Point(311, 50)
        Me.txtDSNtablename.Name = "txtDSNtablename"
        Me.txtDSNtablename.Size = New System.Drawing.Size(114, 20)
        Me.txtDSNtablename.TabIndex = 9
        '
        'txtDSNdatabase
        '
        Me.txtDSNdatabase.Location = New System.Drawing.Point(311, 23)
        Me.txtDSNdatabase.Name = "txtDSNdatabase"
        Me.txtDSNdatabase.Size = New System.Drawing.Size(114, 20)
        Me.txtDSNdatabase.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(239, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Tablename :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(246, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Database :"
        '
        'txtDSNpassword
        '
        Me.txtDSNpassword.Location = New System.Drawing.Point(81, 76)
        Me.txtDSNpassword.Name = "txtDSNpassword"
        Me.txtDSNpassword.Size = New System.Drawing.Size(148, 20)
        Me.txtDSNpassword.TabIndex = 5
        '
        'txtDSNusername
        '
        Me.txtDSNusername.Location = New System.Drawing.Point(81, 50)
        Me.txtDSNusername.Name = "txtDSNusername"
        Me.txtDSNusername.Size = New System.Drawing.Size(148, 20)
        Me.txtDSNusername.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Password :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Username :"
        '
        'cmbDSN
        '
        Me.cmbDSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSN.FormattingEnabled = True
        Me.cmbDSN.Location = New System.Drawing.Point(81, 23)
        Me.cmbDSN.Name = "cmbDSN"
        Me.cmbDSN.Size = New System.Drawing.Size(148, 21)
        Me.cmbDSN.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(39, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "DSN :"
        '
        'tabMainMailboxes
        '
        Me.tabMainMailboxes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tabMainMailboxes.Controls.Add(Me.panelMailboxes)
        Me.tabMainMailboxes.Controls.Add(Me.tabMailboxes)
        Me.tabMainMailboxes.ImageIndex = 2
        Me.tabMainMailboxes.Location = New System.Drawing.Point(4, 24)
        Me.tabMainMailboxes.Name = "tabMainMailboxes"
        Me.tabMainMailboxes.Padding = New System.Windows.Forms.Padding(5)
        Me.tabMainMailboxes.Size = New System.Drawing.Size(693, 483)
        Me.tabMainMailboxes.TabIndex = 2
        Me.tabMainMailboxes.Text = "Mailboxes"
        '
        'panelMailboxes
        '
        Me.panelMailboxes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelMailboxes.BackColor = System.Drawing.SystemColors.Control
        Me.panelMailboxes.Controls.Add(Me.cmdRenameTask)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskDown)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskUp)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskClear)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskRemove)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskAdd)
        Me.panelMailboxes.Controls.Add(Me.cmdTaskEdit)
        Me.panelMailboxes.Controls.Add(Me.lvTasklist)
        Me.panelMailboxes.Controls.Add(Me.Label18)
        Me.panelMailboxes.Controls.Add(Me.GroupBox5)
        Me.panelMailboxes.Location = New System.Drawing.Point(15, 36)
        Me.panelMailboxes.Name = "panelMailboxes"
        Me.panelMailboxes.Padding = New System.Windows.Forms.Padding(5)
        Me.panelMailboxes.Size = New System.Drawing.Size(664, 434)
        Me.panelMailboxes.TabIndex = 6
        '
        'cmdRenameTask
        '
        Me.cmdRenameTask.Image = CType(resources.GetObject("cmdRenameTask.Image"), System.Drawing.Image)
        Me.cmdRenameTask.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRenameTask.Location = New System.Drawing.Point(362, 214)
        Me.cmdRenameTask.Name = "cmdRenameTask"
        Me.cmdRenameTask.Size = New System.Drawing.Size(92, 27)
        Me.cmdRenameTask.TabIndex = 27
        Me.cmdRenameTask.Text = "Rename"
        Me.cmdRenameTask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRenameTask.UseVisualStyleBackColor = True
        '
        'cmdTaskDown
        '
        Me.cmdTaskDown.Enabled = False
        Me.cmdTaskDown.Image = CType(resources.GetObject("cmdTaskDown.Image"), System.Drawing.Image)
        Me.cmdTaskDown.Location = New System.Drawing.Point(362, 339)
        Me.cmdTaskDown.Name = "cmdTaskDown"
        Me.cmdTaskDown.Size = New System.Drawing.Size(32, 29)
        Me.cmdTaskDown.TabIndex = 26
        Me.cmdTaskDown.UseVisualStyleBackColor = True
        '
        'cmdTaskUp
        '
        Me.cmdTaskUp.Enabled = False
        Me.cmdTaskUp.Image = CType(resources.GetObject("cmdTaskUp.Image"), System.Drawing.Image)
        Me.cmdTaskUp.Location = New System.Drawing.Point(362, 306)
        Me.cmdTaskUp.Name = "cmdTaskUp"
        Me.cmdTaskUp.Size = New System.Drawing.Size(32, 27)
        Me.cmdTaskUp.TabIndex = 25
        Me.cmdTaskUp.UseVisualStyleBackColor = True
        '
        'cmdTaskClear
        '
        Me.cmdTaskClear.Image = CType(resources.GetObject("cmdTaskClear.Image"), System.Drawing.Image)
        Me.cmdTaskClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTaskClear.Location = New System.Drawing.Point(362, 273)
        Me.cmdTaskClear.Name = "cmdTaskClear"
        Me.cmdTaskClear.Size = New System.Drawing.Size(92, 27)
        Me.cmdTaskClear.TabIndex = 24
        Me.cmdTaskClear.Text = "Remove All"
        Me.cmdTaskClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTaskClear.UseVisualStyleBackColor = True
        '
        'cmdTaskRemove
        '
        Me.cmdTaskRemove.Enabled = False
        Me.cmdTaskRemove.Image = CType(resources.GetObject("cmdTaskRemove.Image"), System.Drawing.Image)
        Me.cmdTaskRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTaskRemove.Location = New System.Drawing.Point(362, 181)
        Me.cmdTaskRemove.Name = "cmdTaskRemove"
        Me.cmdTaskRemove.Size = New System.Drawing.Size(92, 27)
        Me.cmdTaskRemove.TabIndex = 23
        Me.cmdTaskRemove.Text = "Remove"
        Me.cmdTaskRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTaskRemove.UseVisualStyleBackColor = True
        '
        'cmdTaskAdd
        '
        Me.cmdTaskAdd.Image = CType(resources.GetObject("cmdTaskAdd.Image"), System.Drawing.Image)
        Me.cmdTaskAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTaskAdd.Location = New System.Drawing.Point(362, 148)
        Me.cmdTaskAdd.Name = "cmdTaskAdd"
        Me.cmdTaskAdd.Size = New System.Drawing.Size(92, 27)
        Me.cmdTaskAdd.TabIndex = 22
        Me.cmdTaskAdd.Text = "Add"
        Me.cmdTaskAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTaskAdd.UseVisualStyleBackColor = True
        '
        'cmdTaskEdit
        '
        Me.cmdTaskEdit.Image = CType(resources.GetObject("cmdTaskEdit.Image"), System.Drawing.Image)
        Me.cmdTaskEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTaskEdit.Location = New System.Drawing.Point(362, 115)
        Me.cmdTaskEdit.Name = "cmdTaskEdit"
        Me.cmdTaskEdit.Size = New System.Drawing.Size(92, 27)
        Me.cmdTaskEdit.TabIndex = 21
        Me.cmdTaskEdit.Text = "Edit"
        Me.cmdTaskEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTaskEdit.UseVisualStyleBackColor = True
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
        Me.lvTasklist.Location = New System.Drawing.Point(8, 115)
        Me.lvTasklist.MultiSelect = False
        Me.lvTasklist.Name = "lvTasklist"
        Me.lvTasklist.Size = New System.Drawing.Size(348, 311)
        Me.lvTasklist.TabIndex = 20
        Me.lvTasklist.UseCompatibleStateImageBehavior = False
        Me.lvTasklist.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 344
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 99)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Tasklist :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbProfile)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(257, 75)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Outlook Setup"
        '
        'cmbProfile
        '
        Me.cmbProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfile.FormattingEnabled = True
        Me.cmbProfile.Location = New System.Drawing.Point(13, 43)
        Me.cmbProfile.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbProfile.Name = "cmbProfile"
        Me.cmbProfile.Size = New System.Drawing.Size(231, 21)
        Me.cmbProfile.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Select Profile :"
        '
        'tabMailboxes
        '
        Me.tabMailboxes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMailboxes.Controls.Add(Me.TabPage1)
        Me.tabMailboxes.HotTrack = True
        Me.tabMailboxes.ImageList = Me.ilMain
        Me.tabMailboxes.ItemSize = New System.Drawing.Size(96, 20)
        Me.tabMailboxes.Location = New System.Drawing.Point(8, 8)
        Me.tabMailboxes.Name = "tabMailboxes"
        Me.tabMailboxes.SelectedIndex = 0
        Me.tabMailboxes.Size = New System.Drawing.Size(679, 469)
        Me.tabMailboxes.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.ImageIndex = 9
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(671, 441)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        '
        'fWatchLogfile
        '
        Me.fWatchLogfile.EnableRaisingEvents = True
        Me.fWatchLogfile.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.fWatchLogfile.SynchronizingObject = Me
        '
        'ilStatus
        '
        Me.ilStatus.ImageStream = CType(resources.GetObject("ilStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.ilStatus.Images.SetKeyName(0, "service_install.ico")
        Me.ilStatus.Images.SetKeyName(1, "service_start.ico")
        Me.ilStatus.Images.SetKeyName(2, "service_stop.ico")
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 5000
        '
        'LogdirWatcher
        '
        Me.LogdirWatcher.EnableRaisingEvents = True
        Me.LogdirWatcher.Filter = "*.log"
        Me.LogdirWatcher.NotifyFilter = System.IO.NotifyFilters.FileName
        Me.LogdirWatcher.SynchronizingObject = Me
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(705, 591)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.tbMail)
        Me.Controls.Add(Me.StatusMain)
        Me.Controls.Add(Me.mnuMain)
        Me.HelpButton = True
        Me.myHelp.SetHelpKeyword(Me, "MailDaemon_main.htm")
        Me.myHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.myHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration Manager"
        Me.StatusMain.ResumeLayout(False)
        Me.StatusMain.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tbMail.ResumeLayout(False)
        Me.tbMail.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabMainStatus.ResumeLayout(False)
        Me.tabMainStatus.PerformLayout()
        Me.tabMainOptions.ResumeLayout(False)
        Me.tabOptionsLogviewer.ResumeLayout(False)
        Me.tabOptionsLogviewer.PerformLayout()
        Me.tabOptionsStatistics.ResumeLayout(False)
        Me.tabOptionsStatistics.PerformLayout()
        Me.tbStatistics.ResumeLayout(False)
        Me.tbStatistics.PerformLayout()
        Me.tabOptionsDatabase.ResumeLayout(False)
        Me.tabOptionsDatabase.PerformLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMainPreferences.ResumeLayout(False)
        Me.tabMainPreferences.PerformLayout()
        Me.gbLogging.ResumeLayout(False)
        Me.gbLogging.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbDatabase.ResumeLayout(False)
        Me.gbDatabase.PerformLayout()
        Me.tabMainMailboxes.ResumeLayout(False)
        Me.panelMailboxes.ResumeLayout(False)
        Me.panelMailboxes.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabMailboxes.ResumeLayout(False)
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogdirWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
