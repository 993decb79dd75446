Namespace Configuration_Manager_TRIAL
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusMain As System.Windows.Forms.StatusStrip
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbMail As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsMailboxAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsMailboxRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsTaskAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsTaskRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsService As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbMailboxAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbMailboxRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbTaskAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbTaskRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabMainStatus As System.Windows.Forms.TabPage
    Friend WithEvents tabMainPreferences As System.Windows.Forms.TabPage
    Friend WithEvents tabMainMailboxes As System.Windows.Forms.TabPage
    Friend WithEvents ilMain As System.Windows.Forms.ImageList
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblProcessed As System.Windows.Forms.Label
    Friend WithEvents lblUptime As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblOutlook As System.Windows.Forms.Label
    Friend WithEvents lblService As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdStartStopService As System.Windows.Forms.Button
    Friend WithEvents tabMainOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabOptionsLogviewer As System.Windows.Forms.TabPage
    Friend WithEvents tabOptionsStatistics As System.Windows.Forms.TabPage
    Friend WithEvents tabOptionsDatabase As System.Windows.Forms.TabPage
    Friend WithEvents lblLogfilename As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbViewLog As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkAutoTail As System.Windows.Forms.CheckBox
    Friend WithEvents cmbLogfiles As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents StatusMainLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusRW As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tbStatistics As System.Windows.Forms.ToolStrip
    Friend WithEvents tbStatRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbStatClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvStats As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
