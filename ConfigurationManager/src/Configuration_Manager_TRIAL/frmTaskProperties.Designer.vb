Namespace Configuration_Manager_TRIAL
<Global.System.Runtime.InteropServices.ComVisible(False)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gbTaskname As System.Windows.Forms.GroupBox
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabSource As System.Windows.Forms.TabPage
    Friend WithEvents tabFilters As System.Windows.Forms.TabPage
    Friend WithEvents tabSchedule As System.Windows.Forms.TabPage
    Friend WithEvents tabExport As System.Windows.Forms.TabPage
    Friend WithEvents tabCopy As System.Windows.Forms.TabPage
    Friend WithEvents tabForward As System.Windows.Forms.TabPage
    Friend WithEvents tabNotify As System.Windows.Forms.TabPage
    Friend WithEvents tabMove As System.Windows.Forms.TabPage
    Friend WithEvents ilMain As System.Windows.Forms.ImageList
    Friend WithEvents optSourceDefaultInbox As System.Windows.Forms.RadioButton
    Friend WithEvents optSourceFolders As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSourceBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents cmdSourceBrowseOutlook As System.Windows.Forms.Button
    Friend WithEvents lbSource As System.Windows.Forms.ListBox
    Friend WithEvents chkSourceMarkRead As System.Windows.Forms.CheckBox
    Friend WithEvents chkSourceUnreadOnly As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSourceRemove As System.Windows.Forms.Button
    Friend WithEvents cmdSourceClear As System.Windows.Forms.Button
    Friend WithEvents chkSourceDelete As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilterSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFilterSenderAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFilterSenderName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilterAttachment As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkFiltersCS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVR23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR09 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR08 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR07 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR06 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR05 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR00 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents gbExport As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picExport1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtExportOutputdir As System.Windows.Forms.TextBox
    Friend WithEvents cmdExportBrowseDir As System.Windows.Forms.Button
    Friend WithEvents txtExportFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents picExport2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbExportFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblExport As System.Windows.Forms.Label
    Friend WithEvents chkExportExportContent As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportNumberFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportExportAttachments As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportCreateSubdir As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExportBrowseMetafile As System.Windows.Forms.Button
    Friend WithEvents chkExportSaveMetainfo As System.Windows.Forms.CheckBox
    Friend WithEvents txtExportMetainfoFile As System.Windows.Forms.TextBox
    Friend WithEvents lblMetainfo As System.Windows.Forms.Label
    Friend WithEvents picExport3 As System.Windows.Forms.PictureBox
    Friend WithEvents gbCopy As System.Windows.Forms.GroupBox
    Friend WithEvents lbCopyFolderList As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkCopyAutoCreate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCopyRemove As System.Windows.Forms.Button
    Friend WithEvents cmdCopyClear As System.Windows.Forms.Button
    Friend WithEvents cmdCopyBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents cmdCopyBrowseOutlook As System.Windows.Forms.Button
    Friend WithEvents chkEnableCopy As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableExport As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableForward As System.Windows.Forms.CheckBox
    Friend WithEvents gbForward As System.Windows.Forms.GroupBox
    Friend WithEvents txtForwardRecipients As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents picForward1 As System.Windows.Forms.PictureBox
    Friend WithEvents gbNotify As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableNotify As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotifySubject As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents picNotify2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtNotifyRecipients As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents picNotify1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdNotifyBrowseAtt As System.Windows.Forms.Button
    Friend WithEvents txtNotifyAttachment As System.Windows.Forms.TextBox
    Friend WithEvents txtNotifyMessageText As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents picNotify3 As System.Windows.Forms.PictureBox
    Friend WithEvents chkEnableMove As System.Windows.Forms.CheckBox
    Friend WithEvents gbMove As System.Windows.Forms.GroupBox
    Friend WithEvents chkMoveAutoCreate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdMoveBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents txtMoveDestinationFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents picMove1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkExport As System.Windows.Forms.CheckBox
    Friend WithEvents chkMove As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotify As System.Windows.Forms.CheckBox
    Friend WithEvents chkForward As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopy As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents myHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents cmdBrowseErrorFolder As System.Windows.Forms.Button
    Friend WithEvents txtErrorFolder As System.Windows.Forms.TextBox
    Friend WithEvents chkMove2Error As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkNotifyFail As System.Windows.Forms.CheckBox
    Friend WithEvents cmdTestRE As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents txtSourceCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCopyCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMoveCategory As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
End Class
End Namespace
