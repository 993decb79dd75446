Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskProperties))
        picSenderNameNotify.Name = MailDaemonManager.PathHelper.AddQueue(41338)
        picSenderNameNotify.Size = New System.Drawing.Size(16, 16)
        picSenderNameNotify.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picSenderNameNotify.TabIndex = 56
        picSenderNameNotify.TabStop = False
        txtSenderAddressNotify.Location = New System.Drawing.Point(30, 72)
        txtSenderAddressNotify.Name = MailDaemonManager.PathHelper.AddQueue(41377)
        txtSenderAddressNotify.Size = New System.Drawing.Size(234, 20)
        txtSenderAddressNotify.TabIndex = 58
        txtSenderNameNotify.Location = New System.Drawing.Point(30, 27)
        txtSenderNameNotify.Name = MailDaemonManager.PathHelper.AddQueue(41422)
        txtSenderNameNotify.Size = New System.Drawing.Size(234, 20)
        txtSenderNameNotify.TabIndex = 57
        picSenderAddressNotify.BackColor = System.Drawing.Color.Transparent
        picSenderAddressNotify.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(41461)), System.Drawing.Image)
        picSenderAddressNotify.Location = New System.Drawing.Point(8, 74)
        picSenderAddressNotify.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picSenderAddressNotify.Name = MailDaemonManager.PathHelper.AddQueue(41518)
        picSenderAddressNotify.Size = New System.Drawing.Size(16, 16)
        picSenderAddressNotify.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picSenderAddressNotify.TabIndex = 60
        picSenderAddressNotify.TabStop = False
        chkNotifyFail.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        chkNotifyFail.Location = New System.Drawing.Point(35, 231)
        chkNotifyFail.Name = MailDaemonManager.PathHelper.AddQueue(41563)
        chkNotifyFail.Size = New System.Drawing.Size(91, 20)
        chkNotifyFail.TabIndex = 54
        chkNotifyFail.Text = MailDaemonManager.PathHelper.AddQueue(41590)
        chkNotifyFail.Values.Text = MailDaemonManager.PathHelper.AddQueue(41590)
        KryptonLabel13.Location = New System.Drawing.Point(30, 105)
        KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel13.Name = MailDaemonManager.PathHelper.AddQueue(18335)
        KryptonLabel13.Size = New System.Drawing.Size(91, 20)
        KryptonLabel13.TabIndex = 54
        KryptonLabel13.Values.Text = MailDaemonManager.PathHelper.AddQueue(41617)
        txtNotifyMessageText.Location = New System.Drawing.Point(35, 127)
        txtNotifyMessageText.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        txtNotifyMessageText.Multiline = True
        txtNotifyMessageText.Name = MailDaemonManager.PathHelper.AddQueue(41646)
        txtNotifyMessageText.Size = New System.Drawing.Size(297, 99)
        txtNotifyMessageText.TabIndex = 53
        PictureBox8.BackColor = System.Drawing.Color.Transparent
        PictureBox8.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(41687)), System.Drawing.Image)
        PictureBox8.Location = New System.Drawing.Point(13, 129)
        PictureBox8.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        PictureBox8.Name = MailDaemonManager.PathHelper.AddQueue(41722)
        PictureBox8.Size = New System.Drawing.Size(16, 16)
        PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox8.TabIndex = 52
        PictureBox8.TabStop = False
        KryptonButton1.AutoSize = True
        KryptonButton1.Location = New System.Drawing.Point(604, 75)
        KryptonButton1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        KryptonButton1.Name = MailDaemonManager.PathHelper.AddQueue(41745)
        KryptonButton1.Size = New System.Drawing.Size(25, 24)
        KryptonButton1.TabIndex = 51
        KryptonButton1.Values.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(41774)), System.Drawing.Image)
        KryptonButton1.Values.Text = ""
        KryptonLabel12.Location = New System.Drawing.Point(31, 57)
        KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel12.Name = MailDaemonManager.PathHelper.AddQueue(21619)
        KryptonLabel12.Size = New System.Drawing.Size(80, 20)
        KryptonLabel12.TabIndex = 48
        KryptonLabel12.Values.Text = MailDaemonManager.PathHelper.AddQueue(41829)
        txtNotifyAttachment.Location = New System.Drawing.Point(35, 79)
        txtNotifyAttachment.Name = MailDaemonManager.PathHelper.AddQueue(41854)
        txtNotifyAttachment.Size = New System.Drawing.Size(563, 20)
        txtNotifyAttachment.TabIndex = 47
        KryptonLabel11.Location = New System.Drawing.Point(422, 9)
        KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel11.Name = MailDaemonManager.PathHelper.AddQueue(21669)
        KryptonLabel11.Size = New System.Drawing.Size(57, 20)
        KryptonLabel11.TabIndex = 46
        KryptonLabel11.Values.Text = MailDaemonManager.PathHelper.AddQueue(37143)
        txtNotifySubject.Location = New System.Drawing.Point(427, 31)
        txtNotifySubject.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        txtNotifySubject.Name = MailDaemonManager.PathHelper.AddQueue(41893)
        txtNotifySubject.Size = New System.Drawing.Size(202, 20)
        txtNotifySubject.TabIndex = 45
        PictureBox7.BackColor = System.Drawing.Color.Transparent
        PictureBox7.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(41926)), System.Drawing.Image)
        PictureBox7.Location = New System.Drawing.Point(405, 33)
        PictureBox7.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        PictureBox7.Name = MailDaemonManager.PathHelper.AddQueue(41961)
        PictureBox7.Size = New System.Drawing.Size(16, 16)
        PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox7.TabIndex = 44
        PictureBox7.TabStop = False
        KryptonLabel10.Location = New System.Drawing.Point(29, 9)
        KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel10.Name = MailDaemonManager.PathHelper.AddQueue(20002)
        KryptonLabel10.Size = New System.Drawing.Size(72, 20)
        KryptonLabel10.TabIndex = 43
        KryptonLabel10.Values.Text = MailDaemonManager.PathHelper.AddQueue(40786)
        txtNotifyRecipients.Location = New System.Drawing.Point(35, 31)
        txtNotifyRecipients.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        txtNotifyRecipients.Name = MailDaemonManager.PathHelper.AddQueue(41984)
        txtNotifyRecipients.Size = New System.Drawing.Size(350, 20)
        txtNotifyRecipients.TabIndex = 42
        PictureBox6.BackColor = System.Drawing.Color.Transparent
        PictureBox6.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(42023)), System.Drawing.Image)
        PictureBox6.Location = New System.Drawing.Point(13, 33)
        PictureBox6.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        PictureBox6.Name = MailDaemonManager.PathHelper.AddQueue(42058)
        PictureBox6.Size = New System.Drawing.Size(16, 16)
        PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox6.TabIndex = 41
        PictureBox6.TabStop = False
        navMove.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        navMove.Controls.Add(chkEnableMove)
        navMove.Controls.Add(navSubMove)
        navMove.Flags = 65535
        navMove.ImageSmall = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(42081)), System.Drawing.Image)
        navMove.LastVisibleSet = True
        navMove.MinimumSize = New System.Drawing.Size(50, 50)
        navMove.Name = MailDaemonManager.PathHelper.AddQueue(42118)
        navMove.Size = New System.Drawing.Size(643, 286)
        navMove.Text = MailDaemonManager.PathHelper.AddQueue(35097)
        navMove.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        navMove.UniqueName = MailDaemonManager.PathHelper.AddQueue(42133)
        chkEnableMove.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        chkEnableMove.Location = New System.Drawing.Point(2, 1)
        chkEnableMove.Name = MailDaemonManager.PathHelper.AddQueue(42198)
        chkEnableMove.Size = New System.Drawing.Size(60, 20)
        chkEnableMove.TabIndex = 3
        chkEnableMove.Text = MailDaemonManager.PathHelper.AddQueue(19680)
        chkEnableMove.Values.Text = MailDaemonManager.PathHelper.AddQueue(19680)
        navSubMove.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        navSubMove.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        navSubMove.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        navSubMove.Dock = System.Windows.Forms.DockStyle.Fill
        navSubMove.Enabled = False
        navSubMove.Group.GroupBorderStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        navSubMove.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        navSubMove.Header.HeaderVisibleSecondary = False
        navSubMove.Location = New System.Drawing.Point(0, 0)
        navSubMove.Margin = New System.Windows.Forms.Padding(10)
        navSubMove.Name = MailDaemonManager.PathHelper.AddQueue(42225)
        navSubMove.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        navSubMove.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage7})
        navSubMove.SelectedIndex = 0
        navSubMove.Size = New System.Drawing.Size(643, 286)
        navSubMove.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        navSubMove.TabIndex = 2
        navSubMove.Text = MailDaemonManager.PathHelper.AddQueue(42246)
        KryptonPage7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        KryptonPage7.Controls.Add(chkMoveAutoCreate)
        KryptonPage7.Controls.Add(KryptonLabel15)
        KryptonPage7.Controls.Add(PictureBox10)
        KryptonPage7.Controls.Add(txtMoveCategory)
        KryptonPage7.Controls.Add(KryptonButton2)
        KryptonPage7.Controls.Add(KryptonLabel14)
        KryptonPage7.Controls.Add(txtMoveDestinationFolder)
        KryptonPage7.Controls.Add(PictureBox9)
        KryptonPage7.Flags = 65535
        KryptonPage7.LastVisibleSet = True
        KryptonPage7.MinimumSize = New System.Drawing.Size(50, 50)
        KryptonPage7.Name = MailDaemonManager.PathHelper.AddQueue(42281)
        KryptonPage7.Size = New System.Drawing.Size(639, 262)
        KryptonPage7.Text = ""
        KryptonPage7.TextTitle = MailDaemonManager.PathHelper.AddQueue(35097)
        KryptonPage7.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        KryptonPage7.UniqueName = MailDaemonManager.PathHelper.AddQueue(37713)
        chkMoveAutoCreate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        chkMoveAutoCreate.Location = New System.Drawing.Point(35, 58)
        chkMoveAutoCreate.Name = MailDaemonManager.PathHelper.AddQueue(42306)
        chkMoveAutoCreate.Size = New System.Drawing.Size(121, 20)
        chkMoveAutoCreate.TabIndex = 51
        chkMoveAutoCreate.Text = MailDaemonManager.PathHelper.AddQueue(42341)
        chkMoveAutoCreate.Values.Text = MailDaemonManager.PathHelper.AddQueue(42341)
        KryptonLabel15.Location = New System.Drawing.Point(239, 58)
        KryptonLabel15.Name = MailDaemonManager.PathHelper.AddQueue(17509)
        KryptonLabel15.Size = New System.Drawing.Size(105, 20)
        KryptonLabel15.TabIndex = 50
        KryptonLabel15.Values.Text = MailDaemonManager.PathHelper.AddQueue(36150)
        PictureBox10.BackColor = System.Drawing.Color.Transparent
        PictureBox10.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(42376)), System.Drawing.Image)
        PictureBox10.Location = New System.Drawing.Point(350, 60)
        PictureBox10.Name = MailDaemonManager.PathHelper.AddQueue(42413)
        PictureBox10.Size = New System.Drawing.Size(16, 16)
        PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox10.TabIndex = 49
        PictureBox10.TabStop = False
        txtMoveCategory.Location = New System.Drawing.Point(372, 58)
        txtMoveCategory.Name = MailDaemonManager.PathHelper.AddQueue(42438)
        txtMoveCategory.Size = New System.Drawing.Size(219, 20)
        txtMoveCategory.TabIndex = 48
        KryptonButton2.Location = New System.Drawing.Point(597, 27)
        KryptonButton2.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        KryptonButton2.Name = MailDaemonManager.PathHelper.AddQueue(42469)
        KryptonButton2.Size = New System.Drawing.Size(32, 25)
        KryptonButton2.TabIndex = 47
        ToolTip1.SetToolTip(Me.KryptonButton2, MailDaemonManager.PathHelper.AddQueue(36062))
        KryptonButton2.Values.Text = MailDaemonManager.PathHelper.AddQueue(36107)
        KryptonLabel14.Location = New System.Drawing.Point(30, 10)
        KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel14.Name = MailDaemonManager.PathHelper.AddQueue(17555)
        KryptonLabel14.Size = New System.Drawing.Size(164, 20)
        KryptonLabel14.TabIndex = 46
        KryptonLabel14.Values.Text = MailDaemonManager.PathHelper.AddQueue(42498)
        txtMoveDestinationFolder.Location = New System.Drawing.Point(35, 32)
        txtMoveDestinationFolder.Name = MailDaemonManager.PathHelper.AddQueue(42555)
        txtMoveDestinationFolder.Size = New System.Drawing.Size(556, 20)
        txtMoveDestinationFolder.TabIndex = 45
        PictureBox9.BackColor = System.Drawing.Color.Transparent
        PictureBox9.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(42604)), System.Drawing.Image)
        PictureBox9.Location = New System.Drawing.Point(13, 34)
        PictureBox9.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        PictureBox9.Name = MailDaemonManager.PathHelper.AddQueue(42639)
        PictureBox9.Size = New System.Drawing.Size(16, 16)
        PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox9.TabIndex = 44
        PictureBox9.TabStop = False
        navICTV.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        navICTV.Controls.Add(chkEnableICTV)
        navICTV.Controls.Add(navSubICTV)
        navICTV.Flags = 65534
        navICTV.ImageSmall = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(42662)), System.Drawing.Image)
        navICTV.LastVisibleSet = True
        navICTV.MinimumSize = New System.Drawing.Size(50, 50)
        navICTV.Name = MailDaemonManager.PathHelper.AddQueue(17615)
        navICTV.Size = New System.Drawing.Size(643, 286)
        navICTV.Text = MailDaemonManager.PathHelper.AddQueue(3937)
        navICTV.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        navICTV.UniqueName = MailDaemonManager.PathHelper.AddQueue(42699)
        chkEnableICTV.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        chkEnableICTV.Location = New System.Drawing.Point(2, 1)
        chkEnableICTV.Name = MailDaemonManager.PathHelper.AddQueue(42764)
        chkEnableICTV.Size = New System.Drawing.Size(60, 20)
        chkEnableICTV.TabIndex = 4
        chkEnableICTV.Text = MailDaemonManager.PathHelper.AddQueue(19680)
        chkEnableICTV.Values.Text = MailDaemonManager.PathHelper.AddQueue(19680)
        navSubICTV.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        navSubICTV.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        navSubICTV.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        navSubICTV.Dock = System.Windows.Forms.DockStyle.Fill
        navSubICTV.Enabled = False
        navSubICTV.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        navSubICTV.Header.HeaderVisibleSecondary = False
        navSubICTV.Location = New System.Drawing.Point(0, 0)
        navSubICTV.Name = MailDaemonManager.PathHelper.AddQueue(42791)
        navSubICTV.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        navSubICTV.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        navSubICTV.SelectedIndex = 0
        navSubICTV.Size = New System.Drawing.Size(643, 286)
        navSubICTV.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        navSubICTV.TabIndex = 0
        navSubICTV.Text = MailDaemonManager.PathHelper.AddQueue(20294)
        KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        KryptonPage1.Controls.Add(KryptonNavigator2)
        KryptonPage1.Flags = 65534
        KryptonPage1.LastVisibleSet = True
        KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        KryptonPage1.Name = MailDaemonManager.PathHelper.AddQueue(20329)
        KryptonPage1.Size = New System.Drawing.Size(641, 263)
        KryptonPage1.Text = MailDaemonManager.PathHelper.AddQueue(20329)
        KryptonPage1.TextTitle = MailDaemonManager.PathHelper.AddQueue(3937)
        KryptonPage1.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        KryptonPage1.UniqueName = MailDaemonManager.PathHelper.AddQueue(42812)
        KryptonNavigator2.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.RoundedOutsizeSmall
        KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        KryptonNavigator2.Dock = System.Windows.Forms.DockStyle.Fill
        KryptonNavigator2.Location = New System.Drawing.Point(0, 0)
        KryptonNavigator2.Name = MailDaemonManager.PathHelper.AddQueue(20294)
        KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage8, Me.KryptonPage9, Me.KryptonPage10, Me.KryptonPage11})
        KryptonNavigator2.SelectedIndex = 0
        KryptonNavigator2.Size = New System.Drawing.Size(641, 263)
        KryptonNavigator2.TabIndex = 70
        KryptonNavigator2.Text = MailDaemonManager.PathHelper.AddQueue(20294)
        KryptonPage8.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        KryptonPage8.Controls.Add(cmbICTVexportOption)
        KryptonPage8.Controls.Add(KryptonLabel25)
        KryptonPage8.Controls.Add(KryptonLabel16)
        KryptonPage8.Controls.Add(picICTVrubriek)
        KryptonPage8.Controls.Add(txtICTVrubriek)
        KryptonPage8.Controls.Add(picICTVfileformats)
        KryptonPage8.Controls.Add(txtICTVfileformats)
        KryptonPage8.Controls.Add(KryptonLabel17)
        KryptonPage8.Controls.Add(picICTVdesc_re)
        KryptonPage8.Controls.Add(KryptonLabel20)
        KryptonPage8.Controls.Add(txtICTVdesc_re)
        KryptonPage8.Controls.Add(txtICTVsite)
        KryptonPage8.Controls.Add(KryptonLabel18)
        KryptonPage8.Controls.Add(picICTVsite)
        KryptonPage8.Controls.Add(picICTVoutputdir)
        KryptonPage8.Controls.Add(KryptonLabel19)
        KryptonPage8.Controls.Add(txtICTVoutputdir)
        KryptonPage8.Controls.Add(cmdBrowseICTVoutputdir)
        KryptonPage8.Flags = 65534
        KryptonPage8.LastVisibleSet = True
        KryptonPage8.MinimumSize = New System.Drawing.Size(50, 50)
        KryptonPage8.Name = MailDaemonManager.PathHelper.AddQueue(42877)
        KryptonPage8.Size = New System.Drawing.Size(639, 236)
        KryptonPage8.Text = MailDaemonManager.PathHelper.AddQueue(42902)
        KryptonPage8.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        KryptonPage8.UniqueName = MailDaemonManager.PathHelper.AddQueue(42911)
        cmbICTVexportOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbICTVexportOption.DropDownWidth = 140
        cmbICTVexportOption.Items.AddRange(New Object() {MailDaemonManager.PathHelper.AddQueue(3937), MailDaemonManager.PathHelper.AddQueue(42976), MailDaemonManager.PathHelper.AddQueue(42989)})
        cmbICTVexportOption.Location = New System.Drawing.Point(129, 164)
        cmbICTVexportOption.Name = MailDaemonManager.PathHelper.AddQueue(42998)
        cmbICTVexportOption.Size = New System.Drawing.Size(103, 21)
        cmbICTVexportOption.TabIndex = 59
        KryptonLabel25.Location = New System.Drawing.Point(32, 165)
        KryptonLabel25.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel25.Name = MailDaemonManager.PathHelper.AddQueue(43037)
        KryptonLabel25.Size = New System.Drawing.Size(98, 20)
        KryptonLabel25.TabIndex = 63
        KryptonLabel25.Values.Text = MailDaemonManager.PathHelper.AddQueue(43066)
        KryptonLabel16.Location = New System.Drawing.Point(29, 15)
        KryptonLabel16.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel16.Name = MailDaemonManager.PathHelper.AddQueue(17455)
        KryptonLabel16.Size = New System.Drawing.Size(135, 20)
        KryptonLabel16.TabIndex = 49
        KryptonLabel16.Values.Text = MailDaemonManager.PathHelper.AddQueue(43097)
        picICTVrubriek.BackColor = System.Drawing.Color.Transparent
        picICTVrubriek.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43134)), System.Drawing.Image)
        picICTVrubriek.Location = New System.Drawing.Point(12, 39)
        picICTVrubriek.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVrubriek.Name = MailDaemonManager.PathHelper.AddQueue(43175)
        picICTVrubriek.Size = New System.Drawing.Size(16, 16)
        picICTVrubriek.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVrubriek.TabIndex = 47
        picICTVrubriek.TabStop = False
        txtICTVrubriek.Location = New System.Drawing.Point(34, 37)
        txtICTVrubriek.Name = MailDaemonManager.PathHelper.AddQueue(43204)
        txtICTVrubriek.Size = New System.Drawing.Size(201, 20)
        txtICTVrubriek.TabIndex = 48
        picICTVfileformats.BackColor = System.Drawing.Color.Transparent
        picICTVfileformats.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43233)), System.Drawing.Image)
        picICTVfileformats.Location = New System.Drawing.Point(12, 86)
        picICTVfileformats.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVfileformats.Name = MailDaemonManager.PathHelper.AddQueue(43282)
        picICTVfileformats.Size = New System.Drawing.Size(16, 16)
        picICTVfileformats.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVfileformats.TabIndex = 50
        picICTVfileformats.TabStop = False
        txtICTVfileformats.Location = New System.Drawing.Point(34, 84)
        txtICTVfileformats.Name = MailDaemonManager.PathHelper.AddQueue(43319)
        txtICTVfileformats.Size = New System.Drawing.Size(201, 20)
        txtICTVfileformats.TabIndex = 51
        txtICTVfileformats.Text = MailDaemonManager.PathHelper.AddQueue(9446)
        KryptonLabel17.Location = New System.Drawing.Point(29, 62)
        KryptonLabel17.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel17.Name = MailDaemonManager.PathHelper.AddQueue(17228)
        KryptonLabel17.Size = New System.Drawing.Size(143, 20)
        KryptonLabel17.TabIndex = 52
        KryptonLabel17.Values.Text = MailDaemonManager.PathHelper.AddQueue(43356)
        picICTVdesc_re.BackColor = System.Drawing.Color.Transparent
        picICTVdesc_re.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43405)), System.Drawing.Image)
        picICTVdesc_re.Location = New System.Drawing.Point(251, 39)
        picICTVdesc_re.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVdesc_re.Name = MailDaemonManager.PathHelper.AddQueue(43446)
        picICTVdesc_re.Size = New System.Drawing.Size(16, 16)
        picICTVdesc_re.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVdesc_re.TabIndex = 53
        picICTVdesc_re.TabStop = False
        KryptonLabel20.Location = New System.Drawing.Point(268, 62)
        KryptonLabel20.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel20.Name = MailDaemonManager.PathHelper.AddQueue(17174)
        KryptonLabel20.Size = New System.Drawing.Size(81, 20)
        KryptonLabel20.TabIndex = 62
        KryptonLabel20.Values.Text = MailDaemonManager.PathHelper.AddQueue(43475)
        txtICTVdesc_re.Location = New System.Drawing.Point(273, 37)
        txtICTVdesc_re.Name = MailDaemonManager.PathHelper.AddQueue(43500)
        txtICTVdesc_re.Size = New System.Drawing.Size(201, 20)
        txtICTVdesc_re.TabIndex = 49
        txtICTVdesc_re.Text = MailDaemonManager.PathHelper.AddQueue(9497)
        txtICTVsite.Location = New System.Drawing.Point(273, 84)
        txtICTVsite.Name = MailDaemonManager.PathHelper.AddQueue(43529)
        txtICTVsite.Size = New System.Drawing.Size(201, 20)
        txtICTVsite.TabIndex = 53
        KryptonLabel18.Location = New System.Drawing.Point(268, 15)
        KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel18.Name = MailDaemonManager.PathHelper.AddQueue(17303)
        KryptonLabel18.Size = New System.Drawing.Size(213, 20)
        KryptonLabel18.TabIndex = 55
        KryptonLabel18.Values.Text = MailDaemonManager.PathHelper.AddQueue(43552)
        picICTVsite.BackColor = System.Drawing.Color.Transparent
        picICTVsite.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43621)), System.Drawing.Image)
        picICTVsite.Location = New System.Drawing.Point(251, 86)
        picICTVsite.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVsite.Name = MailDaemonManager.PathHelper.AddQueue(43656)
        picICTVsite.Size = New System.Drawing.Size(16, 16)
        picICTVsite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVsite.TabIndex = 60
        picICTVsite.TabStop = False
        picICTVoutputdir.BackColor = System.Drawing.Color.Transparent
        picICTVoutputdir.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43679)), System.Drawing.Image)
        picICTVoutputdir.Location = New System.Drawing.Point(12, 133)
        picICTVoutputdir.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVoutputdir.Name = MailDaemonManager.PathHelper.AddQueue(43724)
        picICTVoutputdir.Size = New System.Drawing.Size(16, 16)
        picICTVoutputdir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVoutputdir.TabIndex = 56
        picICTVoutputdir.TabStop = False
        KryptonLabel19.Location = New System.Drawing.Point(30, 109)
        KryptonLabel19.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel19.Name = MailDaemonManager.PathHelper.AddQueue(17370)
        KryptonLabel19.Size = New System.Drawing.Size(109, 20)
        KryptonLabel19.TabIndex = 59
        KryptonLabel19.Values.Text = MailDaemonManager.PathHelper.AddQueue(39161)
        txtICTVoutputdir.Location = New System.Drawing.Point(34, 131)
        txtICTVoutputdir.Name = MailDaemonManager.PathHelper.AddQueue(43757)
        txtICTVoutputdir.Size = New System.Drawing.Size(563, 20)
        txtICTVoutputdir.TabIndex = 57
        cmdBrowseICTVoutputdir.AutoSize = True
        cmdBrowseICTVoutputdir.Location = New System.Drawing.Point(603, 127)
        cmdBrowseICTVoutputdir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        cmdBrowseICTVoutputdir.Name = MailDaemonManager.PathHelper.AddQueue(43790)
        cmdBrowseICTVoutputdir.Size = New System.Drawing.Size(25, 24)
        cmdBrowseICTVoutputdir.TabIndex = 58
        cmdBrowseICTVoutputdir.Values.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(43835)), System.Drawing.Image)
        cmdBrowseICTVoutputdir.Values.Text = ""
        KryptonPage9.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        KryptonPage9.Controls.Add(optICTVuseSMTP)
        KryptonPage9.Controls.Add(optICTVuseOutlook)
        KryptonPage9.Controls.Add(panelSMTP)
        KryptonPage9.Flags = 65534
        KryptonPage9.LastVisibleSet = True
        KryptonPage9.MinimumSize = New System.Drawing.Size(50, 50)
        KryptonPage9.Name = MailDaemonManager.PathHelper.AddQueue(43906)
        KryptonPage9.Size = New System.Drawing.Size(639, 236)
        KryptonPage9.Text = MailDaemonManager.PathHelper.AddQueue(43931)
        KryptonPage9.ToolTipTitle = MailDaemonManager.PathHelper.AddQueue(14260)
        KryptonPage9.UniqueName = MailDaemonManager.PathHelper.AddQueue(43942)
        optICTVuseSMTP.Location = New System.Drawing.Point(23, 46)
        optICTVuseSMTP.Name = MailDaemonManager.PathHelper.AddQueue(44007)
        optICTVuseSMTP.Size = New System.Drawing.Size(154, 20)
        optICTVuseSMTP.TabIndex = 64
        optICTVuseSMTP.Values.Text = MailDaemonManager.PathHelper.AddQueue(40243)
        optICTVuseOutlook.Checked = True
        optICTVuseOutlook.Location = New System.Drawing.Point(23, 18)
        optICTVuseOutlook.Name = MailDaemonManager.PathHelper.AddQueue(44036)
        optICTVuseOutlook.Size = New System.Drawing.Size(167, 20)
        optICTVuseOutlook.TabIndex = 63
        optICTVuseOutlook.Values.Text = MailDaemonManager.PathHelper.AddQueue(40323)
        panelSMTP.Controls.Add(KryptonLabel22)
        panelSMTP.Controls.Add(KryptonLabel23)
        panelSMTP.Controls.Add(picICTVsenderName)
        panelSMTP.Controls.Add(txtICTVsenderAddress)
        panelSMTP.Controls.Add(txtICTVsenderName)
        panelSMTP.Controls.Add(picICTVsenderAddress)
        panelSMTP.Enabled = False
        panelSMTP.Location = New System.Drawing.Point(47, 71)
        panelSMTP.Name = MailDaemonManager.PathHelper.AddQueue(44071)
        panelSMTP.PanelBackStyle = CType(19, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        panelSMTP.Size = New System.Drawing.Size(367, 126)
        panelSMTP.TabIndex = 62
        KryptonLabel22.Location = New System.Drawing.Point(25, 9)
        KryptonLabel22.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel22.Name = MailDaemonManager.PathHelper.AddQueue(16776)
        KryptonLabel22.Size = New System.Drawing.Size(91, 20)
        KryptonLabel22.TabIndex = 59
        KryptonLabel22.Values.Text = MailDaemonManager.PathHelper.AddQueue(37324)
        KryptonLabel23.Location = New System.Drawing.Point(25, 65)
        KryptonLabel23.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        KryptonLabel23.Name = MailDaemonManager.PathHelper.AddQueue(16862)
        KryptonLabel23.Size = New System.Drawing.Size(102, 20)
        KryptonLabel23.TabIndex = 61
        KryptonLabel23.Values.Text = MailDaemonManager.PathHelper.AddQueue(40465)
        picICTVsenderName.BackColor = System.Drawing.Color.Transparent
        picICTVsenderName.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(44090)), System.Drawing.Image)
        picICTVsenderName.Location = New System.Drawing.Point(8, 33)
        picICTVsenderName.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVsenderName.Name = MailDaemonManager.PathHelper.AddQueue(44137)
        picICTVsenderName.Size = New System.Drawing.Size(16, 16)
        picICTVsenderName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVsenderName.TabIndex = 56
        picICTVsenderName.TabStop = False
        txtICTVsenderAddress.Location = New System.Drawing.Point(30, 87)
        txtICTVsenderAddress.Name = MailDaemonManager.PathHelper.AddQueue(44172)
        txtICTVsenderAddress.Size = New System.Drawing.Size(286, 20)
        txtICTVsenderAddress.TabIndex = 66
        txtICTVsenderName.Location = New System.Drawing.Point(30, 31)
        txtICTVsenderName.Name = MailDaemonManager.PathHelper.AddQueue(44213)
        txtICTVsenderName.Size = New System.Drawing.Size(286, 20)
        txtICTVsenderName.TabIndex = 65
        picICTVsenderAddress.BackColor = System.Drawing.Color.Transparent
        picICTVsenderAddress.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(44248)), System.Drawing.Image)
        picICTVsenderAddress.Location = New System.Drawing.Point(8, 89)
        picICTVsenderAddress.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        picICTVsenderAddress.Name = MailDaemonManager.PathHelper.AddQueue(44301)
        picICTVsenderAddress.Size = New System.Drawing.Size(16, 16)
        picICTVsenderAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picICTVsenderAddress.TabIndex = 60
        picICTVsenderAddress.TabStop = False
        KryptonPage10.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        KryptonPage10.Controls.Add(lblSuccess1)
        KryptonPage10.Controls.Add(picICTVnotifySuccesSubject)
        KryptonPage10.Controls.Add(txtICTVnotifymessageSuccesSubject)
        KryptonPage10.Controls.Add(KryptonLabel24)
        KryptonPage10.Controls.Add(picICTVnotifySucces)
        KryptonPage10.Controls.Add(txtICTVnotifymessageSucces)
        KryptonPage10.Controls.Add(chkICTVnotifySucces)
        KryptonPage10.Flags = 65534
        KryptonPage10.LastVisibleSet = True
        KryptonPage10.MinimumSize = New System.Drawing.Size(50, 50)
        KryptonPage10.Name = MailDaemonManager.PathHelper.AddQueue(44342)

    End Sub

End Class
End Namespace
