Imports System
Imports System.Collections.ObjectModel
Imports System.EventArgs
Imports System.Object
Imports System.IO
Imports System.Threading
Imports System.ServiceProcess 'to access the service controller class
Imports System.ComponentModel
Imports System.Xml.XPath
Imports Microsoft.Win32 'for the registry access
Imports Configuration_Manager


Namespace Configuration_Manager
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Ten check boxes numbered 00 to 09. Because they are declared WithEvents, any method in this
    ''' class can attach to them with a Handles clause, and assigning a new control to one of these
    ''' fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents chkVR09 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR08 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR07 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR06 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR05 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR04 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR03 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR02 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR01 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkVR00 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelMailboxes As System.Windows.Forms.Panel
    Friend WithEvents cmbProfile As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    ''' <summary>
    ''' A ListView is used here, not a Krypton control, so it takes its look from Windows Forms
    ''' rather than from KryptonManagerMain.
    ''' </summary>
    Friend WithEvents lvTasklist As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents navMailboxesMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageMailbox As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdTaskEdit As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTaskAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTaskRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRenameTask As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTaskClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTaskUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTaskDown As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The style menu items are numbered 1 to 11, but items 6 to 8 are declared after the others.
    ''' Field order has no effect on where items show in the menu; that order comes from how the
    ''' items are added to their parent.
    ''' </summary>
    Friend WithEvents mnuStyle1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle11 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A KryptonManager sets the global palette for every Krypton control in the application.
    ''' Changing it restyles all of them at once, not just this form.
    ''' </summary>
    Friend WithEvents KryptonManagerMain As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents txtLogviewer As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents cmHours As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnselectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBrowseWord As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblWordPath As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWordPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonLinkLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLinkLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    ''' <summary>
    ''' There are two parallel sets of server, user name, password and port boxes, suffixed 1 and 2.
    ''' Keep any change to one set matched in the other.
    ''' </summary>
    Friend WithEvents txtPassword2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSMTP2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSMTP1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Ports are held in text boxes, so the Text is a String. It has to be parsed before it is used
    ''' as a number, and blank or non-numeric input must be handled there.
    ''' </summary>
    Friend WithEvents txtPort2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPort1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseTempDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblTempDir As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTempDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonNavigator6 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navICTV As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutlookSyncTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkForceDownload As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    ''' <summary>
    ''' A reflection Assembly reference. It stays Nothing until code in this class assigns it.
    ''' </summary>
    Private myAssembly As System.Reflection.Assembly
    ''' <summary>
    ''' A Microsoft.VisualBasic.Collection is 1-based, so the first profile is gProfiles(1). Its
    ''' string keys are compared case-insensitively, and adding a key that already exists throws
    ''' ArgumentException. Friend scope lets other types in this assembly read and change it.
    ''' </summary>
    Friend gProfiles As Microsoft.VisualBasic.Collection
    Private lConfig As Configuration
    ''' <summary>
    ''' This is Public and starts as False, so code outside the form can set or clear it.
    ''' </summary>
    Public gChanged As Boolean
    ''' <summary>
    ''' Both log path strings start as Nothing rather than an empty string. Any code that reads them
    ''' before they are assigned must allow for that.
    ''' </summary>
    Private gLogfile As String
    Private gTodayLogfile As String
    ''' <summary>
    ''' Both are 64-bit Longs that start at 0, so a size that has not been set yet compares as zero.
    ''' </summary>
    Private gReadLogsize As Long
    Private gMAXLOG As Long
    Private logDB As DSNdb
    ''' <summary>
    ''' Starts as False until code in this class sets it.
    ''' </summary>
    Private gRunning As Boolean
    Private lStyle As Short
    ''' <summary>
    ''' ODBC functions return 0 (SQL_SUCCESS) when a call completes. A loop over SQLDataSources
    ''' keeps going only while the result matches this value.
    ''' </summary>
    Private Const SQL_SUCCESS As Integer = 0
    ''' <summary>
    ''' With SQL_FETCH_NEXT as fDirection, each call to SQLDataSources returns the data source after
    ''' the one from the previous call. The first call with it starts at the beginning of the list.
    ''' </summary>
    Private Const SQL_FETCH_NEXT As Integer = 1
    ''' <summary>
    ''' Allocates an ODBC environment handle and returns it through env. That handle is then passed
    ''' as henv to SQLDataSources.
    ''' </summary>
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As Integer) As Short
    ''' <summary>
    ''' A ByVal String in a Declare is passed as a buffer that the function writes into, and the
    ''' result is copied back. The caller must pre-fill szDSN and szDescription to at least cbDSNMax
    ''' and cbDescriptionMax characters, then cut each one to the length returned in pcbDSN and
    ''' pcbDescription. For example, with a 32-space buffer and a data source name 4 characters
    ''' long, pcbDSN comes back as 4 and the name is Left(szDSN, 4).
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As Integer, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short

End Class
End Namespace
