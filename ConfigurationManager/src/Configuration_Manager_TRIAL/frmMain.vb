' Holds the main window's shared state (the profile collection, a configuration, a change flag,
' log file names, a log size limit, a log database object and a running flag) and releases the
' designer components when the form is disposed.
Imports System.Runtime.InteropServices
Namespace Configuration_Manager_TRIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<ComVisible(False)> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Profilecollection
    Friend gProfiles As New Microsoft.VisualBasic.Collection
    Private lConfig As New Configuration
    Public gChanged As Boolean = False

    '-- global declaration
    Dim gLogfile As String
    Dim gTodayLogfile As String
    Dim gReadLogsize As Long
    Dim gMAXLOG As Long = 1024000

    Private logDB As New DSNdb
    Private gRunning As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
