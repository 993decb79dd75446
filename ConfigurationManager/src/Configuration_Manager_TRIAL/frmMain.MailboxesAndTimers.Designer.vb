Namespace Configuration_Manager_TRIAL
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkVR17 As CheckBox
    Friend WithEvents chkVR16 As CheckBox
    Friend WithEvents chkVR15 As CheckBox
    Friend WithEvents chkVR14 As CheckBox
    Friend WithEvents chkVR13 As CheckBox
    Friend WithEvents chkVR12 As CheckBox
    Friend WithEvents tabMailboxes As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents chkEnableLogging As CheckBox
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents chkEnableLog2DB As CheckBox
    Friend WithEvents panelMailboxes As Panel
    Friend WithEvents cmdTaskDown As Button
    Friend WithEvents cmdTaskUp As Button
    Friend WithEvents cmdTaskClear As Button
    Friend WithEvents cmdTaskRemove As Button
    Friend WithEvents cmdTaskAdd As Button
    Friend WithEvents cmdTaskEdit As Button
    Friend WithEvents lvTasklist As ListView
    Friend WithEvents Label18 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cmbProfile As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents mnuOptionsMailboxRename As ToolStripMenuItem
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents fWatchLogfile As IO.FileSystemWatcher
    Friend WithEvents ilStatus As ImageList
    Friend WithEvents tmrRefresh As Timer
    Friend WithEvents cmdClearStats As Button
    Friend WithEvents cmdRefreshStats As Button
    Friend WithEvents txtLogviewer As TextBox
    Friend WithEvents dgLog As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdRefreshLogdb As Button
    Friend WithEvents chkRefreshStats As CheckBox
    Friend WithEvents chkRefreshLogdb As CheckBox
    Friend WithEvents myHelp As HelpProvider
    Friend WithEvents cmdRenameTask As Button
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents LogdirWatcher As IO.FileSystemWatcher
    Friend WithEvents mnuOptionsTaskRename As ToolStripMenuItem
    Friend WithEvents mnuHelpWebUpdate As ToolStripMenuItem
    Friend WithEvents mnuHelpCheckNow As ToolStripMenuItem
    Friend WithEvents mnuHelpAutoCheck As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
End Class
End Namespace
