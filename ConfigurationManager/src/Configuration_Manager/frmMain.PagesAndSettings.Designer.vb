Namespace Configuration_Manager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdRefreshStats As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClearStats As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdRefreshLogdb As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgLog As System.Windows.Forms.DataGridView
    Friend WithEvents chkRefreshLogdb As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoTail As System.Windows.Forms.CheckBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableLogging As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVerboseLogging As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPollingInterval As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLogDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseLogdir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkEnableLog2DB As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navLog2DB As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtDSNusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbDSN As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDSNpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtDSNdatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDSNtablename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPurgeDays As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPurgeDays As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkPurgeDB As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator4 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator3 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkSunday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaturday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFriday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkThursday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkWednesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTuesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMonday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR23 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR22 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR21 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR20 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR19 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR18 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR17 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR16 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR15 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR14 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR13 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR12 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR11 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
End Namespace
