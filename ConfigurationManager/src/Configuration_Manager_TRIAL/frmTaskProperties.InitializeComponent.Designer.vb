Namespace Configuration_Manager_TRIAL
Partial Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskProperties))
        Me.gbTaskname = New System.Windows.Forms.GroupBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.chkMove = New System.Windows.Forms.CheckBox()
        Me.chkNotify = New System.Windows.Forms.CheckBox()
        Me.chkForward = New System.Windows.Forms.CheckBox()
        Me.chkCopy = New System.Windows.Forms.CheckBox()
        Me.chkExport = New System.Windows.Forms.CheckBox()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabSource = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.txtSourceCategory = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseErrorFolder = New System.Windows.Forms.Button()
        Me.txtErrorFolder = New System.Windows.Forms.TextBox()
        Me.chkMove2Error = New System.Windows.Forms.CheckBox()
        Me.chkSourceDelete = New System.Windows.Forms.CheckBox()
        Me.chkSourceMarkRead = New System.Windows.Forms.CheckBox()
        Me.chkSourceUnreadOnly = New System.Windows.Forms.CheckBox()
        Me.cmdSourceRemove = New System.Windows.Forms.Button()
        Me.cmdSourceClear = New System.Windows.Forms.Button()
        Me.cmdSourceBrowseFolder = New System.Windows.Forms.Button()
        Me.cmdSourceBrowseOutlook = New System.Windows.Forms.Button()
        Me.lbSource = New System.Windows.Forms.ListBox()
        Me.optSourceFolders = New System.Windows.Forms.RadioButton()
        Me.optSourceDefaultInbox = New System.Windows.Forms.RadioButton()
        Me.tabFilters = New System.Windows.Forms.TabPage()
        Me.cmdTestRE = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFiltersCS = New System.Windows.Forms.CheckBox()
        Me.txtFilterAttachment = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFilterSubject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFilterSenderAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFilterSenderName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabSchedule = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkVR23 = New System.Windows.Forms.CheckBox()
        Me.chkVR22 = New System.Windows.Forms.CheckBox()
        Me.chkVR21 = New System.Windows.Forms.CheckBox()
        Me.chkVR20 = New System.Windows.Forms.CheckBox()
        Me.chkVR19 = New System.Windows.Forms.CheckBox()
        Me.chkVR18 = New System.Windows.Forms.CheckBox()
        Me.chkVR17 = New System.Windows.Forms.CheckBox()
        Me.chkVR16 = New System.Windows.Forms.CheckBox()
        Me.chkVR15 = New System.Windows.Forms.CheckBox()
        Me.chkVR14 = New System.Windows.Forms.CheckBox()
        Me.chkVR13 = New System.Windows.Forms.CheckBox()
        Me.chkVR12 = New System.Windows.Forms.CheckBox()
        Me.chkVR11 = New System.Windows.Forms.CheckBox()
        Me.chkVR10 = New System.Windows.Forms.CheckBox()
        Me.chkVR09 = New System.Windows.Forms.CheckBox()
        Me.chkVR08 = New System.Windows.Forms.CheckBox()
        Me.chkVR07 = New System.Windows.Forms.CheckBox()
        Me.chkVR06 = New System.Windows.Forms.CheckBox()
        Me.chkVR05 = New System.Windows.Forms.CheckBox()
        Me.chkVR04 = New System.Windows.Forms.CheckBox()
        Me.chkVR03 = New System.Windows.Forms.CheckBox()
        Me.chkVR02 = New System.Windows.Forms.CheckBox()
        Me.chkVR01 = New System.Windows.Forms.CheckBox()
        Me.chkVR00 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSunday = New System.Windows.Forms.CheckBox()
        Me.chkSaturday = New System.Windows.Forms.CheckBox()
        Me.chkFriday = New System.Windows.Forms.CheckBox()
        Me.chkThursday = New System.Windows.Forms.CheckBox()
        Me.chkWednesday = New System.Windows.Forms.CheckBox()
        Me.chkTuesday = New System.Windows.Forms.CheckBox()
        Me.chkMonday = New System.Windows.Forms.CheckBox()
        Me.tabExport = New System.Windows.Forms.TabPage()
        Me.chkEnableExport = New System.Windows.Forms.CheckBox()
        Me.gbExport = New System.Windows.Forms.GroupBox()
        Me.cmdExportBrowseMetafile = New System.Windows.Forms.Button()
        Me.chkExportSaveMetainfo = New System.Windows.Forms.CheckBox()
        Me.txtExportMetainfoFile = New System.Windows.Forms.TextBox()
        Me.lblMetainfo = New System.Windows.Forms.Label()
        Me.picExport3 = New System.Windows.Forms.PictureBox()
        Me.chkExportExportAttachments = New System.Windows.Forms.CheckBox()
        Me.chkExportCreateSubdir = New System.Windows.Forms.CheckBox()
        Me.chkExportNumberFiles = New System.Windows.Forms.CheckBox()
        Me.chkExportExportContent = New System.Windows.Forms.CheckBox()
        Me.cmbExportFormat = New System.Windows.Forms.ComboBox()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.txtExportFilename = New System.Windows.Forms.TextBox()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.picExport2 = New System.Windows.Forms.PictureBox()
        Me.cmdExportBrowseDir = New System.Windows.Forms.Button()
        Me.txtExportOutputdir = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picExport1 = New System.Windows.Forms.PictureBox()
        Me.tabCopy = New System.Windows.Forms.TabPage()
        Me.chkEnableCopy = New System.Windows.Forms.CheckBox()
        Me.gbCopy = New System.Windows.Forms.GroupBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCopyCategory = New System.Windows.Forms.TextBox()
        Me.cmdCopyRemove = New System.Windows.Forms.Button()
        Me.cmdCopyClear = New System.Windows.Forms.Button()
        Me.cmdCopyBrowseFolder = New System.Windows.Forms.Button()
        Me.cmdCopyBrowseOutlook = New System.Windows.Forms.Button()
        Me.chkCopyAutoCreate = New System.Windows.Forms.CheckBox()
        Me.lbCopyFolderList = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabForward = New System.Windows.Forms.TabPage()
        Me.chkEnableForward = New System.Windows.Forms.CheckBox()
        Me.gbForward = New System.Windows.Forms.GroupBox()
        Me.txtForwardRecipients = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.picForward1 = New System.Windows.Forms.PictureBox()
        Me.tabNotify = New System.Windows.Forms.TabPage()
        Me.chkEnableNotify = New System.Windows.Forms.CheckBox()
        Me.gbNotify = New System.Windows.Forms.GroupBox()
        Me.chkNotifyFail = New System.Windows.Forms.CheckBox()
        Me.txtNotifyMessageText = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.picNotify3 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdNotifyBrowseAtt = New System.Windows.Forms.Button()
        Me.txtNotifyAttachment = New System.Windows.Forms.TextBox()
        Me.txtNotifySubject = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.picNotify2 = New System.Windows.Forms.PictureBox()
        Me.txtNotifyRecipients = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.picNotify1 = New System.Windows.Forms.PictureBox()
        Me.tabMove = New System.Windows.Forms.TabPage()
        Me.chkEnableMove = New System.Windows.Forms.CheckBox()
        Me.gbMove = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMoveCategory = New System.Windows.Forms.TextBox()
        Me.chkMoveAutoCreate = New System.Windows.Forms.CheckBox()
        Me.cmdMoveBrowseFolder = New System.Windows.Forms.Button()
        Me.txtMoveDestinationFolder = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.picMove1 = New System.Windows.Forms.PictureBox()
        Me.ilMain = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.myHelp = New System.Windows.Forms.HelpProvider()
        Me.gbTaskname.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabSource.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFilters.SuspendLayout()
        Me.tabSchedule.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.gbExport.SuspendLayout()
        CType(Me.picExport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCopy.SuspendLayout()
        Me.gbCopy.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabForward.SuspendLayout()
        Me.gbForward.SuspendLayout()
        CType(Me.picForward1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotify.SuspendLayout()
        Me.gbNotify.SuspendLayout()
        CType(Me.picNotify3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotify2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotify1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMove.SuspendLayout()
        Me.gbMove.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMove1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbTaskname
        '
        Me.gbTaskname.Controls.Add(Me.cmdCancel)
        Me.gbTaskname.Controls.Add(Me.cmdOk)
        Me.gbTaskname.Controls.Add(Me.chkMove)
        Me.gbTaskname.Controls.Add(Me.chkNotify)
        Me.gbTaskname.Controls.Add(Me.chkForward)
        Me.gbTaskname.Controls.Add(Me.chkCopy)
        Me.gbTaskname.Controls.Add(Me.chkExport)
        Me.gbTaskname.Controls.Add(Me.tabMain)
        Me.gbTaskname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTaskname.Location = New System.Drawing.Point(6, 6)
        Me.gbTaskname.Name = "gbTaskname"
        Me.gbTaskname.Padding = New System.Windows.Forms.Padding(5)
        Me.gbTaskname.Size = New System.Drawing.Size(566, 405)
        Me.gbTaskname.TabIndex = 0
        Me.gbTaskname.TabStop = False
        Me.gbTaskname.Text = "Taskname"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 367)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(271, 30)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.Location = New System.Drawing.Point(8, 367)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(271, 30)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'chkMove
        '
        Me.chkMove.AutoSize = True
        Me.chkMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMove.Location = New System.Drawing.Point(425, 343)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.Size = New System.Drawing.Size(57, 17)
        Me.chkMove.TabIndex = 5
        Me.chkMove.Text = "Move"
        Me.chkMove.UseVisualStyleBackColor = True
        '
        'chkNotify
        '
        Me.chkNotify.AutoSize = True
        Me.chkNotify.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotify.Location = New System.Drawing.Point(344, 343)
        Me.chkNotify.Name = "chkNotify"
        Me.chkNotify.Size = New System.Drawing.Size(59, 17)
        Me.chkNotify.TabIndex = 4
        Me.chkNotify.Text = "Notify"
        Me.chkNotify.UseVisualStyleBackColor = True
        '
        'chkForward
        '
        Me.chkForward.AutoSize = True
        Me.chkForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkForward.Location = New System.Drawing.Point(251, 343)
        Me.chkForward.Name = "chkForward"
        Me.chkForward.Size = New System.Drawing.Size(71, 17)
        Me.chkForward.TabIndex = 3
        Me.chkForward.Text = "Forward"
        Me.chkForward.UseVisualStyleBackColor = True
        '
        'chkCopy
        '
        Me.chkCopy.AutoSize = True
        Me.chkCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCopy.Location = New System.Drawing.Point(175, 343)
        Me.chkCopy.Name = "chkCopy"
        Me.chkCopy.Size = New System.Drawing.Size(54, 17)
        Me.chkCopy.TabIndex = 2
        Me.chkCopy.Text = "Copy"
        Me.chkCopy.UseVisualStyleBackColor = True
        '
        'chkExport
        '
        Me.chkExport.AutoSize = True
        Me.chkExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExport.Location = New System.Drawing.Point(91, 343)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(62, 17)
        Me.chkExport.TabIndex = 1
        Me.chkExport.Text = "Export"
        Me.chkExport.UseVisualStyleBackColor = True
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabSource)
        Me.tabMain.Controls.Add(Me.tabFilters)
        Me.tabMain.Controls.Add(Me.tabSchedule)
        Me.tabMain.Controls.Add(Me.tabExport)
        Me.tabMain.Controls.Add(Me.tabCopy)
        Me.tabMain.Controls.Add(Me.tabForward)
        Me.tabMain.Controls.Add(Me.tabNotify)
        Me.tabMain.Controls.Add(Me.tabMove)
        Me.tabMain.HotTrack = True
        Me.tabMain.ImageList = Me.ilMain
        Me.tabMain.ItemSize = New System.Drawing.Size(70, 20)
        Me.tabMain.Location = New System.Drawing.Point(8, 21)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(550, 316)
        Me.tabMain.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabMain.TabIndex = 0
        '
        'tabSource
        '
        Me.tabSource.BackColor = System.Drawing.SystemColors.Control
        Me.tabSource.Controls.Add(Me.PictureBox2)
        Me.tabSource.Controls.Add(Me.lblCategory)
        Me.tabSource.Controls.Add(Me.txtSourceCategory)
        Me.tabSource.Controls.Add(Me.PictureBox1)
        Me.tabSource.Controls.Add(Me.cmdBrowseErrorFolder)
        Me.tabSource.Controls.Add(Me.txtErrorFolder)
        Me.tabSource.Controls.Add(Me.chkMove2Error)
        Me.tabSource.Controls.Add(Me.chkSourceDelete)
        Me.tabSource.Controls.Add(Me.chkSourceMarkRead)
        Me.tabSource.Controls.Add(Me.chkSourceUnreadOnly)
        Me.tabSource.Controls.Add(Me.cmdSourceRemove)
        Me.tabSource.Controls.Add(Me.cmdSourceClear)
        Me.tabSource.Controls.Add(Me.cmdSourceBrowseFolder)
        Me.tabSource.Controls.Add(Me.cmdSourceBrowseOutlook)
        Me.tabSource.Controls.Add(Me.lbSource)
        Me.tabSource.Controls.Add(Me.optSourceFolders)
        Me.tabSource.Controls.Add(Me.optSourceDefaultInbox)
        Me.tabSource.ImageIndex = 3
        Me.tabSource.Location = New System.Drawing.Point(4, 24)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.Padding = New System.Windows.Forms.Padding(10)
        Me.tabSource.Size = New System.Drawing.Size(542, 288)
        Me.tabSource.TabIndex = 0
        Me.tabSource.Text = "Source"
        '
        'PictureBox2
        '
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(306, 259)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Enabled = False
        Me.lblCategory.Location = New System.Drawing.Point(211, 258)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(89, 13)
        Me.lblCategory.TabIndex = 16
        Me.lblCategory.Text = "Assign Category :"
        '
        'txtSourceCategory
        '
        Me.txtSourceCategory.Enabled = False
        Me.txtSourceCategory.Location = New System.Drawing.Point(328, 255)
        Me.txtSourceCategory.Name = "txtSourceCategory"
        Me.txtSourceCategory.Size = New System.Drawing.Size(164, 20)
        Me.txtSourceCategory.TabIndex = 15
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(306, 232)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'cmdBrowseErrorFolder
        '
        Me.cmdBrowseErrorFolder.Enabled = False
        Me.cmdBrowseErrorFolder.Location = New System.Drawing.Point(498, 228)
        Me.cmdBrowseErrorFolder.Name = "cmdBrowseErrorFolder"
        Me.cmdBrowseErrorFolder.Size = New System.Drawing.Size(26, 20)
        Me.cmdBrowseErrorFolder.TabIndex = 13
        Me.cmdBrowseErrorFolder.Text = "..."
        Me.cmdBrowseErrorFolder.UseVisualStyleBackColor = True
        '
        'txtErrorFolder
        '
        Me.txtErrorFolder.Enabled = False
        Me.txtErrorFolder.Location = New System.Drawing.Point(328, 229)
        Me.txtErrorFolder.Name = "txtErrorFolder"
        Me.txtErrorFolder.Size = New System.Drawing.Size(164, 20)
        Me.txtErrorFolder.TabIndex = 11
        '
        'chkMove2Error
        '
        Me.chkMove2Error.AutoSize = True
        Me.chkMove2Error.Location = New System.Drawing.Point(155, 231)
        Me.chkMove2Error.Name = "chkMove2Error"
        Me.chkMove2Error.Size = New System.Drawing.Size(145, 17)
        Me.chkMove2Error.TabIndex = 10
        Me.chkMove2Error.Text = "On Error Move to Folder :"
        Me.chkMove2Error.UseVisualStyleBackColor = True
        '
        'chkSourceDelete
        '
        Me.chkSourceDelete.AutoSize = True
        Me.chkSourceDelete.Location = New System.Drawing.Point(155, 208)
        Me.chkSourceDelete.Name = "chkSourceDelete"
        Me.chkSourceDelete.Size = New System.Drawing.Size(103, 17)
        Me.chkSourceDelete.TabIndex = 9
        Me.chkSourceDelete.Text = "Delete Message"
        Me.chkSourceDelete.UseVisualStyleBackColor = True
        '
        'chkSourceMarkRead
        '
        Me.chkSourceMarkRead.AutoSize = True
        Me.chkSourceMarkRead.Location = New System.Drawing.Point(13, 228)
        Me.chkSourceMarkRead.Name = "chkSourceMarkRead"
        Me.chkSourceMarkRead.Size = New System.Drawing.Size(93, 17)
        Me.chkSourceMarkRead.TabIndex = 8
        Me.chkSourceMarkRead.Text = "Mark as Read"
        Me.chkSourceMarkRead.UseVisualStyleBackColor = True
        '
        'chkSourceUnreadOnly
        '
        Me.chkSourceUnreadOnly.AutoSize = True
        Me.chkSourceUnreadOnly.Location = New System.Drawing.Point(13, 208)
        Me.chkSourceUnreadOnly.Name = "chkSourceUnreadOnly"
        Me.chkSourceUnreadOnly.Size = New System.Drawing.Size(136, 17)
        Me.chkSourceUnreadOnly.TabIndex = 7
        Me.chkSourceUnreadOnly.Text = "Unread Messages Only"
        Me.chkSourceUnreadOnly.UseVisualStyleBackColor = True
        '
        'cmdSourceRemove
        '
        Me.cmdSourceRemove.Enabled = False
        Me.cmdSourceRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSourceRemove.Location = New System.Drawing.Point(498, 137)
        Me.cmdSourceRemove.Name = "cmdSourceRemove"
        Me.cmdSourceRemove.Size = New System.Drawing.Size(31, 25)
        Me.cmdSourceRemove.TabIndex = 6
        Me.cmdSourceRemove.Text = "R"
        Me.cmdSourceRemove.UseVisualStyleBackColor = True
        '
        'cmdSourceClear
        '
        Me.cmdSourceClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSourceClear.Location = New System.Drawing.Point(498, 168)
        Me.cmdSourceClear.Name = "cmdSourceClear"
        Me.cmdSourceClear.Size = New System.Drawing.Size(31, 25)
        Me.cmdSourceClear.TabIndex = 5
        Me.cmdSourceClear.Text = "C"
        Me.cmdSourceClear.UseVisualStyleBackColor = True
        '
        'cmdSourceBrowseFolder
        '
        Me.cmdSourceBrowseFolder.Location = New System.Drawing.Point(498, 90)
        Me.cmdSourceBrowseFolder.Name = "cmdSourceBrowseFolder"
        Me.cmdSourceBrowseFolder.Size = New System.Drawing.Size(31, 25)
        Me.cmdSourceBrowseFolder.TabIndex = 4
        Me.cmdSourceBrowseFolder.Text = "..."
        Me.cmdSourceBrowseFolder.UseVisualStyleBackColor = True
        '
        'cmdSourceBrowseOutlook
        '
        Me.cmdSourceBrowseOutlook.Location = New System.Drawing.Point(498, 59)
        Me.cmdSourceBrowseOutlook.Name = "cmdSourceBrowseOutlook"
        Me.cmdSourceBrowseOutlook.Size = New System.Drawing.Size(31, 25)
        Me.cmdSourceBrowseOutlook.TabIndex = 3
        Me.cmdSourceBrowseOutlook.Text = "<"
        Me.cmdSourceBrowseOutlook.UseVisualStyleBackColor = True
        '
        'lbSource
        '
        Me.lbSource.FormattingEnabled = True
        Me.lbSource.Location = New System.Drawing.Point(13, 59)
        Me.lbSource.Name = "lbSource"
        Me.lbSource.Size = New System.Drawing.Size(479, 134)
        Me.lbSource.TabIndex = 2
        '
        'optSourceFolders
        '
        Me.optSourceFolders.AutoSize = True
        Me.optSourceFolders.Location = New System.Drawing.Point(13, 36)
        Me.optSourceFolders.Name = "optSourceFolders"
        Me.optSourceFolders.Size = New System.Drawing.Size(65, 17)
        Me.optSourceFolders.TabIndex = 1
        Me.optSourceFolders.Text = "Folder(s)"
        Me.optSourceFolders.UseVisualStyleBackColor = True
        '
        'optSourceDefaultInbox
        '
        Me.optSourceDefaultInbox.AutoSize = True
        Me.optSourceDefaultInbox.Checked = True
        Me.optSourceDefaultInbox.Location = New System.Drawing.Point(13, 13)
        Me.optSourceDefaultInbox.Name = "optSourceDefaultInbox"
        Me.optSourceDefaultInbox.Size = New System.Drawing.Size(88, 17)
        Me.optSourceDefaultInbox.TabIndex = 0
        Me.optSourceDefaultInbox.TabStop = True
        Me.optSourceDefaultInbox.Text = "Default Inbox"
        Me.optSourceDefaultInbox.UseVisualStyleBackColor = True
        '
        'tabFilters
        '
        Me.tabFilters.BackColor = System.Drawing.SystemColors.Control
        Me.tabFilters.Controls.Add(Me.cmdTestRE)
        Me.tabFilters.Controls.Add(Me.Label5)
        Me.tabFilters.Controls.Add(Me.chkFiltersCS)
        Me.tabFilters.Controls.Add(Me.txtFilterAttachment)
        Me.tabFilters.Controls.Add(Me.Label4)
        Me.tabFilters.Controls.Add(Me.txtFilterSubject)
        Me.tabFilters.Controls.Add(Me.Label3)
        Me.tabFilters.Controls.Add(Me.txtFilterSenderAddress)
        Me.tabFilters.Controls.Add(Me.Label2)
        Me.tabFilters.Controls.Add(Me.txtFilterSenderName)
        Me.tabFilters.Controls.Add(Me.Label1)
        Me.tabFilters.ImageIndex = 6
        Me.tabFilters.Location = New System.Drawing.Point(4, 24)
        Me.tabFilters.Name = "tabFilters"
        Me.tabFilters.Padding = New System.Windows.Forms.Padding(10)
        Me.tabFilters.Size = New System.Drawing.Size(542, 288)
        Me.tabFilters.TabIndex = 1
        Me.tabFilters.Text = "Filters"
        '
        'cmdTestRE
        '
        Me.cmdTestRE.Location = New System.Drawing.Point(381, 192)
        Me.cmdTestRE.Name = "cmdTestRE"
        Me.cmdTestRE.Size = New System.Drawing.Size(150, 29)
        Me.cmdTestRE.TabIndex = 10
        Me.cmdTestRE.Text = "Test Regular-Expressions"
        Me.cmdTestRE.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label5.Location = New System.Drawing.Point(159, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "!!! filters are regular-expressions !!!"
        '
        'chkFiltersCS
        '
        Me.chkFiltersCS.AutoSize = True
        Me.chkFiltersCS.Location = New System.Drawing.Point(15, 192)
        Me.chkFiltersCS.Name = "chkFiltersCS"
        Me.chkFiltersCS.Size = New System.Drawing.Size(141, 17)
        Me.chkFiltersCS.TabIndex = 8
        Me.chkFiltersCS.Text = "Filters are case-sensitive"
        Me.chkFiltersCS.UseVisualStyleBackColor = True
        '
        'txtFilterAttachment
        '
        Me.txtFilterAttachment.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterAttachment.Location = New System.Drawing.Point(15, 164)
        Me.txtFilterAttachment.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.txtFilterAttachment.Name = "txtFilterAttachment"
        Me.txtFilterAttachment.Size = New System.Drawing.Size(516, 20)
        Me.txtFilterAttachment.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 148)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 5, 5, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Attachment Filename(s) :"
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterSubject.Location = New System.Drawing.Point(15, 118)
        Me.txtFilterSubject.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.txtFilterSubject.Name = "txtFilterSubject"
        Me.txtFilterSubject.Size = New System.Drawing.Size(516, 20)
        Me.txtFilterSubject.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 102)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 5, 5, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Subject :"
        '
        'txtFilterSenderAddress
        '
        Me.txtFilterSenderAddress.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterSenderAddress.Location = New System.Drawing.Point(15, 72)
        Me.txtFilterSenderAddress.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.txtFilterSenderAddress.Name = "txtFilterSenderAddress"
        Me.txtFilterSenderAddress.Size = New System.Drawing.Size(516, 20)
        Me.txtFilterSenderAddress.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 5, 5, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Sender Email-address :"
        '
        'txtFilterSenderName
        '
        Me.txtFilterSenderName.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterSenderName.Location = New System.Drawing.Point(15, 26)
        Me.txtFilterSenderName.Margin = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.txtFilterSenderName.Name = "txtFilterSenderName"
        Me.txtFilterSenderName.Size = New System.Drawing.Size(516, 20)
        Me.txtFilterSenderName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sender Name :"
        '
        'tabSchedule
        '
        Me.tabSchedule.BackColor = System.Drawing.SystemColors.Control
        Me.tabSchedule.Controls.Add(Me.GroupBox4)
        Me.tabSchedule.Controls.Add(Me.GroupBox3)
        Me.tabSchedule.ImageIndex = 2
        Me.tabSchedule.Location = New System.Drawing.Point(4, 24)
        Me.tabSchedule.Name = "tabSchedule"
        Me.tabSchedule.Padding = New System.Windows.Forms.Padding(10)
        Me.tabSchedule.Size = New System.Drawing.Size(542, 288)
        Me.tabSchedule.TabIndex = 2
        Me.tabSchedule.Text = "Schedule"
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
        Me.GroupBox4.Location = New System.Drawing.Point(13, 96)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(376, 97)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Valid RunHours"
        '
        'chkVR23
        '
        Me.chkVR23.AutoSize = True
        Me.chkVR23.Checked = True
        Me.chkVR23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR23.Location = New System.Drawing.Point(324, 74)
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
        Me.chkVR22.Location = New System.Drawing.Point(324, 51)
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
        Me.chkVR21.Location = New System.Drawing.Point(324, 28)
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
        Me.chkVR20.Location = New System.Drawing.Point(280, 74)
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
        Me.chkVR19.Location = New System.Drawing.Point(280, 51)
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
        Me.chkVR18.Location = New System.Drawing.Point(280, 28)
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
        Me.chkVR17.Location = New System.Drawing.Point(236, 74)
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
        Me.chkVR16.Location = New System.Drawing.Point(236, 51)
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
        Me.chkVR15.Location = New System.Drawing.Point(236, 28)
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
        Me.chkVR14.Location = New System.Drawing.Point(192, 74)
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
        Me.chkVR13.Location = New System.Drawing.Point(192, 51)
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
        Me.chkVR12.Location = New System.Drawing.Point(192, 28)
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
        Me.chkVR11.Location = New System.Drawing.Point(148, 74)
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
        Me.chkVR10.Location = New System.Drawing.Point(148, 51)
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
        Me.chkVR09.Location = New System.Drawing.Point(148, 28)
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
        Me.chkVR08.Location = New System.Drawing.Point(104, 74)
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
        Me.chkVR07.Location = New System.Drawing.Point(104, 51)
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
        Me.chkVR06.Location = New System.Drawing.Point(104, 28)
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
        Me.chkVR05.Location = New System.Drawing.Point(60, 74)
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
        Me.chkVR04.Location = New System.Drawing.Point(60, 51)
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
        Me.chkVR03.Location = New System.Drawing.Point(60, 28)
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
        Me.chkVR02.Location = New System.Drawing.Point(16, 74)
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
        Me.chkVR01.Location = New System.Drawing.Point(16, 51)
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
        Me.chkVR00.Location = New System.Drawing.Point(16, 29)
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
        Me.GroupBox3.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 73)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Valid RunDays"
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.Location = New System.Drawing.Point(251, 28)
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
        Me.chkSaturday.Location = New System.Drawing.Point(178, 50)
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
        Me.chkFriday.Location = New System.Drawing.Point(178, 28)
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
        Me.chkThursday.Location = New System.Drawing.Point(89, 51)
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
        Me.chkWednesday.Location = New System.Drawing.Point(89, 28)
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
        Me.chkTuesday.Location = New System.Drawing.Point(16, 50)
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
        Me.chkMonday.Location = New System.Drawing.Point(16, 28)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(64, 17)
        Me.chkMonday.TabIndex = 0
        Me.chkMonday.Text = "Monday"
        Me.chkMonday.UseVisualStyleBackColor = True
        '
        'tabExport
        '
        Me.tabExport.BackColor = System.Drawing.SystemColors.Control
        Me.tabExport.Controls.Add(Me.chkEnableExport)
        Me.tabExport.Controls.Add(Me.gbExport)
        Me.myHelp.SetHelpKeyword(Me.tabExport, "")
        Me.tabExport.ImageIndex = 5
        Me.tabExport.Location = New System.Drawing.Point(4, 24)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Padding = New System.Windows.Forms.Padding(10)
        Me.myHelp.SetShowHelp(Me.tabExport, True)
        Me.tabExport.Size = New System.Drawing.Size(542, 288)
        Me.tabExport.TabIndex = 3
        Me.tabExport.Text = "Export"
        '
        'chkEnableExport
        '
        Me.chkEnableExport.AutoSize = True
        Me.chkEnableExport.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableExport.Location = New System.Drawing.Point(32, 12)
        Me.chkEnableExport.Name = "chkEnableExport"
        Me.chkEnableExport.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableExport.TabIndex = 2
        Me.chkEnableExport.Text = "Enable"
        Me.chkEnableExport.UseVisualStyleBackColor = False
        '
        'gbExport
        '
        Me.gbExport.Controls.Add(Me.cmdExportBrowseMetafile)
        Me.gbExport.Controls.Add(Me.chkExportSaveMetainfo)
        Me.gbExport.Controls.Add(Me.txtExportMetainfoFile)
        Me.gbExport.Controls.Add(Me.lblMetainfo)
        Me.gbExport.Controls.Add(Me.picExport3)
        Me.gbExport.Controls.Add(Me.chkExportExportAttachments)
        Me.gbExport.Controls.Add(Me.chkExportCreateSubdir)
        Me.gbExport.Controls.Add(Me.chkExportNumberFiles)
        Me.gbExport.Controls.Add(Me.chkExportExportContent)
        Me.gbExport.Controls.Add(Me.cmbExportFormat)
        Me.gbExport.Controls.Add(Me.lblExport)
        Me.gbExport.Controls.Add(Me.txtExportFilename)
        Me.gbExport.Controls.Add(Me.lblFilename)
        Me.gbExport.Controls.Add(Me.picExport2)
        Me.gbExport.Controls.Add(Me.cmdExportBrowseDir)
        Me.gbExport.Controls.Add(Me.txtExportOutputdir)
        Me.gbExport.Controls.Add(Me.Label6)
        Me.gbExport.Controls.Add(Me.picExport1)
        Me.gbExport.Enabled = False
        Me.gbExport.Location = New System.Drawing.Point(13, 13)
        Me.gbExport.Name = "gbExport"
        Me.gbExport.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbExport.Size = New System.Drawing.Size(516, 262)
        Me.gbExport.TabIndex = 0
        Me.gbExport.TabStop = False
        '
        'cmdExportBrowseMetafile
        '
        Me.cmdExportBrowseMetafile.Enabled = False
        Me.cmdExportBrowseMetafile.Location = New System.Drawing.Point(481, 232)
        Me.cmdExportBrowseMetafile.Name = "cmdExportBrowseMetafile"
        Me.cmdExportBrowseMetafile.Size = New System.Drawing.Size(26, 20)
        Me.cmdExportBrowseMetafile.TabIndex = 22
        Me.cmdExportBrowseMetafile.Text = "..."
        Me.cmdExportBrowseMetafile.UseVisualStyleBackColor = True
        '
        'chkExportSaveMetainfo
        '
        Me.chkExportSaveMetainfo.AutoSize = True
        Me.chkExportSaveMetainfo.Location = New System.Drawing.Point(31, 234)
        Me.chkExportSaveMetainfo.Name = "chkExportSaveMetainfo"
        Me.chkExportSaveMetainfo.Size = New System.Drawing.Size(117, 17)
        Me.chkExportSaveMetainfo.TabIndex = 21
        Me.chkExportSaveMetainfo.Text = "Save Meta-info File"
        Me.chkExportSaveMetainfo.UseVisualStyleBackColor = True
        '
        'txtExportMetainfoFile
        '
        Me.txtExportMetainfoFile.Enabled = False
        Me.txtExportMetainfoFile.Location = New System.Drawing.Point(172, 232)
        Me.txtExportMetainfoFile.Name = "txtExportMetainfoFile"
        Me.txtExportMetainfoFile.Size = New System.Drawing.Size(304, 20)
        Me.txtExportMetainfoFile.TabIndex = 20
        '
        'lblMetainfo
        '
        Me.lblMetainfo.AutoSize = True
        Me.lblMetainfo.Enabled = False
        Me.lblMetainfo.Location = New System.Drawing.Point(169, 216)
        Me.lblMetainfo.Name = "lblMetainfo"
        Me.lblMetainfo.Size = New System.Drawing.Size(55, 13)
        Me.lblMetainfo.TabIndex = 19
        Me.lblMetainfo.Text = "Filename :"
        '
        'picExport3
        '
        Me.picExport3.Enabled = False
        Me.picExport3.Image = CType(resources.GetObject("picExport3.Image"), System.Drawing.Image)
        Me.picExport3.Location = New System.Drawing.Point(150, 236)
        Me.picExport3.Name = "picExport3"
        Me.picExport3.Size = New System.Drawing.Size(16, 16)
        Me.picExport3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExport3.TabIndex = 18
        Me.picExport3.TabStop = False
        '
        'chkExportExportAttachments
        '
        Me.chkExportExportAttachments.AutoSize = True
        Me.chkExportExportAttachments.Location = New System.Drawing.Point(31, 191)
        Me.chkExportExportAttachments.Name = "chkExportExportAttachments"
        Me.chkExportExportAttachments.Size = New System.Drawing.Size(118, 17)
        Me.chkExportExportAttachments.TabIndex = 17
        Me.chkExportExportAttachments.Text = "Export Attachments"
        Me.chkExportExportAttachments.UseVisualStyleBackColor = True
        '
        'chkExportCreateSubdir
        '
        Me.chkExportCreateSubdir.AutoSize = True
        Me.chkExportCreateSubdir.Location = New System.Drawing.Point(31, 168)
        Me.chkExportCreateSubdir.Name = "chkExportCreateSubdir"
        Me.chkExportCreateSubdir.Size = New System.Drawing.Size(211, 17)
        Me.chkExportCreateSubdir.TabIndex = 16
        Me.chkExportCreateSubdir.Text = "Create Subdirectory For Each Message"
        Me.chkExportCreateSubdir.UseVisualStyleBackColor = True
        '
        'chkExportNumberFiles
        '
        Me.chkExportNumberFiles.AutoSize = True
        Me.chkExportNumberFiles.Location = New System.Drawing.Point(31, 145)
        Me.chkExportNumberFiles.Name = "chkExportNumberFiles"
        Me.chkExportNumberFiles.Size = New System.Drawing.Size(132, 17)
        Me.chkExportNumberFiles.TabIndex = 15
        Me.chkExportNumberFiles.Text = "Number Exported Files"
        Me.chkExportNumberFiles.UseVisualStyleBackColor = True
        '
        'chkExportExportContent
        '
        Me.chkExportExportContent.AutoSize = True
        Me.chkExportExportContent.Location = New System.Drawing.Point(31, 122)
        Me.chkExportExportContent.Name = "chkExportExportContent"
        Me.chkExportExportContent.Size = New System.Drawing.Size(142, 17)
        Me.chkExportExportContent.TabIndex = 14
        Me.chkExportExportContent.Text = "Export Message Content"
        Me.chkExportExportContent.UseVisualStyleBackColor = True
        '
        'cmbExportFormat
        '
        Me.cmbExportFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExportFormat.Enabled = False
        Me.cmbExportFormat.FormattingEnabled = True
        Me.cmbExportFormat.Items.AddRange(New Object() {"Text (.TXT)", "Outlook (.MSG)", "HTML (.HTML)", "Template (.OFT)", "Richtext (.RTF)"})
        Me.cmbExportFormat.Location = New System.Drawing.Point(352, 86)
        Me.cmbExportFormat.Name = "cmbExportFormat"
        Me.cmbExportFormat.Size = New System.Drawing.Size(124, 21)
        Me.cmbExportFormat.TabIndex = 13
        '
        'lblExport
        '
        Me.lblExport.AutoSize = True
        Me.lblExport.Enabled = False
        Me.lblExport.Location = New System.Drawing.Point(301, 90)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(45, 13)
        Me.lblExport.TabIndex = 12
        Me.lblExport.Text = "Format :"
        '
        'txtExportFilename
        '
        Me.txtExportFilename.Location = New System.Drawing.Point(31, 87)
        Me.txtExportFilename.Name = "txtExportFilename"
        Me.txtExportFilename.Size = New System.Drawing.Size(244, 20)
        Me.txtExportFilename.TabIndex = 11
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(28, 71)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(101, 13)
        Me.lblFilename.TabIndex = 10
        Me.lblFilename.Text = "Filename (optional) :"
        '
        'picExport2
        '
        Me.picExport2.Image = CType(resources.GetObject("picExport2.Image"), System.Drawing.Image)
        Me.picExport2.Location = New System.Drawing.Point(9, 91)
        Me.picExport2.Name = "picExport2"
        Me.picExport2.Size = New System.Drawing.Size(16, 16)
        Me.picExport2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExport2.TabIndex = 9
        Me.picExport2.TabStop = False
        '
        'cmdExportBrowseDir
        '
        Me.cmdExportBrowseDir.Location = New System.Drawing.Point(481, 42)
        Me.cmdExportBrowseDir.Name = "cmdExportBrowseDir"
        Me.cmdExportBrowseDir.Size = New System.Drawing.Size(26, 20)
        Me.cmdExportBrowseDir.TabIndex = 8
        Me.cmdExportBrowseDir.Text = "..."
        Me.cmdExportBrowseDir.UseVisualStyleBackColor = True
        '
        'txtExportOutputdir
        '
        Me.txtExportOutputdir.Location = New System.Drawing.Point(30, 42)
        Me.txtExportOutputdir.Name = "txtExportOutputdir"
        Me.txtExportOutputdir.Size = New System.Drawing.Size(445, 20)
        Me.txtExportOutputdir.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Output Directory :"
        '
        'picExport1
        '
        Me.picExport1.Image = CType(resources.GetObject("picExport1.Image"), System.Drawing.Image)
        Me.picExport1.Location = New System.Drawing.Point(8, 46)
        Me.picExport1.Name = "picExport1"
        Me.picExport1.Size = New System.Drawing.Size(16, 16)
        Me.picExport1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExport1.TabIndex = 2
        Me.picExport1.TabStop = False
        '
        'tabCopy
        '
        Me.tabCopy.BackColor = System.Drawing.SystemColors.Control
        Me.tabCopy.Controls.Add(Me.chkEnableCopy)
        Me.tabCopy.Controls.Add(Me.gbCopy)
        Me.tabCopy.ImageIndex = 4
        Me.tabCopy.Location = New System.Drawing.Point(4, 24)
        Me.tabCopy.Name = "tabCopy"
        Me.tabCopy.Padding = New System.Windows.Forms.Padding(10)
        Me.tabCopy.Size = New System.Drawing.Size(542, 288)
        Me.tabCopy.TabIndex = 4
        Me.tabCopy.Text = "Copy"
        '
        'chkEnableCopy
        '
        Me.chkEnableCopy.AutoSize = True
        Me.chkEnableCopy.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableCopy.Location = New System.Drawing.Point(32, 12)
        Me.chkEnableCopy.Name = "chkEnableCopy"
        Me.chkEnableCopy.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableCopy.TabIndex = 1
        Me.chkEnableCopy.Text = "Enable"
        Me.chkEnableCopy.UseVisualStyleBackColor = False
        '
        'gbCopy
        '
        Me.gbCopy.Controls.Add(Me.PictureBox4)
        Me.gbCopy.Controls.Add(Me.Label7)
        Me.gbCopy.Controls.Add(Me.txtCopyCategory)
        Me.gbCopy.Controls.Add(Me.cmdCopyRemove)
        Me.gbCopy.Controls.Add(Me.cmdCopyClear)
        Me.gbCopy.Controls.Add(Me.cmdCopyBrowseFolder)
        Me.gbCopy.Controls.Add(Me.cmdCopyBrowseOutlook)
        Me.gbCopy.Controls.Add(Me.chkCopyAutoCreate)
        Me.gbCopy.Controls.Add(Me.lbCopyFolderList)
        Me.gbCopy.Controls.Add(Me.Label10)
        Me.gbCopy.Enabled = False
        Me.gbCopy.Location = New System.Drawing.Point(13, 13)
        Me.gbCopy.Name = "gbCopy"
        Me.gbCopy.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbCopy.Size = New System.Drawing.Size(516, 262)
        Me.gbCopy.TabIndex = 0
        Me.gbCopy.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(285, 234)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(190, 234)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Assign Category :"
        '
        'txtCopyCategory
        '
        Me.txtCopyCategory.Location = New System.Drawing.Point(307, 231)
        Me.txtCopyCategory.Name = "txtCopyCategory"
        Me.txtCopyCategory.Size = New System.Drawing.Size(164, 20)
        Me.txtCopyCategory.TabIndex = 17
        '
        'cmdCopyRemove
        '
        Me.cmdCopyRemove.Enabled = False
        Me.cmdCopyRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyRemove.Location = New System.Drawing.Point(477, 169)
        Me.cmdCopyRemove.Name = "cmdCopyRemove"
        Me.cmdCopyRemove.Size = New System.Drawing.Size(31, 25)
        Me.cmdCopyRemove.TabIndex = 10
        Me.cmdCopyRemove.Text = "R"
        Me.cmdCopyRemove.UseVisualStyleBackColor = True
        '
        'cmdCopyClear
        '
        Me.cmdCopyClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyClear.Location = New System.Drawing.Point(477, 200)
        Me.cmdCopyClear.Name = "cmdCopyClear"
        Me.cmdCopyClear.Size = New System.Drawing.Size(31, 25)
        Me.cmdCopyClear.TabIndex = 9
        Me.cmdCopyClear.Text = "C"
        Me.cmdCopyClear.UseVisualStyleBackColor = True
        '
        'cmdCopyBrowseFolder
        '
        Me.cmdCopyBrowseFolder.Location = New System.Drawing.Point(477, 70)
        Me.cmdCopyBrowseFolder.Name = "cmdCopyBrowseFolder"
        Me.cmdCopyBrowseFolder.Size = New System.Drawing.Size(31, 25)
        Me.cmdCopyBrowseFolder.TabIndex = 8
        Me.cmdCopyBrowseFolder.Text = "..."
        Me.cmdCopyBrowseFolder.UseVisualStyleBackColor = True
        '
        'cmdCopyBrowseOutlook
        '
        Me.cmdCopyBrowseOutlook.Location = New System.Drawing.Point(477, 39)
        Me.cmdCopyBrowseOutlook.Name = "cmdCopyBrowseOutlook"
        Me.cmdCopyBrowseOutlook.Size = New System.Drawing.Size(31, 25)
        Me.cmdCopyBrowseOutlook.TabIndex = 7
        Me.cmdCopyBrowseOutlook.Text = "<"
        Me.cmdCopyBrowseOutlook.UseVisualStyleBackColor = True
        '
        'chkCopyAutoCreate
        '
        Me.chkCopyAutoCreate.AutoSize = True
        Me.chkCopyAutoCreate.Location = New System.Drawing.Point(11, 233)
        Me.chkCopyAutoCreate.Name = "chkCopyAutoCreate"
        Me.chkCopyAutoCreate.Size = New System.Drawing.Size(122, 17)
        Me.chkCopyAutoCreate.TabIndex = 5
        Me.chkCopyAutoCreate.Text = "AutoCreate Folder(s)"
        Me.chkCopyAutoCreate.UseVisualStyleBackColor = True
        '
        'lbCopyFolderList
        '
        Me.lbCopyFolderList.FormattingEnabled = True
        Me.lbCopyFolderList.Location = New System.Drawing.Point(11, 39)
        Me.lbCopyFolderList.Name = "lbCopyFolderList"
        Me.lbCopyFolderList.Size = New System.Drawing.Size(460, 186)
        Me.lbCopyFolderList.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Outlook Destination Folder(s) :"
        '
        'tabForward
        '
        Me.tabForward.BackColor = System.Drawing.SystemColors.Control
        Me.tabForward.Controls.Add(Me.chkEnableForward)
        Me.tabForward.Controls.Add(Me.gbForward)
        Me.tabForward.ImageIndex = 7
        Me.tabForward.Location = New System.Drawing.Point(4, 24)
        Me.tabForward.Name = "tabForward"
        Me.tabForward.Padding = New System.Windows.Forms.Padding(10)
        Me.tabForward.Size = New System.Drawing.Size(542, 288)
        Me.tabForward.TabIndex = 5
        Me.tabForward.Text = "Forward"
        '
        'chkEnableForward
        '
        Me.chkEnableForward.AutoSize = True
        Me.chkEnableForward.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableForward.Location = New System.Drawing.Point(32, 12)
        Me.chkEnableForward.Name = "chkEnableForward"
        Me.chkEnableForward.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableForward.TabIndex = 1
        Me.chkEnableForward.Text = "Enable"
        Me.chkEnableForward.UseVisualStyleBackColor = False
        '
        'gbForward
        '
        Me.gbForward.Controls.Add(Me.txtForwardRecipients)
        Me.gbForward.Controls.Add(Me.Label11)
        Me.gbForward.Controls.Add(Me.picForward1)
        Me.gbForward.Enabled = False
        Me.gbForward.Location = New System.Drawing.Point(13, 13)
        Me.gbForward.Name = "gbForward"
        Me.gbForward.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbForward.Size = New System.Drawing.Size(516, 262)
        Me.gbForward.TabIndex = 0
        Me.gbForward.TabStop = False
        '
        'txtForwardRecipients
        '
        Me.txtForwardRecipients.Location = New System.Drawing.Point(30, 42)
        Me.txtForwardRecipients.Name = "txtForwardRecipients"
        Me.txtForwardRecipients.Size = New System.Drawing.Size(478, 20)
        Me.txtForwardRecipients.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Recipients :"
        '
        'picForward1
        '
        Me.picForward1.Image = CType(resources.GetObject("picForward1.Image"), System.Drawing.Image)
        Me.picForward1.Location = New System.Drawing.Point(8, 46)
        Me.picForward1.Name = "picForward1"
        Me.picForward1.Size = New System.Drawing.Size(16, 16)
        Me.picForward1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picForward1.TabIndex = 5
        Me.picForward1.TabStop = False
        '
        'tabNotify
        '
        Me.tabNotify.BackColor = System.Drawing.SystemColors.Control
        Me.tabNotify.Controls.Add(Me.chkEnableNotify)
        Me.tabNotify.Controls.Add(Me.gbNotify)
        Me.tabNotify.ImageIndex = 1
        Me.tabNotify.Location = New System.Drawing.Point(4, 24)
        Me.tabNotify.Name = "tabNotify"
        Me.tabNotify.Padding = New System.Windows.Forms.Padding(10)
        Me.tabNotify.Size = New System.Drawing.Size(542, 288)
        Me.tabNotify.TabIndex = 6
        Me.tabNotify.Text = "Notify"
        '
        'chkEnableNotify
        '
        Me.chkEnableNotify.AutoSize = True
        Me.chkEnableNotify.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableNotify.Location = New System.Drawing.Point(32, 12)
        Me.chkEnableNotify.Name = "chkEnableNotify"
        Me.chkEnableNotify.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableNotify.TabIndex = 1
        Me.chkEnableNotify.Text = "Enable"
        Me.chkEnableNotify.UseVisualStyleBackColor = False
        '
        'gbNotify
        '
        Me.gbNotify.Controls.Add(Me.chkNotifyFail)
        Me.gbNotify.Controls.Add(Me.txtNotifyMessageText)
        Me.gbNotify.Controls.Add(Me.Label15)
        Me.gbNotify.Controls.Add(Me.picNotify3)
        Me.gbNotify.Controls.Add(Me.Label14)
        Me.gbNotify.Controls.Add(Me.cmdNotifyBrowseAtt)
        Me.gbNotify.Controls.Add(Me.txtNotifyAttachment)
        Me.gbNotify.Controls.Add(Me.txtNotifySubject)
        Me.gbNotify.Controls.Add(Me.Label13)
        Me.gbNotify.Controls.Add(Me.picNotify2)
        Me.gbNotify.Controls.Add(Me.txtNotifyRecipients)
        Me.gbNotify.Controls.Add(Me.Label12)
        Me.gbNotify.Controls.Add(Me.picNotify1)
        Me.gbNotify.Enabled = False
        Me.gbNotify.Location = New System.Drawing.Point(13, 13)
        Me.gbNotify.Name = "gbNotify"
        Me.gbNotify.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbNotify.Size = New System.Drawing.Size(516, 262)
        Me.gbNotify.TabIndex = 2
        Me.gbNotify.TabStop = False
        '
        'chkNotifyFail
        '
        Me.chkNotifyFail.AutoSize = True
        Me.chkNotifyFail.Location = New System.Drawing.Point(30, 237)
        Me.chkNotifyFail.Name = "chkNotifyFail"
        Me.chkNotifyFail.Size = New System.Drawing.Size(82, 17)
        Me.chkNotifyFail.TabIndex = 24
        Me.chkNotifyFail.Text = "Fail on Error"
        Me.chkNotifyFail.UseVisualStyleBackColor = True
        '
        'txtNotifyMessageText
        '
        Me.txtNotifyMessageText.Location = New System.Drawing.Point(30, 138)
        Me.txtNotifyMessageText.Multiline = True
        Me.txtNotifyMessageText.Name = "txtNotifyMessageText"
        Me.txtNotifyMessageText.Size = New System.Drawing.Size(478, 93)
        Me.txtNotifyMessageText.TabIndex = 23
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(27, 122)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Message Text :"
        '
        'picNotify3
        '
        Me.picNotify3.Image = CType(resources.GetObject("picNotify3.Image"), System.Drawing.Image)
        Me.picNotify3.Location = New System.Drawing.Point(8, 142)
        Me.picNotify3.Name = "picNotify3"
        Me.picNotify3.Size = New System.Drawing.Size(16, 16)
        Me.picNotify3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotify3.TabIndex = 21
        Me.picNotify3.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Attachment :"
        '
        'cmdNotifyBrowseAtt
        '
        Me.cmdNotifyBrowseAtt.Location = New System.Drawing.Point(482, 90)
        Me.cmdNotifyBrowseAtt.Name = "cmdNotifyBrowseAtt"
        Me.cmdNotifyBrowseAtt.Size = New System.Drawing.Size(26, 20)
        Me.cmdNotifyBrowseAtt.TabIndex = 19
        Me.cmdNotifyBrowseAtt.Text = "..."
        Me.cmdNotifyBrowseAtt.UseVisualStyleBackColor = True
        '
        'txtNotifyAttachment
        '
        Me.txtNotifyAttachment.Location = New System.Drawing.Point(30, 90)
        Me.txtNotifyAttachment.Name = "txtNotifyAttachment"
        Me.txtNotifyAttachment.Size = New System.Drawing.Size(445, 20)
        Me.txtNotifyAttachment.TabIndex = 18
        '
        'txtNotifySubject
        '
        Me.txtNotifySubject.Location = New System.Drawing.Point(293, 42)
        Me.txtNotifySubject.Name = "txtNotifySubject"
        Me.txtNotifySubject.Size = New System.Drawing.Size(215, 20)
        Me.txtNotifySubject.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(290, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Subject :"
        '
        'picNotify2
        '
        Me.picNotify2.Image = CType(resources.GetObject("picNotify2.Image"), System.Drawing.Image)
        Me.picNotify2.Location = New System.Drawing.Point(271, 46)
        Me.picNotify2.Name = "picNotify2"
        Me.picNotify2.Size = New System.Drawing.Size(16, 16)
        Me.picNotify2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotify2.TabIndex = 15
        Me.picNotify2.TabStop = False
        '
        'txtNotifyRecipients
        '
        Me.txtNotifyRecipients.Location = New System.Drawing.Point(30, 42)
        Me.txtNotifyRecipients.Name = "txtNotifyRecipients"
        Me.txtNotifyRecipients.Size = New System.Drawing.Size(215, 20)
        Me.txtNotifyRecipients.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Recipients :"
        '
        'picNotify1
        '
        Me.picNotify1.Image = CType(resources.GetObject("picNotify1.Image"), System.Drawing.Image)
        Me.picNotify1.Location = New System.Drawing.Point(8, 46)
        Me.picNotify1.Name = "picNotify1"
        Me.picNotify1.Size = New System.Drawing.Size(16, 16)
        Me.picNotify1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotify1.TabIndex = 12
        Me.picNotify1.TabStop = False
        '
        'tabMove
        '
        Me.tabMove.BackColor = System.Drawing.SystemColors.Control
        Me.tabMove.Controls.Add(Me.chkEnableMove)
        Me.tabMove.Controls.Add(Me.gbMove)
        Me.tabMove.ImageIndex = 0
        Me.tabMove.Location = New System.Drawing.Point(4, 24)
        Me.tabMove.Name = "tabMove"
        Me.tabMove.Padding = New System.Windows.Forms.Padding(10)
        Me.tabMove.Size = New System.Drawing.Size(542, 288)
        Me.tabMove.TabIndex = 7
        Me.tabMove.Text = "Move"
        '
        'chkEnableMove
        '
        Me.chkEnableMove.AutoSize = True
        Me.chkEnableMove.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableMove.Location = New System.Drawing.Point(32, 12)
        Me.chkEnableMove.Name = "chkEnableMove"
        Me.chkEnableMove.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableMove.TabIndex = 1
        Me.chkEnableMove.Text = "Enable"
        Me.chkEnableMove.UseVisualStyleBackColor = False
        '
        'gbMove
        '
        Me.gbMove.Controls.Add(Me.PictureBox3)
        Me.gbMove.Controls.Add(Me.Label8)
        Me.gbMove.Controls.Add(Me.txtMoveCategory)
        Me.gbMove.Controls.Add(Me.chkMoveAutoCreate)
        Me.gbMove.Controls.Add(Me.cmdMoveBrowseFolder)
        Me.gbMove.Controls.Add(Me.txtMoveDestinationFolder)
        Me.gbMove.Controls.Add(Me.Label16)
        Me.gbMove.Controls.Add(Me.picMove1)
        Me.gbMove.Enabled = False
        Me.gbMove.Location = New System.Drawing.Point(13, 13)
        Me.gbMove.Name = "gbMove"
        Me.gbMove.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbMove.Size = New System.Drawing.Size(516, 262)
        Me.gbMove.TabIndex = 0
        Me.gbMove.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(289, 72)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(194, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Assign Category :"
        '
        'txtMoveCategory
        '
        Me.txtMoveCategory.Location = New System.Drawing.Point(311, 68)
        Me.txtMoveCategory.Name = "txtMoveCategory"
        Me.txtMoveCategory.Size = New System.Drawing.Size(164, 20)
        Me.txtMoveCategory.TabIndex = 19
        '
        'chkMoveAutoCreate
        '
        Me.chkMoveAutoCreate.AutoSize = True
        Me.chkMoveAutoCreate.Location = New System.Drawing.Point(30, 68)
        Me.chkMoveAutoCreate.Name = "chkMoveAutoCreate"
        Me.chkMoveAutoCreate.Size = New System.Drawing.Size(111, 17)
        Me.chkMoveAutoCreate.TabIndex = 13
        Me.chkMoveAutoCreate.Text = "AutoCreate Folder"
        Me.chkMoveAutoCreate.UseVisualStyleBackColor = True
        '
        'cmdMoveBrowseFolder
        '
        Me.cmdMoveBrowseFolder.Location = New System.Drawing.Point(482, 42)
        Me.cmdMoveBrowseFolder.Name = "cmdMoveBrowseFolder"
        Me.cmdMoveBrowseFolder.Size = New System.Drawing.Size(26, 20)
        Me.cmdMoveBrowseFolder.TabIndex = 12
        Me.cmdMoveBrowseFolder.Text = "..."
        Me.cmdMoveBrowseFolder.UseVisualStyleBackColor = True
        '
        'txtMoveDestinationFolder
        '
        Me.txtMoveDestinationFolder.Location = New System.Drawing.Point(30, 42)
        Me.txtMoveDestinationFolder.Name = "txtMoveDestinationFolder"
        Me.txtMoveDestinationFolder.Size = New System.Drawing.Size(445, 20)
        Me.txtMoveDestinationFolder.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Outlook Destination Folder :"
        '
        'picMove1
        '
        Me.picMove1.Image = CType(resources.GetObject("picMove1.Image"), System.Drawing.Image)
        Me.picMove1.Location = New System.Drawing.Point(8, 46)
        Me.picMove1.Name = "picMove1"
        Me.picMove1.Size = New System.Drawing.Size(16, 16)
        Me.picMove1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMove1.TabIndex = 9
        Me.picMove1.TabStop = False
        '
        'ilMain
        '
        Me.ilMain.ImageStream = CType(resources.GetObject("ilMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilMain.Images.SetKeyName(0, "move.ico")
        Me.ilMain.Images.SetKeyName(1, "notify.ico")
        Me.ilMain.Images.SetKeyName(2, "schedule.ico")
        Me.ilMain.Images.SetKeyName(3, "source.ico")
        Me.ilMain.Images.SetKeyName(4, "copy.ico")
        Me.ilMain.Images.SetKeyName(5, "export.ico")
        Me.ilMain.Images.SetKeyName(6, "filter.ico")
        Me.ilMain.Images.SetKeyName(7, "forward.ico")
        '
        'frmTaskProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 417)
        Me.Controls.Add(Me.gbTaskname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.myHelp.SetHelpKeyword(Me, "Task.htm")
        Me.myHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskProperties"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.myHelp.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Task Properties"
        Me.gbTaskname.ResumeLayout(False)
        Me.gbTaskname.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabSource.ResumeLayout(False)
        Me.tabSource.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFilters.ResumeLayout(False)
        Me.tabFilters.PerformLayout()
        Me.tabSchedule.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabExport.ResumeLayout(False)
        Me.tabExport.PerformLayout()
        Me.gbExport.ResumeLayout(False)
        Me.gbExport.PerformLayout()
        CType(Me.picExport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCopy.ResumeLayout(False)
        Me.tabCopy.PerformLayout()
        Me.gbCopy.ResumeLayout(False)
        Me.gbCopy.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabForward.ResumeLayout(False)
        Me.tabForward.PerformLayout()
        Me.gbForward.ResumeLayout(False)
        Me.gbForward.PerformLayout()
        CType(Me.picForward1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotify.ResumeLayout(False)
        Me.tabNotify.PerformLayout()
        Me.gbNotify.ResumeLayout(False)
        Me.gbNotify.PerformLayout()
        CType(Me.picNotify3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotify2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotify1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMove.ResumeLayout(False)
        Me.tabMove.PerformLayout()
        Me.gbMove.ResumeLayout(False)
        Me.gbMove.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMove1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
