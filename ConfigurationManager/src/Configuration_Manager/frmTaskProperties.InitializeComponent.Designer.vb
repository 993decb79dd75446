Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskProperties))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkICTV = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMove = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkNotify = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkForward = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCopy = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExport = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navTaskname = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navSource = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtReceivedValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkUseReceivedTime = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.panelSource = New System.Windows.Forms.Panel()
        Me.cmdSourceRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdSourceClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdSourceBrowseFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdSourceBrowseOutlook = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbSource = New System.Windows.Forms.ListBox()
        Me.lblCategory = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourceCategory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseErrorFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtErrorFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkMove2Error = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSourceDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSourceMarkRead = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSourceUnreadOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.optSourceFolders = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSourceDefaultInbox = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.navFilters = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdTestRE = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkFiltersCS = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterAttachment = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtFilterSenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navSchedule = New ComponentFactory.Krypton.Navigator.KryptonPage()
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
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkSunday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSaturday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFriday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkThursday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkWednesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTuesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMonday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navExport = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableExport = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubExport = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navSubExportsub = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkExportExportAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.panelAttachments = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkExportNumberAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExportSaveAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblMetainfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdExportBrowseMetafile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtExportMetainfoFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picExport3 = New System.Windows.Forms.PictureBox()
        Me.chkExportSaveMetainfo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExportCreateSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExportNumberFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkExportExportContent = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbExportFormat = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblExport = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblFilename = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExportFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picExport2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.kbBrowseBackupDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtExportOutputdir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.navCopy = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableCopy = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubCopy = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.txtCopyCategory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkCopyAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdCopyRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCopyClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCopyBrowseFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCopyBrowseOutlook = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbCopyFolderList = New System.Windows.Forms.ListBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navForward = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableForward = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubForward = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optForwardSMTP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optForwardOutlook = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.panelForwardSMTP = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picForwardSenderName = New System.Windows.Forms.PictureBox()
        Me.txtForwardSenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtForwardSenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picForwardSenderAddress = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtForwardRecipients = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.navNotify = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableNotify = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubNotify = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optUseSMTPNotify = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optUseOutlookNotify = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.panelNotifySMTP = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSenderNameNotify = New System.Windows.Forms.PictureBox()
        Me.txtSenderAddressNotify = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSenderNameNotify = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSenderAddressNotify = New System.Windows.Forms.PictureBox()
        Me.chkNotifyFail = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNotifyMessageText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNotifyAttachment = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNotifySubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNotifyRecipients = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.navMove = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableMove = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubMove = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage7 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkMoveAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.txtMoveCategory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMoveDestinationFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.navICTV = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableICTV = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSubICTV = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage8 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbICTVexportOption = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVrubriek = New System.Windows.Forms.PictureBox()
        Me.txtICTVrubriek = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picICTVfileformats = New System.Windows.Forms.PictureBox()
        Me.txtICTVfileformats = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVdesc_re = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtICTVdesc_re = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtICTVsite = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVsite = New System.Windows.Forms.PictureBox()
        Me.picICTVoutputdir = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtICTVoutputdir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseICTVoutputdir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPage9 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optICTVuseSMTP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optICTVuseOutlook = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.panelSMTP = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVsenderName = New System.Windows.Forms.PictureBox()
        Me.txtICTVsenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtICTVsenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picICTVsenderAddress = New System.Windows.Forms.PictureBox()
        Me.KryptonPage10 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblSuccess1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVnotifySuccesSubject = New System.Windows.Forms.PictureBox()
        Me.txtICTVnotifymessageSuccesSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVnotifySucces = New System.Windows.Forms.PictureBox()
        Me.txtICTVnotifymessageSucces = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkICTVnotifySucces = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonPage11 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVnotifySubject = New System.Windows.Forms.PictureBox()
        Me.txtICTVnotifymessageSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picICTVnotify = New System.Windows.Forms.PictureBox()
        Me.txtICTVnotifymessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkICTVnotify = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.cmPopup = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.navTaskname, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navTaskname.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSource.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSource.SuspendLayout()
        CType(Me.navFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFilters.SuspendLayout()
        CType(Me.navSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSchedule.SuspendLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator4.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        Me.cmHours.SuspendLayout()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.navExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navExport.SuspendLayout()
        CType(Me.navSubExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubExport.SuspendLayout()
        CType(Me.navSubExportsub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubExportsub.SuspendLayout()
        CType(Me.panelAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelAttachments.SuspendLayout()
        CType(Me.picExport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbExportFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExport2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCopy.SuspendLayout()
        CType(Me.navSubCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubCopy.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navForward, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navForward.SuspendLayout()
        CType(Me.navSubForward, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubForward.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.panelForwardSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelForwardSMTP.SuspendLayout()
        CType(Me.picForwardSenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForwardSenderAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navNotify.SuspendLayout()
        CType(Me.navSubNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubNotify.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.panelNotifySMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelNotifySMTP.SuspendLayout()
        CType(Me.picSenderNameNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSenderAddressNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMove.SuspendLayout()
        CType(Me.navSubMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubMove.SuspendLayout()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage7.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navICTV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navICTV.SuspendLayout()
        CType(Me.navSubICTV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSubICTV.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage8.SuspendLayout()
        CType(Me.cmbICTVexportOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVrubriek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVfileformats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVdesc_re, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVsite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVoutputdir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage9.SuspendLayout()
        CType(Me.panelSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSMTP.SuspendLayout()
        CType(Me.picICTVsenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVsenderAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage10.SuspendLayout()
        CType(Me.picICTVnotifySuccesSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVnotifySucces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage11.SuspendLayout()
        CType(Me.picICTVnotifySubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picICTVnotify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.chkICTV)
        Me.KryptonPanel.Controls.Add(Me.chkMove)
        Me.KryptonPanel.Controls.Add(Me.chkNotify)
        Me.KryptonPanel.Controls.Add(Me.chkForward)
        Me.KryptonPanel.Controls.Add(Me.chkCopy)
        Me.KryptonPanel.Controls.Add(Me.chkExport)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel.Size = New System.Drawing.Size(657, 404)
        Me.KryptonPanel.TabIndex = 0
        '
        'chkICTV
        '
        Me.chkICTV.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkICTV.Location = New System.Drawing.Point(475, 349)
        Me.chkICTV.Name = "chkICTV"
        Me.chkICTV.Size = New System.Drawing.Size(49, 20)
        Me.chkICTV.TabIndex = 10
        Me.chkICTV.Text = "ICTV"
        Me.chkICTV.Values.Text = "ICTV"
        '
        'chkMove
        '
        Me.chkMove.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMove.Location = New System.Drawing.Point(415, 349)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.Size = New System.Drawing.Size(54, 20)
        Me.chkMove.TabIndex = 9
        Me.chkMove.Text = "Verplaats"
        Me.chkMove.Values.Text = "Verplaats"
        '
        'chkNotify
        '
        Me.chkNotify.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkNotify.Location = New System.Drawing.Point(352, 349)
        Me.chkNotify.Name = "chkNotify"
        Me.chkNotify.Size = New System.Drawing.Size(57, 20)
        Me.chkNotify.TabIndex = 8
        Me.chkNotify.Text = "Melding"
        Me.chkNotify.Values.Text = "Melding"
        '
        'chkForward
        '
        Me.chkForward.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkForward.Location = New System.Drawing.Point(278, 349)
        Me.chkForward.Name = "chkForward"
        Me.chkForward.Size = New System.Drawing.Size(68, 20)
        Me.chkForward.TabIndex = 7
        Me.chkForward.Text = "Doorsturen"
        Me.chkForward.Values.Text = "Doorsturen"
        '
        'chkCopy
        '
        Me.chkCopy.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCopy.Location = New System.Drawing.Point(220, 349)
        Me.chkCopy.Name = "chkCopy"
        Me.chkCopy.Size = New System.Drawing.Size(52, 20)
        Me.chkCopy.TabIndex = 6
        Me.chkCopy.Text = "Kopiëer"
        Me.chkCopy.Values.Text = "Kopiëer"
        '
        'chkExport
        '
        Me.chkExport.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExport.Location = New System.Drawing.Point(156, 349)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(58, 20)
        Me.chkExport.TabIndex = 5
        Me.chkExport.Text = "Export(s)"
        Me.chkExport.Values.Text = "Export(s)"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(537, 375)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(117, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Values.Text = "Annuleren"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(3, 375)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(528, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Values.Text = "Toepassen"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navTaskname})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(651, 341)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'navTaskname
        '
        Me.navTaskname.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navTaskname.Controls.Add(Me.navMain)
        Me.navTaskname.Flags = 65535
        Me.navTaskname.LastVisibleSet = True
        Me.navTaskname.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navTaskname.Name = "navTaskname"
        Me.navTaskname.Size = New System.Drawing.Size(647, 317)
        Me.navTaskname.Text = ""
        Me.navTaskname.TextDescription = ""
        Me.navTaskname.TextTitle = "Taak naam"
        Me.navTaskname.ToolTipTitle = "Page ToolTip"
        Me.navTaskname.UniqueName = "8A6735C3A0204CAF8AF2A52878A6E662"
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.navMain.Location = New System.Drawing.Point(0, 0)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navSource, Me.navFilters, Me.navSchedule, Me.navExport, Me.navCopy, Me.navForward, Me.navNotify, Me.navMove, Me.navICTV})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(647, 317)
        Me.navMain.TabIndex = 0
        Me.navMain.Text = "KryptonNavigator3"
        '
        'navSource
        '
        Me.navSource.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navSource.Controls.Add(Me.PictureBox2)
        Me.navSource.Controls.Add(Me.PictureBox1)
        Me.navSource.Controls.Add(Me.KryptonLabel21)
        Me.navSource.Controls.Add(Me.txtReceivedValue)
        Me.navSource.Controls.Add(Me.chkUseReceivedTime)
        Me.navSource.Controls.Add(Me.panelSource)
        Me.navSource.Controls.Add(Me.lblCategory)
        Me.navSource.Controls.Add(Me.txtSourceCategory)
        Me.navSource.Controls.Add(Me.cmdBrowseErrorFolder)
        Me.navSource.Controls.Add(Me.txtErrorFolder)
        Me.navSource.Controls.Add(Me.chkMove2Error)
        Me.navSource.Controls.Add(Me.chkSourceDelete)
        Me.navSource.Controls.Add(Me.chkSourceMarkRead)
        Me.navSource.Controls.Add(Me.chkSourceUnreadOnly)
        Me.navSource.Controls.Add(Me.optSourceFolders)
        Me.navSource.Controls.Add(Me.optSourceDefaultInbox)
        Me.navSource.Flags = 65535
        Me.navSource.ImageSmall = CType(resources.GetObject("navSource.ImageSmall"), System.Drawing.Image)
        Me.navSource.LastVisibleSet = True
        Me.navSource.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSource.Name = "navSource"
        Me.navSource.Size = New System.Drawing.Size(643, 286)
        Me.navSource.Text = "Bron"
        Me.navSource.ToolTipTitle = "Page ToolTip"
        Me.navSource.UniqueName = "4402FA2AF6B8460CFF59825140D291D8"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(322, 238)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(322, 213)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(405, 262)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(201, 20)
        Me.KryptonLabel21.TabIndex = 42
        Me.KryptonLabel21.Values.Text = "uur van het huidige tijdstip"
        '
        'txtReceivedValue
        '
        Me.txtReceivedValue.Enabled = False
        Me.txtReceivedValue.Location = New System.Drawing.Point(344, 261)
        Me.txtReceivedValue.Name = "txtReceivedValue"
        Me.txtReceivedValue.Size = New System.Drawing.Size(58, 20)
        Me.txtReceivedValue.TabIndex = 36
        Me.txtReceivedValue.Text = "8"
        Me.txtReceivedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUseReceivedTime
        '
        Me.chkUseReceivedTime.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkUseReceivedTime.Location = New System.Drawing.Point(163, 261)
        Me.chkUseReceivedTime.Name = "chkUseReceivedTime"
        Me.chkUseReceivedTime.Size = New System.Drawing.Size(167, 20)
        Me.chkUseReceivedTime.TabIndex = 35
        Me.chkUseReceivedTime.Text = "Recipiënten die ouder zijn dan"
        Me.chkUseReceivedTime.Values.Text = "Recipiënten die ouder zijn dan"
        '
        'panelSource
        '
        Me.panelSource.BackColor = System.Drawing.Color.Transparent
        Me.panelSource.Controls.Add(Me.cmdSourceRemove)
        Me.panelSource.Controls.Add(Me.cmdSourceClear)
        Me.panelSource.Controls.Add(Me.cmdSourceBrowseFolder)
        Me.panelSource.Controls.Add(Me.cmdSourceBrowseOutlook)
        Me.panelSource.Controls.Add(Me.lbSource)
        Me.panelSource.Enabled = False
        Me.panelSource.Location = New System.Drawing.Point(7, 64)
        Me.panelSource.Name = "panelSource"
        Me.panelSource.Size = New System.Drawing.Size(628, 139)
        Me.panelSource.TabIndex = 39
        '
        'cmdSourceRemove
        '
        Me.cmdSourceRemove.Enabled = False
        Me.cmdSourceRemove.Location = New System.Drawing.Point(562, 80)
        Me.cmdSourceRemove.Name = "cmdSourceRemove"
        Me.cmdSourceRemove.Size = New System.Drawing.Size(60, 25)
        Me.cmdSourceRemove.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cmdSourceRemove, "Verwijder alle mailbons in de lijst")
        Me.cmdSourceRemove.Values.Text = "Verwijder"
        '
        'cmdSourceClear
        '
        Me.cmdSourceClear.Location = New System.Drawing.Point(562, 111)
        Me.cmdSourceClear.Name = "cmdSourceClear"
        Me.cmdSourceClear.Size = New System.Drawing.Size(60, 25)
        Me.cmdSourceClear.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.cmdSourceClear, "Verwijder alle mailbons uit de lijst")
        Me.cmdSourceClear.Values.Text = "Verwijder alles"
        '
        'cmdSourceBrowseFolder
        '
        Me.cmdSourceBrowseFolder.Location = New System.Drawing.Point(562, 33)
        Me.cmdSourceBrowseFolder.Name = "cmdSourceBrowseFolder"
        Me.cmdSourceBrowseFolder.Size = New System.Drawing.Size(32, 25)
        Me.cmdSourceBrowseFolder.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.cmdSourceBrowseFolder, "Browse folders voor mailbonnen")
        Me.cmdSourceBrowseFolder.Values.Text = "..."
        '
        'cmdSourceBrowseOutlook
        '
        Me.cmdSourceBrowseOutlook.Location = New System.Drawing.Point(562, 2)
        Me.cmdSourceBrowseOutlook.Name = "cmdSourceBrowseOutlook"
        Me.cmdSourceBrowseOutlook.Size = New System.Drawing.Size(32, 25)
        Me.cmdSourceBrowseOutlook.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.cmdSourceBrowseOutlook, "Browse Outlook voor mailbonnen")
        Me.cmdSourceBrowseOutlook.Values.Text = "..."
        '
        'lbSource
        '
        Me.lbSource.FormattingEnabled = True
        Me.lbSource.Location = New System.Drawing.Point(2, 2)
        Me.lbSource.Name = "lbSource"
        Me.lbSource.Size = New System.Drawing.Size(554, 134)
        Me.lbSource.TabIndex = 33
        '
        'lblCategory
        '
        Me.lblCategory.Enabled = False
        Me.lblCategory.Location = New System.Drawing.Point(218, 236)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(105, 20)
        Me.lblCategory.TabIndex = 37
        Me.lblCategory.Values.Text = "enkel mailbericht"
        '
        'txtSourceCategory
        '
        Me.txtSourceCategory.Enabled = False
        Me.txtSourceCategory.Location = New System.Drawing.Point(344, 236)
        Me.txtSourceCategory.Name = "txtSourceCategory"
        Me.txtSourceCategory.Size = New System.Drawing.Size(188, 20)
        Me.txtSourceCategory.TabIndex = 34
        '
        'cmdBrowseErrorFolder
        '
        Me.cmdBrowseErrorFolder.Enabled = False
        Me.cmdBrowseErrorFolder.Location = New System.Drawing.Point(538, 206)
        Me.cmdBrowseErrorFolder.Name = "cmdBrowseErrorFolder"
        Me.cmdBrowseErrorFolder.Size = New System.Drawing.Size(32, 25)
        Me.cmdBrowseErrorFolder.TabIndex = 33
        Me.cmdBrowseErrorFolder.Values.Text = "..."
        '
        'txtErrorFolder
        '
        Me.txtErrorFolder.Enabled = False
        Me.txtErrorFolder.Location = New System.Drawing.Point(344, 211)
        Me.txtErrorFolder.Name = "txtErrorFolder"
        Me.txtErrorFolder.Size = New System.Drawing.Size(188, 20)
        Me.txtErrorFolder.TabIndex = 32
        '
        'chkMove2Error
        '
        Me.chkMove2Error.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMove2Error.Location = New System.Drawing.Point(163, 211)
        Me.chkMove2Error.Name = "chkMove2Error"
        Me.chkMove2Error.Size = New System.Drawing.Size(162, 20)
        Me.chkMove2Error.TabIndex = 31
        Me.chkMove2Error.Text = "Verplaats verwerkte bericht naar"
        Me.chkMove2Error.Values.Text = "Verplaats verwerkte bericht naar"
        '
        'chkSourceDelete
        '
        Me.chkSourceDelete.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSourceDelete.Location = New System.Drawing.Point(11, 261)
        Me.chkSourceDelete.Name = "chkSourceDelete"
        Me.chkSourceDelete.Size = New System.Drawing.Size(110, 20)
        Me.chkSourceDelete.TabIndex = 30
        Me.chkSourceDelete.Text = "Verwijder bericht"
        Me.chkSourceDelete.Values.Text = "Verwijder bericht"
        '
        'chkSourceMarkRead
        '
        Me.chkSourceMarkRead.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSourceMarkRead.Location = New System.Drawing.Point(11, 237)
        Me.chkSourceMarkRead.Name = "chkSourceMarkRead"
        Me.chkSourceMarkRead.Size = New System.Drawing.Size(97, 20)
        Me.chkSourceMarkRead.TabIndex = 29
        Me.chkSourceMarkRead.Text = "Markeer gelezen"
        Me.chkSourceMarkRead.Values.Text = "Markeer gelezen"
        '
        'chkSourceUnreadOnly
        '
        Me.chkSourceUnreadOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSourceUnreadOnly.Location = New System.Drawing.Point(11, 211)
        Me.chkSourceUnreadOnly.Name = "chkSourceUnreadOnly"
        Me.chkSourceUnreadOnly.Size = New System.Drawing.Size(149, 20)
        Me.chkSourceUnreadOnly.TabIndex = 28
        Me.chkSourceUnreadOnly.Text = "Scan enkel ongelezen mail"
        Me.chkSourceUnreadOnly.Values.Text = "Scan enkel ongelezen mail"
        '
        'optSourceFolders
        '
        Me.optSourceFolders.Location = New System.Drawing.Point(11, 38)
        Me.optSourceFolders.Name = "optSourceFolders"
        Me.optSourceFolders.Size = New System.Drawing.Size(70, 20)
        Me.optSourceFolders.TabIndex = 22
        Me.optSourceFolders.Values.Text = "Mappen"
        '
        'optSourceDefaultInbox
        '
        Me.optSourceDefaultInbox.Checked = True
        Me.optSourceDefaultInbox.Location = New System.Drawing.Point(11, 12)
        Me.optSourceDefaultInbox.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optSourceDefaultInbox.Name = "optSourceDefaultInbox"
        Me.optSourceDefaultInbox.Size = New System.Drawing.Size(96, 20)
        Me.optSourceDefaultInbox.TabIndex = 21
        Me.optSourceDefaultInbox.Values.Text = "Postvak IN"
        '
        'navFilters
        '
        Me.navFilters.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFilters.Controls.Add(Me.cmdTestRE)
        Me.navFilters.Controls.Add(Me.KryptonLabel5)
        Me.navFilters.Controls.Add(Me.chkFiltersCS)
        Me.navFilters.Controls.Add(Me.KryptonLabel4)
        Me.navFilters.Controls.Add(Me.txtFilterAttachment)
        Me.navFilters.Controls.Add(Me.KryptonLabel3)
        Me.navFilters.Controls.Add(Me.txtFilterSubject)
        Me.navFilters.Controls.Add(Me.KryptonLabel1)
        Me.navFilters.Controls.Add(Me.txtFilterSenderAddress)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
