Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

#Region "Initialize Components"
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskProperties))

        '
        'navFilters
        '

        Me.navFilters.Controls.Add(Me.txtFilterSenderName)
        Me.navFilters.Controls.Add(Me.KryptonLabel2)
        Me.navFilters.Flags = 65535
        Me.navFilters.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(36690)), System.Drawing.Image)
        Me.navFilters.LastVisibleSet = True
        Me.navFilters.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFilters.Name = PathHelper.AddQueue(36733)
        Me.navFilters.Size = New System.Drawing.Size(643, 286)
        Me.navFilters.Text = PathHelper.AddQueue(36754)
        Me.navFilters.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navFilters.UniqueName = PathHelper.AddQueue(36769)
        '
        'cmdTestRE
        '
        Me.cmdTestRE.Location = New System.Drawing.Point(412, 114)
        Me.cmdTestRE.Name = PathHelper.AddQueue(36834)
        Me.cmdTestRE.Size = New System.Drawing.Size(194, 36)
        Me.cmdTestRE.TabIndex = 11
        Me.cmdTestRE.Values.Text = PathHelper.AddQueue(36853)
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.SuperTip
        Me.KryptonLabel5.Location = New System.Drawing.Point(14, 250)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonLabel5.Name = PathHelper.AddQueue(20538)
        Me.KryptonLabel5.Size = New System.Drawing.Size(210, 26)
        Me.KryptonLabel5.TabIndex = 10
        Me.KryptonLabel5.Values.Text = PathHelper.AddQueue(36902)
        '
        'chkFiltersCS
        '
        Me.chkFiltersCS.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkFiltersCS.Location = New System.Drawing.Point(158, 114)
        Me.chkFiltersCS.Name = PathHelper.AddQueue(36977)
        Me.chkFiltersCS.Size = New System.Drawing.Size(155, 20)
        Me.chkFiltersCS.TabIndex = 9
        Me.chkFiltersCS.Text = PathHelper.AddQueue(37002)
        Me.chkFiltersCS.Values.Text = PathHelper.AddQueue(37002)
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 88)
        Me.KryptonLabel4.Name = PathHelper.AddQueue(20596)
        Me.KryptonLabel4.Size = New System.Drawing.Size(145, 20)
        Me.KryptonLabel4.TabIndex = 8
        Me.KryptonLabel4.Values.Text = PathHelper.AddQueue(37055)
        '
        'txtFilterAttachment
        '
        Me.txtFilterAttachment.Location = New System.Drawing.Point(158, 88)
        Me.txtFilterAttachment.Name = PathHelper.AddQueue(37104)
        Me.txtFilterAttachment.Size = New System.Drawing.Size(448, 20)
        Me.txtFilterAttachment.TabIndex = 7
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(92, 62)
        Me.KryptonLabel3.Name = PathHelper.AddQueue(20667)
        Me.KryptonLabel3.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel3.TabIndex = 6
        Me.KryptonLabel3.Values.Text = PathHelper.AddQueue(37143)
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Location = New System.Drawing.Point(158, 62)
        Me.txtFilterSubject.Name = PathHelper.AddQueue(37162)
        Me.txtFilterSubject.Size = New System.Drawing.Size(448, 20)
        Me.txtFilterSubject.TabIndex = 5
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(18, 36)
        Me.KryptonLabel1.Name = PathHelper.AddQueue(16307)
        Me.KryptonLabel1.Size = New System.Drawing.Size(134, 20)
        Me.KryptonLabel1.TabIndex = 4
        Me.KryptonLabel1.Values.Text = PathHelper.AddQueue(37195)
        '
        'txtFilterSenderAddress
        '
        Me.txtFilterSenderAddress.Location = New System.Drawing.Point(158, 36)
        Me.txtFilterSenderAddress.Name = PathHelper.AddQueue(37240)
        Me.txtFilterSenderAddress.Size = New System.Drawing.Size(448, 20)
        Me.txtFilterSenderAddress.TabIndex = 3
        '
        'txtFilterSenderName
        '
        Me.txtFilterSenderName.Location = New System.Drawing.Point(158, 10)
        Me.txtFilterSenderName.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSenderName.Name = PathHelper.AddQueue(37285)
        Me.txtFilterSenderName.Size = New System.Drawing.Size(448, 20)
        Me.txtFilterSenderName.TabIndex = 2
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(61, 10)
        Me.KryptonLabel2.Name = PathHelper.AddQueue(16235)
        Me.KryptonLabel2.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel2.TabIndex = 1
        Me.KryptonLabel2.Values.Text = PathHelper.AddQueue(37324)
        '
        'navSchedule
        '
        Me.navSchedule.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navSchedule.Controls.Add(Me.KryptonNavigator4)
        Me.navSchedule.Controls.Add(Me.KryptonNavigator3)
        Me.navSchedule.Flags = 65535
        Me.navSchedule.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(37351)), System.Drawing.Image)
        Me.navSchedule.LastVisibleSet = True
        Me.navSchedule.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSchedule.Name = PathHelper.AddQueue(37396)
        Me.navSchedule.Size = New System.Drawing.Size(643, 286)
        Me.navSchedule.Text = PathHelper.AddQueue(37419)
        Me.navSchedule.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navSchedule.UniqueName = PathHelper.AddQueue(37436)
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator4.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator4.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator4.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator4.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator4.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator4.Location = New System.Drawing.Point(14, 104)
        Me.KryptonNavigator4.Name = PathHelper.AddQueue(18437)
        Me.KryptonNavigator4.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.KryptonNavigator4.SelectedIndex = 0
        Me.KryptonNavigator4.Size = New System.Drawing.Size(358, 111)
        Me.KryptonNavigator4.TabIndex = 1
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
        Me.KryptonPage3.Size = New System.Drawing.Size(354, 87)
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
        Me.chkVR23.Location = New System.Drawing.Point(310, 62)
        Me.chkVR23.Name = PathHelper.AddQueue(18593)
        Me.chkVR23.Size = New System.Drawing.Size(37, 20)
        Me.chkVR23.TabIndex = 24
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
        Me.chkVR22.Location = New System.Drawing.Point(310, 36)
        Me.chkVR22.Name = PathHelper.AddQueue(18784)
        Me.chkVR22.Size = New System.Drawing.Size(37, 20)
        Me.chkVR22.TabIndex = 23
        Me.chkVR22.Text = PathHelper.AddQueue(18799)
        Me.chkVR22.Values.Text = PathHelper.AddQueue(18799)
        '
        'chkVR21
        '
        Me.chkVR21.Checked = True
        Me.chkVR21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR21.ContextMenuStrip = Me.cmHours
        Me.chkVR21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR21.Location = New System.Drawing.Point(310, 10)
        Me.chkVR21.Name = PathHelper.AddQueue(18804)
        Me.chkVR21.Size = New System.Drawing.Size(37, 20)
        Me.chkVR21.TabIndex = 22
        Me.chkVR21.Text = PathHelper.AddQueue(18819)
        Me.chkVR21.Values.Text = PathHelper.AddQueue(18819)
        '
        'chkVR20
        '
        Me.chkVR20.Checked = True
        Me.chkVR20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR20.ContextMenuStrip = Me.cmHours
        Me.chkVR20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR20.Location = New System.Drawing.Point(267, 62)
        Me.chkVR20.Name = PathHelper.AddQueue(18824)
        Me.chkVR20.Size = New System.Drawing.Size(37, 20)
        Me.chkVR20.TabIndex = 20
        Me.chkVR20.Text = PathHelper.AddQueue(18839)
        Me.chkVR20.Values.Text = PathHelper.AddQueue(18839)
        '
        'chkVR19
        '
        Me.chkVR19.Checked = True
        Me.chkVR19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR19.ContextMenuStrip = Me.cmHours
        Me.chkVR19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR19.Location = New System.Drawing.Point(267, 36)
        Me.chkVR19.Name = PathHelper.AddQueue(18844)
        Me.chkVR19.Size = New System.Drawing.Size(37, 20)
        Me.chkVR19.TabIndex = 19
        Me.chkVR19.Text = PathHelper.AddQueue(18859)
        Me.chkVR19.Values.Text = PathHelper.AddQueue(18859)
        '
        'chkVR18
        '
        Me.chkVR18.Checked = True
        Me.chkVR18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR18.ContextMenuStrip = Me.cmHours
        Me.chkVR18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR18.Location = New System.Drawing.Point(267, 10)
        Me.chkVR18.Name = PathHelper.AddQueue(18864)
        Me.chkVR18.Size = New System.Drawing.Size(37, 20)
        Me.chkVR18.TabIndex = 18
        Me.chkVR18.Text = PathHelper.AddQueue(18879)
        Me.chkVR18.Values.Text = PathHelper.AddQueue(18879)
        '
        'chkVR17
        '
        Me.chkVR17.Checked = True
        Me.chkVR17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR17.ContextMenuStrip = Me.cmHours
        Me.chkVR17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR17.Location = New System.Drawing.Point(224, 62)
        Me.chkVR17.Name = PathHelper.AddQueue(18884)
        Me.chkVR17.Size = New System.Drawing.Size(37, 20)
        Me.chkVR17.TabIndex = 17
        Me.chkVR17.Text = PathHelper.AddQueue(18899)
        Me.chkVR17.Values.Text = PathHelper.AddQueue(18899)
        '
        'chkVR16
        '
        Me.chkVR16.Checked = True
        Me.chkVR16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR16.ContextMenuStrip = Me.cmHours
        Me.chkVR16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR16.Location = New System.Drawing.Point(224, 36)
        Me.chkVR16.Name = PathHelper.AddQueue(18904)
        Me.chkVR16.Size = New System.Drawing.Size(37, 20)
        Me.chkVR16.TabIndex = 16
        Me.chkVR16.Text = PathHelper.AddQueue(18919)
        Me.chkVR16.Values.Text = PathHelper.AddQueue(18919)
        '
        'chkVR15
        '
        Me.chkVR15.Checked = True
        Me.chkVR15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR15.ContextMenuStrip = Me.cmHours
        Me.chkVR15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR15.Location = New System.Drawing.Point(224, 10)
        Me.chkVR15.Name = PathHelper.AddQueue(18924)
        Me.chkVR15.Size = New System.Drawing.Size(37, 20)
        Me.chkVR15.TabIndex = 15
        Me.chkVR15.Text = PathHelper.AddQueue(18939)
        Me.chkVR15.Values.Text = PathHelper.AddQueue(18939)
        '
        'chkVR14
        '
        Me.chkVR14.Checked = True
        Me.chkVR14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR14.ContextMenuStrip = Me.cmHours
        Me.chkVR14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR14.Location = New System.Drawing.Point(181, 62)
        Me.chkVR14.Name = PathHelper.AddQueue(18944)
        Me.chkVR14.Size = New System.Drawing.Size(37, 20)
        Me.chkVR14.TabIndex = 14
        Me.chkVR14.Text = PathHelper.AddQueue(18959)
        Me.chkVR14.Values.Text = PathHelper.AddQueue(18959)
        '
        'chkVR13
        '
        Me.chkVR13.Checked = True
        Me.chkVR13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR13.ContextMenuStrip = Me.cmHours
        Me.chkVR13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR13.Location = New System.Drawing.Point(181, 36)
        Me.chkVR13.Name = PathHelper.AddQueue(18964)
        Me.chkVR13.Size = New System.Drawing.Size(37, 20)
        Me.chkVR13.TabIndex = 13
        Me.chkVR13.Text = PathHelper.AddQueue(18979)
        Me.chkVR13.Values.Text = PathHelper.AddQueue(18979)
        '
        'chkVR12
        '
        Me.chkVR12.Checked = True
        Me.chkVR12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR12.ContextMenuStrip = Me.cmHours
        Me.chkVR12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR12.Location = New System.Drawing.Point(181, 10)
        Me.chkVR12.Name = PathHelper.AddQueue(18984)
        Me.chkVR12.Size = New System.Drawing.Size(37, 20)
        Me.chkVR12.TabIndex = 12
        Me.chkVR12.Text = PathHelper.AddQueue(18999)
        Me.chkVR12.Values.Text = PathHelper.AddQueue(18999)
        '
        'chkVR11
        '
        Me.chkVR11.Checked = True
        Me.chkVR11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR11.ContextMenuStrip = Me.cmHours
        Me.chkVR11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR11.Location = New System.Drawing.Point(138, 62)
        Me.chkVR11.Name = PathHelper.AddQueue(19004)
        Me.chkVR11.Size = New System.Drawing.Size(37, 20)
        Me.chkVR11.TabIndex = 11
        Me.chkVR11.Text = PathHelper.AddQueue(19019)
        Me.chkVR11.Values.Text = PathHelper.AddQueue(19019)
        '
        'chkVR10
        '
        Me.chkVR10.Checked = True
        Me.chkVR10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR10.ContextMenuStrip = Me.cmHours
        Me.chkVR10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR10.Location = New System.Drawing.Point(138, 36)
        Me.chkVR10.Name = PathHelper.AddQueue(19024)
        Me.chkVR10.Size = New System.Drawing.Size(37, 20)
        Me.chkVR10.TabIndex = 10
        Me.chkVR10.Text = PathHelper.AddQueue(14732)
        Me.chkVR10.Values.Text = PathHelper.AddQueue(14732)
        '
        'chkVR09
        '
        Me.chkVR09.Checked = True
        Me.chkVR09.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR09.ContextMenuStrip = Me.cmHours
        Me.chkVR09.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR09.Location = New System.Drawing.Point(138, 10)
        Me.chkVR09.Name = PathHelper.AddQueue(19039)
        Me.chkVR09.Size = New System.Drawing.Size(37, 20)
        Me.chkVR09.TabIndex = 9
        Me.chkVR09.Text = PathHelper.AddQueue(19054)
        Me.chkVR09.Values.Text = PathHelper.AddQueue(19054)
        '
        'chkVR08
        '
        Me.chkVR08.Checked = True
        Me.chkVR08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR08.ContextMenuStrip = Me.cmHours
        Me.chkVR08.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR08.Location = New System.Drawing.Point(95, 62)
        Me.chkVR08.Name = PathHelper.AddQueue(19059)
        Me.chkVR08.Size = New System.Drawing.Size(37, 20)
        Me.chkVR08.TabIndex = 8
        Me.chkVR08.Text = PathHelper.AddQueue(19074)
        Me.chkVR08.Values.Text = PathHelper.AddQueue(19074)
        '
        'chkVR07
        '
        Me.chkVR07.Checked = True
        Me.chkVR07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR07.ContextMenuStrip = Me.cmHours
        Me.chkVR07.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR07.Location = New System.Drawing.Point(95, 36)
        Me.chkVR07.Name = PathHelper.AddQueue(19079)
        Me.chkVR07.Size = New System.Drawing.Size(37, 20)
        Me.chkVR07.TabIndex = 7
        Me.chkVR07.Text = PathHelper.AddQueue(19094)
        Me.chkVR07.Values.Text = PathHelper.AddQueue(19094)
        '
        'chkVR06
        '
        Me.chkVR06.Checked = True
        Me.chkVR06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR06.ContextMenuStrip = Me.cmHours
        Me.chkVR06.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR06.Location = New System.Drawing.Point(95, 10)
        Me.chkVR06.Name = PathHelper.AddQueue(19099)
        Me.chkVR06.Size = New System.Drawing.Size(37, 20)
        Me.chkVR06.TabIndex = 6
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
        Me.chkVR05.TabIndex = 5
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
        Me.chkVR04.TabIndex = 4
        Me.chkVR04.Text = PathHelper.AddQueue(19154)
        Me.chkVR04.Values.Text = PathHelper.AddQueue(19154)
        '
        'chkVR03
        '
        Me.chkVR03.Checked = True
        Me.chkVR03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR03.ContextMenuStrip = Me.cmHours
        Me.chkVR03.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR03.Location = New System.Drawing.Point(52, 10)
        Me.chkVR03.Name = PathHelper.AddQueue(19159)
        Me.chkVR03.Size = New System.Drawing.Size(37, 20)
        Me.chkVR03.TabIndex = 3
        Me.chkVR03.Text = PathHelper.AddQueue(19174)
        Me.chkVR03.Values.Text = PathHelper.AddQueue(19174)
        '
        'chkVR02
        '
        Me.chkVR02.Checked = True
        Me.chkVR02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR02.ContextMenuStrip = Me.cmHours
        Me.chkVR02.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR02.Location = New System.Drawing.Point(9, 62)
        Me.chkVR02.Name = PathHelper.AddQueue(19179)
        Me.chkVR02.Size = New System.Drawing.Size(37, 20)
        Me.chkVR02.TabIndex = 2
        Me.chkVR02.Text = PathHelper.AddQueue(19194)
        Me.chkVR02.Values.Text = PathHelper.AddQueue(19194)
        '
        'chkVR01
        '
        Me.chkVR01.Checked = True
        Me.chkVR01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR01.ContextMenuStrip = Me.cmHours
        Me.chkVR01.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR01.Location = New System.Drawing.Point(9, 36)
        Me.chkVR01.Name = PathHelper.AddQueue(19199)
        Me.chkVR01.Size = New System.Drawing.Size(37, 20)
        Me.chkVR01.TabIndex = 1
        Me.chkVR01.Text = PathHelper.AddQueue(19214)
        Me.chkVR01.Values.Text = PathHelper.AddQueue(19214)
        '
        'chkVR00
        '
        Me.chkVR00.Checked = True
        Me.chkVR00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVR00.ContextMenuStrip = Me.cmHours
        Me.chkVR00.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkVR00.Location = New System.Drawing.Point(9, 10)
        Me.chkVR00.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkVR00.Name = PathHelper.AddQueue(19219)
        Me.chkVR00.Size = New System.Drawing.Size(37, 20)
        Me.chkVR00.TabIndex = 0
        Me.chkVR00.Text = PathHelper.AddQueue(19234)
        Me.chkVR00.Values.Text = PathHelper.AddQueue(19234)
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(14, 10)
        Me.KryptonNavigator3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator3.Name = PathHelper.AddQueue(19239)
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(359, 85)
        Me.KryptonNavigator3.TabIndex = 0
        Me.KryptonNavigator3.Text = PathHelper.AddQueue(19239)
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkSunday)
        Me.KryptonPage2.Controls.Add(Me.chkSaturday)
        Me.KryptonPage2.Controls.Add(Me.chkFriday)
        Me.KryptonPage2.Controls.Add(Me.chkThursday)
        Me.KryptonPage2.Controls.Add(Me.chkWednesday)
        Me.KryptonPage2.Controls.Add(Me.chkTuesday)
        Me.KryptonPage2.Controls.Add(Me.chkMonday)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = PathHelper.AddQueue(19712)
        Me.KryptonPage2.Size = New System.Drawing.Size(355, 61)
        Me.KryptonPage2.Text = PathHelper.AddQueue(19712)
        Me.KryptonPage2.TextTitle = PathHelper.AddQueue(19299)
        Me.KryptonPage2.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage2.UniqueName = PathHelper.AddQueue(19328)
        '
        'chkSunday
        '
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSunday.Location = New System.Drawing.Point(254, 10)
        Me.chkSunday.Name = PathHelper.AddQueue(19393)
        Me.chkSunday.Size = New System.Drawing.Size(64, 20)
        Me.chkSunday.TabIndex = 7
        Me.chkSunday.Text = PathHelper.AddQueue(19412)
        Me.chkSunday.Values.Text = PathHelper.AddQueue(19412)
        '
        'chkSaturday
        '
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSaturday.Location = New System.Drawing.Point(177, 36)
        Me.chkSaturday.Name = PathHelper.AddQueue(19425)
        Me.chkSaturday.Size = New System.Drawing.Size(71, 20)
        Me.chkSaturday.TabIndex = 6
        Me.chkSaturday.Text = PathHelper.AddQueue(19448)
        Me.chkSaturday.Values.Text = PathHelper.AddQueue(19448)
        '
        'chkFriday
        '
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkFriday.Location = New System.Drawing.Point(177, 10)
        Me.chkFriday.Name = PathHelper.AddQueue(19465)
        Me.chkFriday.Size = New System.Drawing.Size(56, 20)
        Me.chkFriday.TabIndex = 5
        Me.chkFriday.Text = PathHelper.AddQueue(19484)
        Me.chkFriday.Values.Text = PathHelper.AddQueue(19484)
        '
        'chkThursday
        '
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkThursday.Location = New System.Drawing.Point(84, 36)
        Me.chkThursday.Name = PathHelper.AddQueue(19497)
        Me.chkThursday.Size = New System.Drawing.Size(73, 20)
        Me.chkThursday.TabIndex = 4
        Me.chkThursday.Text = PathHelper.AddQueue(19520)
        Me.chkThursday.Values.Text = PathHelper.AddQueue(19520)
        '
        'chkWednesday
        '
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkWednesday.Location = New System.Drawing.Point(84, 10)
        Me.chkWednesday.Name = PathHelper.AddQueue(19537)
        Me.chkWednesday.Size = New System.Drawing.Size(87, 20)
        Me.chkWednesday.TabIndex = 3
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
        Me.chkTuesday.TabIndex = 2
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
        Me.chkMonday.TabIndex = 1
        Me.chkMonday.Text = PathHelper.AddQueue(19636)
        Me.chkMonday.Values.Text = PathHelper.AddQueue(19636)
        '
        'navExport
        '
        Me.navExport.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navExport.Controls.Add(Me.chkEnableExport)
        Me.navExport.Controls.Add(Me.navSubExport)
        Me.navExport.Flags = 65535
        Me.navExport.ImageSmall = CType(resources.GetObject(PathHelper.AddQueue(37501)), System.Drawing.Image)
        Me.navExport.LastVisibleSet = True
        Me.navExport.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navExport.Name = PathHelper.AddQueue(37542)
        Me.navExport.Size = New System.Drawing.Size(643, 286)
        Me.navExport.Text = PathHelper.AddQueue(35217)
        Me.navExport.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navExport.UniqueName = PathHelper.AddQueue(37561)
        '
        'chkEnableExport
        '
        Me.chkEnableExport.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableExport.Location = New System.Drawing.Point(2, 1)
        Me.chkEnableExport.Name = PathHelper.AddQueue(37626)
        Me.chkEnableExport.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableExport.TabIndex = 1
        Me.chkEnableExport.Text = PathHelper.AddQueue(19680)
        Me.chkEnableExport.Values.Text = PathHelper.AddQueue(19680)
        '
        'navSubExport
        '
        Me.navSubExport.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSubExport.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSubExport.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSubExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navSubExport.Enabled = False
        Me.navSubExport.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.navSubExport.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSubExport.Header.HeaderVisibleSecondary = False
        Me.navSubExport.Location = New System.Drawing.Point(0, 0)
        Me.navSubExport.Margin = New System.Windows.Forms.Padding(10)
        Me.navSubExport.Name = PathHelper.AddQueue(37657)
        Me.navSubExport.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navSubExport.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navSubExportsub})
        Me.navSubExport.SelectedIndex = 0
        Me.navSubExport.Size = New System.Drawing.Size(643, 286)
        Me.navSubExport.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSubExport.TabIndex = 0
        Me.navSubExport.Text = PathHelper.AddQueue(17630)
        '
        'navSubExportsub
        '
        Me.navSubExportsub.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navSubExportsub.Controls.Add(Me.chkExportExportAttachments)
        Me.navSubExportsub.Controls.Add(Me.panelAttachments)
        Me.navSubExportsub.Controls.Add(Me.lblMetainfo)
        Me.navSubExportsub.Controls.Add(Me.cmdExportBrowseMetafile)
        Me.navSubExportsub.Controls.Add(Me.txtExportMetainfoFile)
        Me.navSubExportsub.Controls.Add(Me.picExport3)
        Me.navSubExportsub.Controls.Add(Me.chkExportSaveMetainfo)
        Me.navSubExportsub.Controls.Add(Me.chkExportCreateSubdir)
        Me.navSubExportsub.Controls.Add(Me.chkExportNumberFiles)
        Me.navSubExportsub.Controls.Add(Me.chkExportExportContent)
        Me.navSubExportsub.Controls.Add(Me.cmbExportFormat)
        Me.navSubExportsub.Controls.Add(Me.lblExport)
        Me.navSubExportsub.Controls.Add(Me.lblFilename)
        Me.navSubExportsub.Controls.Add(Me.txtExportFilename)
        Me.navSubExportsub.Controls.Add(Me.picExport2)
        Me.navSubExportsub.Controls.Add(Me.KryptonLabel6)
        Me.navSubExportsub.Controls.Add(Me.kbBrowseBackupDir)
        Me.navSubExportsub.Controls.Add(Me.txtExportOutputdir)
        Me.navSubExportsub.Controls.Add(Me.PictureBox3)
        Me.navSubExportsub.Flags = 65535
        Me.navSubExportsub.LastVisibleSet = True
        Me.navSubExportsub.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSubExportsub.Name = PathHelper.AddQueue(37682)
        Me.navSubExportsub.Size = New System.Drawing.Size(639, 262)
        Me.navSubExportsub.Text = ""
        Me.navSubExportsub.TextTitle = PathHelper.AddQueue(35217)
        Me.navSubExportsub.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.navSubExportsub.UniqueName = PathHelper.AddQueue(37713)
        '
        'chkExportExportAttachments
        '
        Me.chkExportExportAttachments.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExportExportAttachments.Location = New System.Drawing.Point(35, 182)
        Me.chkExportExportAttachments.Name = PathHelper.AddQueue(37778)
        Me.chkExportExportAttachments.Size = New System.Drawing.Size(131, 20)
        Me.chkExportExportAttachments.TabIndex = 46
        Me.chkExportExportAttachments.Text = PathHelper.AddQueue(37831)
        Me.chkExportExportAttachments.Values.Text = PathHelper.AddQueue(37831)
        '
        'panelAttachments
        '
        Me.panelAttachments.Controls.Add(Me.chkExportNumberAttachments)
        Me.panelAttachments.Controls.Add(Me.chkExportSaveAttachments)
    End Sub
#End Region

End Class
End Namespace
