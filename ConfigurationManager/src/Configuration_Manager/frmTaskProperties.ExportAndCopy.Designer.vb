Imports MailDaemonManager

Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskProperties))
        Me.panelAttachments.Enabled = False
        Me.panelAttachments.Location = New System.Drawing.Point(58, 197)
        Me.panelAttachments.Name = PathHelper.AddQueue(37868)
        Me.panelAttachments.PanelBackStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelAttachments.Size = New System.Drawing.Size(277, 61)
        Me.panelAttachments.TabIndex = 52
        '
        'chkExportNumberAttachments
        '
        Me.chkExportNumberAttachments.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportNumberAttachments.Location = New System.Drawing.Point(14, 37)
        Me.chkExportNumberAttachments.Name = PathHelper.AddQueue(37901)
        Me.chkExportNumberAttachments.Size = New System.Drawing.Size(260, 20)
        Me.chkExportNumberAttachments.TabIndex = 48
        Me.chkExportNumberAttachments.Text = PathHelper.AddQueue(37954)
        Me.chkExportNumberAttachments.Values.Text = PathHelper.AddQueue(37954)
        '
        'chkExportSaveAttachments
        '
        Me.chkExportSaveAttachments.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportSaveAttachments.Location = New System.Drawing.Point(14, 11)
        Me.chkExportSaveAttachments.Name = PathHelper.AddQueue(38039)
        Me.chkExportSaveAttachments.Size = New System.Drawing.Size(241, 20)
        Me.chkExportSaveAttachments.TabIndex = 47
        Me.chkExportSaveAttachments.Text = PathHelper.AddQueue(38088)
        Me.chkExportSaveAttachments.Values.Text = PathHelper.AddQueue(38088)
        '
        'lblMetainfo
        '
        Me.lblMetainfo.Enabled = False
        Me.lblMetainfo.Location = New System.Drawing.Point(368, 213)
        Me.lblMetainfo.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblMetainfo.Name = PathHelper.AddQueue(38165)
        Me.lblMetainfo.Size = New System.Drawing.Size(65, 20)
        Me.lblMetainfo.TabIndex = 51
        Me.lblMetainfo.Values.Text = PathHelper.AddQueue(38188)
        '
        'cmdExportBrowseMetafile
        '
        Me.cmdExportBrowseMetafile.AutoSize = True
        Me.cmdExportBrowseMetafile.Enabled = False
        Me.cmdExportBrowseMetafile.Location = New System.Drawing.Point(604, 231)
        Me.cmdExportBrowseMetafile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdExportBrowseMetafile.Name = PathHelper.AddQueue(38209)
        Me.cmdExportBrowseMetafile.Size = New System.Drawing.Size(25, 24)
        Me.cmdExportBrowseMetafile.TabIndex = 51
        Me.cmdExportBrowseMetafile.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(38256)), System.Drawing.Image)
        Me.cmdExportBrowseMetafile.Values.Text = ""
        '
        'txtExportMetainfoFile
        '
        Me.txtExportMetainfoFile.Enabled = False
        Me.txtExportMetainfoFile.Location = New System.Drawing.Point(373, 235)
        Me.txtExportMetainfoFile.Name = PathHelper.AddQueue(38329)
        Me.txtExportMetainfoFile.Size = New System.Drawing.Size(225, 20)
        Me.txtExportMetainfoFile.TabIndex = 50
        '
        'picExport3
        '
        Me.picExport3.BackColor = System.Drawing.Color.Transparent
        Me.picExport3.Enabled = False
        Me.picExport3.Image = CType(resources.GetObject(PathHelper.AddQueue(38372)), System.Drawing.Image)
        Me.picExport3.Location = New System.Drawing.Point(351, 237)
        Me.picExport3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picExport3.Name = PathHelper.AddQueue(38405)
        Me.picExport3.Size = New System.Drawing.Size(16, 16)
        Me.picExport3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExport3.TabIndex = 48
        Me.picExport3.TabStop = False
        '
        'chkExportSaveMetainfo
        '
        Me.chkExportSaveMetainfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportSaveMetainfo.Location = New System.Drawing.Point(373, 189)
        Me.chkExportSaveMetainfo.Name = PathHelper.AddQueue(38426)
        Me.chkExportSaveMetainfo.Size = New System.Drawing.Size(129, 20)
        Me.chkExportSaveMetainfo.TabIndex = 49
        Me.chkExportSaveMetainfo.Text = PathHelper.AddQueue(38469)
        Me.chkExportSaveMetainfo.Values.Text = PathHelper.AddQueue(38469)
        '
        'chkExportCreateSubdir
        '
        Me.chkExportCreateSubdir.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportCreateSubdir.Location = New System.Drawing.Point(35, 160)
        Me.chkExportCreateSubdir.Name = PathHelper.AddQueue(38510)
        Me.chkExportCreateSubdir.Size = New System.Drawing.Size(233, 20)
        Me.chkExportCreateSubdir.TabIndex = 45
        Me.chkExportCreateSubdir.Text = PathHelper.AddQueue(38553)
        Me.chkExportCreateSubdir.Values.Text = PathHelper.AddQueue(38553)
        '
        'chkExportNumberFiles
        '
        Me.chkExportNumberFiles.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportNumberFiles.Location = New System.Drawing.Point(35, 138)
        Me.chkExportNumberFiles.Name = PathHelper.AddQueue(38626)
        Me.chkExportNumberFiles.Size = New System.Drawing.Size(148, 20)
        Me.chkExportNumberFiles.TabIndex = 44
        Me.chkExportNumberFiles.Text = PathHelper.AddQueue(38667)
        Me.chkExportNumberFiles.Values.Text = PathHelper.AddQueue(38667)
        '
        'chkExportExportContent
        '
        Me.chkExportExportContent.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportExportContent.Location = New System.Drawing.Point(35, 116)
        Me.chkExportExportContent.Name = PathHelper.AddQueue(38710)
        Me.chkExportExportContent.Size = New System.Drawing.Size(157, 20)
        Me.chkExportExportContent.TabIndex = 43
        Me.chkExportExportContent.Text = PathHelper.AddQueue(38755)
        Me.chkExportExportContent.Values.Text = PathHelper.AddQueue(38755)
        '
        'cmbExportFormat
        '
        Me.cmbExportFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExportFormat.DropDownWidth = 142
        Me.cmbExportFormat.Enabled = False
        Me.cmbExportFormat.Items.AddRange(New Object() {PathHelper.AddQueue(38800), PathHelper.AddQueue(38823), PathHelper.AddQueue(38852), PathHelper.AddQueue(38877), PathHelper.AddQueue(38908)})
        Me.cmbExportFormat.Location = New System.Drawing.Point(432, 89)
        Me.cmbExportFormat.Name = PathHelper.AddQueue(38939)
        Me.cmbExportFormat.Size = New System.Drawing.Size(142, 21)
        Me.cmbExportFormat.TabIndex = 42
        '
        'lblExport
        '
        Me.lblExport.Enabled = False
        Me.lblExport.Location = New System.Drawing.Point(371, 90)
        Me.lblExport.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblExport.Name = PathHelper.AddQueue(38970)
        Me.lblExport.Size = New System.Drawing.Size(55, 20)
        Me.lblExport.TabIndex = 41
        Me.lblExport.Values.Text = PathHelper.AddQueue(38989)
        '
        'lblFilename
        '
        Me.lblFilename.Enabled = False
        Me.lblFilename.Location = New System.Drawing.Point(30, 68)
        Me.lblFilename.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblFilename.Name = PathHelper.AddQueue(39006)
        Me.lblFilename.Size = New System.Drawing.Size(122, 20)
        Me.lblFilename.TabIndex = 40
        Me.lblFilename.Values.Text = PathHelper.AddQueue(39029)
        '
        'txtExportFilename
        '
        Me.txtExportFilename.Enabled = False
        Me.txtExportFilename.Location = New System.Drawing.Point(35, 90)
        Me.txtExportFilename.Name = PathHelper.AddQueue(39072)
        Me.txtExportFilename.Size = New System.Drawing.Size(330, 20)
        Me.txtExportFilename.TabIndex = 39
        '
        'picExport2
        '
        Me.picExport2.BackColor = System.Drawing.Color.Transparent
        Me.picExport2.Enabled = False
        Me.picExport2.Image = CType(resources.GetObject(PathHelper.AddQueue(39107)), System.Drawing.Image)
        Me.picExport2.Location = New System.Drawing.Point(13, 92)
        Me.picExport2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picExport2.Name = PathHelper.AddQueue(39140)
        Me.picExport2.Size = New System.Drawing.Size(16, 16)
        Me.picExport2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExport2.TabIndex = 38
        Me.picExport2.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(31, 13)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = PathHelper.AddQueue(20256)
        Me.KryptonLabel6.Size = New System.Drawing.Size(109, 20)
        Me.KryptonLabel6.TabIndex = 37
        Me.KryptonLabel6.Values.Text = PathHelper.AddQueue(39161)
        '
        'kbBrowseBackupDir
        '
        Me.kbBrowseBackupDir.AutoSize = True
        Me.kbBrowseBackupDir.Location = New System.Drawing.Point(604, 31)
        Me.kbBrowseBackupDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.kbBrowseBackupDir.Name = PathHelper.AddQueue(39198)
        Me.kbBrowseBackupDir.Size = New System.Drawing.Size(25, 24)
        Me.kbBrowseBackupDir.TabIndex = 36
        Me.kbBrowseBackupDir.Values.Image = CType(resources.GetObject(PathHelper.AddQueue(39233)), System.Drawing.Image)
        Me.kbBrowseBackupDir.Values.Text = ""
        '
        'txtExportOutputdir
        '
        Me.txtExportOutputdir.Location = New System.Drawing.Point(35, 35)
        Me.txtExportOutputdir.Name = PathHelper.AddQueue(39294)
        Me.txtExportOutputdir.Size = New System.Drawing.Size(563, 20)
        Me.txtExportOutputdir.TabIndex = 35
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject(PathHelper.AddQueue(39331)), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 37)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.PictureBox3.Name = PathHelper.AddQueue(39366)
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'navCopy
        '
        Me.navCopy.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCopy.Controls.Add(Me.chkEnableCopy)
        Me.navCopy.Controls.Add(Me.navSubCopy)
        Me.navCopy.Flags = 65535
        Me.navCopy.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(39389)), System.Drawing.Image)
        Me.navCopy.LastVisibleSet = True
        Me.navCopy.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCopy.Name = PathHelper.AddQueue(39426)
        Me.navCopy.Size = New System.Drawing.Size(643, 286)
        Me.navCopy.Text = PathHelper.AddQueue(35189)
        Me.navCopy.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navCopy.UniqueName = PathHelper.AddQueue(39441)
        '
        'chkEnableCopy
        '
        Me.chkEnableCopy.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableCopy.Location = New System.Drawing.Point(2, 1)
        Me.chkEnableCopy.Name = PathHelper.AddQueue(39506)
        Me.chkEnableCopy.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableCopy.TabIndex = 2
        Me.chkEnableCopy.Text = PathHelper.AddQueue(19680)
        Me.chkEnableCopy.Values.Text = PathHelper.AddQueue(19680)
        '
        'navSubCopy
        '
        Me.navSubCopy.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSubCopy.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSubCopy.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSubCopy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navSubCopy.Enabled = False
        Me.navSubCopy.Group.GroupBorderStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navSubCopy.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSubCopy.Header.HeaderVisibleSecondary = False
        Me.navSubCopy.Location = New System.Drawing.Point(0, 0)
        Me.navSubCopy.Margin = New System.Windows.Forms.Padding(10)
        Me.navSubCopy.Name = PathHelper.AddQueue(39533)
        Me.navSubCopy.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navSubCopy.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.navSubCopy.SelectedIndex = 0
        Me.navSubCopy.Size = New System.Drawing.Size(643, 286)
        Me.navSubCopy.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSubCopy.TabIndex = 1
        Me.navSubCopy.Text = PathHelper.AddQueue(16936)
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage4.Controls.Add(Me.PictureBox4)
        Me.KryptonPage4.Controls.Add(Me.txtCopyCategory)
        Me.KryptonPage4.Controls.Add(Me.chkCopyAutoCreate)
        Me.KryptonPage4.Controls.Add(Me.cmdCopyRemove)
        Me.KryptonPage4.Controls.Add(Me.cmdCopyClear)
        Me.KryptonPage4.Controls.Add(Me.cmdCopyBrowseFolder)
        Me.KryptonPage4.Controls.Add(Me.cmdCopyBrowseOutlook)
        Me.KryptonPage4.Controls.Add(Me.lbCopyFolderList)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage4.Flags = 65535
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = PathHelper.AddQueue(19274)
        Me.KryptonPage4.Size = New System.Drawing.Size(639, 262)
        Me.KryptonPage4.Text = ""
        Me.KryptonPage4.TextTitle = PathHelper.AddQueue(35189)
        Me.KryptonPage4.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage4.UniqueName = PathHelper.AddQueue(37713)
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(218, 227)
        Me.KryptonLabel8.Name = PathHelper.AddQueue(20202)
        Me.KryptonLabel8.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel8.TabIndex = 40
        Me.KryptonLabel8.Values.Text = PathHelper.AddQueue(36150)
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject(PathHelper.AddQueue(39554)), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(329, 229)
        Me.PictureBox4.Name = PathHelper.AddQueue(39589)
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 39
        Me.PictureBox4.TabStop = False
        '
        'txtCopyCategory
        '
        Me.txtCopyCategory.Location = New System.Drawing.Point(351, 227)
        Me.txtCopyCategory.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.txtCopyCategory.Name = PathHelper.AddQueue(39612)
        Me.txtCopyCategory.Size = New System.Drawing.Size(188, 20)
        Me.txtCopyCategory.TabIndex = 38
        '
        'chkCopyAutoCreate
        '
        Me.chkCopyAutoCreate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCopyAutoCreate.Location = New System.Drawing.Point(13, 227)
        Me.chkCopyAutoCreate.Name = PathHelper.AddQueue(39643)
        Me.chkCopyAutoCreate.Size = New System.Drawing.Size(134, 20)
        Me.chkCopyAutoCreate.TabIndex = 32
        Me.chkCopyAutoCreate.Text = PathHelper.AddQueue(39678)
        Me.chkCopyAutoCreate.Values.Text = PathHelper.AddQueue(39678)
        '
        'cmdCopyRemove
        '
        Me.cmdCopyRemove.Enabled = False
        Me.cmdCopyRemove.Location = New System.Drawing.Point(545, 165)
        Me.cmdCopyRemove.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCopyRemove.Name = PathHelper.AddQueue(39719)
        Me.cmdCopyRemove.Size = New System.Drawing.Size(60, 25)
        Me.cmdCopyRemove.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.cmdCopyRemove, PathHelper.AddQueue(35775))
        Me.cmdCopyRemove.Values.Text = PathHelper.AddQueue(35820)
        '
        'cmdCopyClear
        '
        Me.cmdCopyClear.Location = New System.Drawing.Point(545, 196)
        Me.cmdCopyClear.Name = PathHelper.AddQueue(39746)
        Me.cmdCopyClear.Size = New System.Drawing.Size(60, 25)
        Me.cmdCopyClear.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmdCopyClear, PathHelper.AddQueue(35862))
        Me.cmdCopyClear.Values.Text = PathHelper.AddQueue(35897)
        '
        'cmdCopyBrowseFolder
        '
        Me.cmdCopyBrowseFolder.Location = New System.Drawing.Point(545, 66)
        Me.cmdCopyBrowseFolder.Name = PathHelper.AddQueue(39771)
        Me.cmdCopyBrowseFolder.Size = New System.Drawing.Size(32, 25)
        Me.cmdCopyBrowseFolder.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.cmdCopyBrowseFolder, PathHelper.AddQueue(39810))
        Me.cmdCopyBrowseFolder.Values.Text = PathHelper.AddQueue(36010)
        '
        'cmdCopyBrowseOutlook
        '
        Me.cmdCopyBrowseOutlook.Location = New System.Drawing.Point(545, 35)
        Me.cmdCopyBrowseOutlook.Name = PathHelper.AddQueue(39853)
        Me.cmdCopyBrowseOutlook.Size = New System.Drawing.Size(32, 25)
        Me.cmdCopyBrowseOutlook.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cmdCopyBrowseOutlook, PathHelper.AddQueue(36062))
        Me.cmdCopyBrowseOutlook.Values.Text = PathHelper.AddQueue(36107)
        '
        'lbCopyFolderList
        '
        Me.lbCopyFolderList.FormattingEnabled = True
        Me.lbCopyFolderList.Location = New System.Drawing.Point(13, 35)
        Me.lbCopyFolderList.Name = PathHelper.AddQueue(39894)
        Me.lbCopyFolderList.Size = New System.Drawing.Size(526, 186)
        Me.lbCopyFolderList.TabIndex = 5
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(8, 13)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel7.Name = PathHelper.AddQueue(20229)
        Me.KryptonLabel7.Size = New System.Drawing.Size(177, 20)
        Me.KryptonLabel7.TabIndex = 0
        Me.KryptonLabel7.Values.Text = PathHelper.AddQueue(39927)
        '
        'navForward
        '
        Me.navForward.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navForward.Controls.Add(Me.chkEnableForward)
        Me.navForward.Controls.Add(Me.navSubForward)
        Me.navForward.Flags = 65535
        Me.navForward.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(39990)), System.Drawing.Image)
        Me.navForward.LastVisibleSet = True
        Me.navForward.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navForward.Name = PathHelper.AddQueue(40033)
        Me.navForward.Size = New System.Drawing.Size(643, 286)
        Me.navForward.Text = PathHelper.AddQueue(35159)
        Me.navForward.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navForward.UniqueName = PathHelper.AddQueue(40054)
        '
        'chkEnableForward
        '
        Me.chkEnableForward.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableForward.Location = New System.Drawing.Point(2, 1)
        Me.chkEnableForward.Name = PathHelper.AddQueue(40119)
        Me.chkEnableForward.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableForward.TabIndex = 3
        Me.chkEnableForward.Text = PathHelper.AddQueue(19680)
        Me.chkEnableForward.Values.Text = PathHelper.AddQueue(19680)
        '
        'navSubForward
        '
        Me.navSubForward.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSubForward.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSubForward.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSubForward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navSubForward.Enabled = False
        Me.navSubForward.Group.GroupBorderStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navSubForward.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSubForward.Header.HeaderVisibleSecondary = False
        Me.navSubForward.Location = New System.Drawing.Point(0, 0)
        Me.navSubForward.Margin = New System.Windows.Forms.Padding(10)
        Me.navSubForward.Name = PathHelper.AddQueue(40152)
        Me.navSubForward.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navSubForward.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navSubForward.SelectedIndex = 0
        Me.navSubForward.Size = New System.Drawing.Size(643, 286)
        Me.navSubForward.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSubForward.TabIndex = 2
        Me.navSubForward.Text = PathHelper.AddQueue(40179)
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.optForwardSMTP)
        Me.KryptonPage5.Controls.Add(Me.optForwardOutlook)
        Me.KryptonPage5.Controls.Add(Me.panelForwardSMTP)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage5.Controls.Add(Me.txtForwardRecipients)
        Me.KryptonPage5.Controls.Add(Me.PictureBox5)
        Me.KryptonPage5.Flags = 65535
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = PathHelper.AddQueue(17665)
        Me.KryptonPage5.Size = New System.Drawing.Size(639, 262)
        Me.KryptonPage5.Text = ""
        Me.KryptonPage5.TextTitle = PathHelper.AddQueue(35159)
        Me.KryptonPage5.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage5.UniqueName = PathHelper.AddQueue(37713)
        '
        'optForwardSMTP
        '
        Me.optForwardSMTP.Location = New System.Drawing.Point(35, 94)
        Me.optForwardSMTP.Name = PathHelper.AddQueue(40214)
        Me.optForwardSMTP.Size = New System.Drawing.Size(154, 20)
        Me.optForwardSMTP.TabIndex = 41
        Me.optForwardSMTP.Values.Text = PathHelper.AddQueue(40243)
        '
        'optForwardOutlook
        '
        Me.optForwardOutlook.Checked = True
        Me.optForwardOutlook.Location = New System.Drawing.Point(35, 66)
        Me.optForwardOutlook.Name = PathHelper.AddQueue(40288)
        Me.optForwardOutlook.Size = New System.Drawing.Size(167, 20)
        Me.optForwardOutlook.TabIndex = 40
        Me.optForwardOutlook.Values.Text = PathHelper.AddQueue(40323)
        '
        'panelForwardSMTP
        '
        Me.panelForwardSMTP.Controls.Add(Me.KryptonLabel28)
        Me.panelForwardSMTP.Controls.Add(Me.KryptonLabel29)
        Me.panelForwardSMTP.Controls.Add(Me.picForwardSenderName)
        Me.panelForwardSMTP.Controls.Add(Me.txtForwardSenderAddress)
        Me.panelForwardSMTP.Controls.Add(Me.txtForwardSenderName)
        Me.panelForwardSMTP.Controls.Add(Me.picForwardSenderAddress)
        Me.panelForwardSMTP.Enabled = False
        Me.panelForwardSMTP.Location = New System.Drawing.Point(59, 119)
        Me.panelForwardSMTP.Name = PathHelper.AddQueue(40374)
        Me.panelForwardSMTP.PanelBackStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelForwardSMTP.Size = New System.Drawing.Size(367, 126)
        Me.panelForwardSMTP.TabIndex = 65
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.Location = New System.Drawing.Point(25, 9)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel28.Name = PathHelper.AddQueue(40407)
        Me.KryptonLabel28.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel28.TabIndex = 59
        Me.KryptonLabel28.Values.Text = PathHelper.AddQueue(37324)
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(25, 65)
        Me.KryptonLabel29.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel29.Name = PathHelper.AddQueue(40436)
        Me.KryptonLabel29.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel29.TabIndex = 61
        Me.KryptonLabel29.Values.Text = PathHelper.AddQueue(40465)
        '
        'picForwardSenderName
        '
        Me.picForwardSenderName.BackColor = System.Drawing.Color.Transparent
        Me.picForwardSenderName.Image = CType(resources.GetObject(PathHelper.AddQueue(40498)), System.Drawing.Image)
        Me.picForwardSenderName.Location = New System.Drawing.Point(8, 33)
        Me.picForwardSenderName.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picForwardSenderName.Name = PathHelper.AddQueue(40551)
        Me.picForwardSenderName.Size = New System.Drawing.Size(16, 16)
        Me.picForwardSenderName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picForwardSenderName.TabIndex = 56
        Me.picForwardSenderName.TabStop = False
        '
        'txtForwardSenderAddress
        '
        Me.txtForwardSenderAddress.Location = New System.Drawing.Point(30, 87)
        Me.txtForwardSenderAddress.Name = PathHelper.AddQueue(40592)
        Me.txtForwardSenderAddress.Size = New System.Drawing.Size(286, 20)
        Me.txtForwardSenderAddress.TabIndex = 43
        '
        'txtForwardSenderName
        '
        Me.txtForwardSenderName.Location = New System.Drawing.Point(30, 31)
        Me.txtForwardSenderName.Name = PathHelper.AddQueue(40639)
        Me.txtForwardSenderName.Size = New System.Drawing.Size(286, 20)
        Me.txtForwardSenderName.TabIndex = 42
        '
        'picForwardSenderAddress
        '
        Me.picForwardSenderAddress.BackColor = System.Drawing.Color.Transparent
        Me.picForwardSenderAddress.Image = CType(resources.GetObject(PathHelper.AddQueue(40680)), System.Drawing.Image)
        Me.picForwardSenderAddress.Location = New System.Drawing.Point(8, 89)
        Me.picForwardSenderAddress.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picForwardSenderAddress.Name = PathHelper.AddQueue(40739)
        Me.picForwardSenderAddress.Size = New System.Drawing.Size(16, 16)
        Me.picForwardSenderAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picForwardSenderAddress.TabIndex = 60
        Me.picForwardSenderAddress.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(29, 13)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel9.Name = PathHelper.AddQueue(20083)
        Me.KryptonLabel9.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel9.TabIndex = 40
        Me.KryptonLabel9.Values.Text = PathHelper.AddQueue(40786)
        '
        'txtForwardRecipients
        '
        Me.txtForwardRecipients.Location = New System.Drawing.Point(35, 35)
        Me.txtForwardRecipients.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtForwardRecipients.Name = PathHelper.AddQueue(40811)
        Me.txtForwardRecipients.Size = New System.Drawing.Size(570, 20)
        Me.txtForwardRecipients.TabIndex = 39
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject(PathHelper.AddQueue(40852)), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(13, 37)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.PictureBox5.Name = PathHelper.AddQueue(40887)
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 38
        Me.PictureBox5.TabStop = False
        '
        'navNotify
        '
        Me.navNotify.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navNotify.Controls.Add(Me.chkEnableNotify)
        Me.navNotify.Controls.Add(Me.navSubNotify)
        Me.navNotify.Flags = 65535
        Me.navNotify.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(40910)), System.Drawing.Image)
        Me.navNotify.LastVisibleSet = True
        Me.navNotify.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navNotify.Name = PathHelper.AddQueue(40951)
        Me.navNotify.Size = New System.Drawing.Size(643, 286)
        Me.navNotify.Text = PathHelper.AddQueue(35125)
        Me.navNotify.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navNotify.UniqueName = PathHelper.AddQueue(40970)
        '
        'chkEnableNotify
        '
        Me.chkEnableNotify.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableNotify.Location = New System.Drawing.Point(2, 1)
        Me.chkEnableNotify.Name = PathHelper.AddQueue(41035)
        Me.chkEnableNotify.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableNotify.TabIndex = 3
        Me.chkEnableNotify.Text = PathHelper.AddQueue(19680)
        Me.chkEnableNotify.Values.Text = PathHelper.AddQueue(19680)
        '
        'navSubNotify
        '
        Me.navSubNotify.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSubNotify.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSubNotify.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSubNotify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navSubNotify.Enabled = False
        Me.navSubNotify.Group.GroupBorderStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navSubNotify.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSubNotify.Header.HeaderVisibleSecondary = False
        Me.navSubNotify.Location = New System.Drawing.Point(0, 0)
        Me.navSubNotify.Margin = New System.Windows.Forms.Padding(10)
        Me.navSubNotify.Name = PathHelper.AddQueue(41066)
        Me.navSubNotify.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navSubNotify.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.navSubNotify.SelectedIndex = 0
        Me.navSubNotify.Size = New System.Drawing.Size(643, 286)
        Me.navSubNotify.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSubNotify.TabIndex = 2
        Me.navSubNotify.Text = PathHelper.AddQueue(41091)
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.optUseSMTPNotify)
        Me.KryptonPage6.Controls.Add(Me.optUseOutlookNotify)
        Me.KryptonPage6.Controls.Add(Me.panelNotifySMTP)
        Me.KryptonPage6.Controls.Add(Me.chkNotifyFail)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage6.Controls.Add(Me.txtNotifyMessageText)
        Me.KryptonPage6.Controls.Add(Me.PictureBox8)
        Me.KryptonPage6.Controls.Add(Me.KryptonButton1)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage6.Controls.Add(Me.txtNotifyAttachment)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage6.Controls.Add(Me.txtNotifySubject)
        Me.KryptonPage6.Controls.Add(Me.PictureBox7)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage6.Controls.Add(Me.txtNotifyRecipients)
        Me.KryptonPage6.Controls.Add(Me.PictureBox6)
        Me.KryptonPage6.Flags = 65535
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = PathHelper.AddQueue(16971)
        Me.KryptonPage6.Size = New System.Drawing.Size(639, 262)
        Me.KryptonPage6.Text = ""
        Me.KryptonPage6.TextTitle = PathHelper.AddQueue(35125)
        Me.KryptonPage6.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage6.UniqueName = PathHelper.AddQueue(37713)
        '
        'optUseSMTPNotify
        '
        Me.optUseSMTPNotify.Location = New System.Drawing.Point(341, 134)
        Me.optUseSMTPNotify.Name = PathHelper.AddQueue(41126)
        Me.optUseSMTPNotify.Size = New System.Drawing.Size(154, 20)
        Me.optUseSMTPNotify.TabIndex = 56
        Me.optUseSMTPNotify.Values.Text = PathHelper.AddQueue(40243)
        '
        'optUseOutlookNotify
        '
        Me.optUseOutlookNotify.Checked = True
        Me.optUseOutlookNotify.Location = New System.Drawing.Point(341, 106)
        Me.optUseOutlookNotify.Name = PathHelper.AddQueue(41159)
        Me.optUseOutlookNotify.Size = New System.Drawing.Size(167, 20)
        Me.optUseOutlookNotify.TabIndex = 55
        Me.optUseOutlookNotify.Values.Text = PathHelper.AddQueue(40323)
        '
        'panelNotifySMTP
        '
        Me.panelNotifySMTP.Controls.Add(Me.KryptonLabel30)
        Me.panelNotifySMTP.Controls.Add(Me.KryptonLabel31)
        Me.panelNotifySMTP.Controls.Add(Me.picSenderNameNotify)
        Me.panelNotifySMTP.Controls.Add(Me.txtSenderAddressNotify)
        Me.panelNotifySMTP.Controls.Add(Me.txtSenderNameNotify)
        Me.panelNotifySMTP.Controls.Add(Me.picSenderAddressNotify)
        Me.panelNotifySMTP.Enabled = False
        Me.panelNotifySMTP.Location = New System.Drawing.Point(365, 159)
        Me.panelNotifySMTP.Name = PathHelper.AddQueue(41198)
        Me.panelNotifySMTP.PanelBackStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelNotifySMTP.Size = New System.Drawing.Size(272, 97)
        Me.panelNotifySMTP.TabIndex = 68
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.Location = New System.Drawing.Point(25, 5)
        Me.KryptonLabel30.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel30.Name = PathHelper.AddQueue(41229)
        Me.KryptonLabel30.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel30.TabIndex = 59
        Me.KryptonLabel30.Values.Text = PathHelper.AddQueue(37324)
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.Location = New System.Drawing.Point(25, 50)
        Me.KryptonLabel31.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel31.Name = PathHelper.AddQueue(41258)
        Me.KryptonLabel31.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel31.TabIndex = 61
        Me.KryptonLabel31.Values.Text = PathHelper.AddQueue(40465)
        '
        'picSenderNameNotify
        '
        Me.picSenderNameNotify.BackColor = System.Drawing.Color.Transparent
        Me.picSenderNameNotify.Image = CType(resources.GetObject(PathHelper.AddQueue(41287)), System.Drawing.Image)
        Me.picSenderNameNotify.Location = New System.Drawing.Point(8, 29)
        Me.picSenderNameNotify.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
    End Sub
End Class
End Namespace
