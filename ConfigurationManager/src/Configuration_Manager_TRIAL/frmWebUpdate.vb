' Announces that a newer version is available: on load the form fills its labels from gInfo, loads
' the update page into its embedded browser and beeps. A checkbox shows the stored WebUpdate
' registry setting inverted, writes it back when changed and keeps the main form's auto-check menu
' item in step.
Namespace Configuration_Manager_TRIAL
Public Class frmWebUpdate

    Private Const MB_ICONEXCLAMATION As Integer = &H30

    Private Declare Auto Function MessageBeep Lib "user32.dll" _
        (ByVal wType As Integer) As Boolean


    Private Sub frmWebUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = gInfo.Company + " " + gInfo.ProductName + " WebUpdate"
        Me.lblMessage.Text = "A new version of " + gInfo.ProductName + " is available!"
        Me.lblVersion.Text = Application.ProductVersion
        Me.lblNewVersion.Text = gInfo.WebUpdateVersion
        Me.WebBrowser.Navigate(gInfo.WebUpdatePath)

        ' A missing setting defaults to "1", so update checks count as enabled; a checked box
        ' means disabled. Setting Checked to True here raises CheckedChanged, which writes "0"
        ' again.
        If GetSetting(gInfo.Company + "_" + gInfo.ProductName, "Config", "WebUpdate", "1") = "1" Then
            Me.chkDisable.Checked = False
        Else
            Me.chkDisable.Checked = True
        End If
        MessageBeep(MB_ICONEXCLAMATION)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        Me.WebBrowser.Navigate(gInfo.WebUpdateUrl)
    End Sub

    Private Sub chkDisable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisable.CheckedChanged
        If chkDisable.Checked = True Then
            SaveSetting(gInfo.Company + "_" + gInfo.ProductName, "Config", "WebUpdate", "0")
        Else
            SaveSetting(gInfo.Company + "_" + gInfo.ProductName, "Config", "WebUpdate", "1")
        End If
        ' The menu item means checks are on, so it takes the opposite of the box.
        frmMain.mnuHelpAutoCheck.Checked = Not chkDisable.Checked
    End Sub
End Class
End Namespace
