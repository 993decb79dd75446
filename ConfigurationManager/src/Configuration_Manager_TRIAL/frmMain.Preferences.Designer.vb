Namespace Configuration_Manager_TRIAL
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbLogging As System.Windows.Forms.GroupBox
    Friend WithEvents txtLogDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkVerboseLogging As System.Windows.Forms.CheckBox
    Friend WithEvents cmdBrowseLogdir As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPollingInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gbDatabase As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbDSN As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDSNpassword As System.Windows.Forms.TextBox
    Friend WithEvents txtDSNusername As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDSNtablename As System.Windows.Forms.TextBox
    Friend WithEvents txtDSNdatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkPurgeDB As System.Windows.Forms.CheckBox
    Friend WithEvents lblPurgeDays As System.Windows.Forms.Label
    Friend WithEvents txtPurgeDays As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVR02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR00 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR09 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR08 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR07 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR06 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR05 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkVR18 As System.Windows.Forms.CheckBox
End Class
End Namespace
