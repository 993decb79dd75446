' Shows that a newer version is available, with the running and new version numbers and a page
' loaded into the embedded browser. A per-user setting, read on load and written on each checkbox
' click, decides whether automatic update checks are disabled. The main form's auto-check menu
' item is kept as the inverse of that checkbox.
Namespace Configuration_Manager
Public Class frmWebUpdate


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        WebBrowser.Navigate(gInfo.WebUpdateUrl)
    End Sub

    Private Sub frmWebUpdateNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Text = gInfo.Company & MailDaemonManager.PathHelper.AddQueue(22475) & gInfo.ProductName & MailDaemonManager.PathHelper.AddQueue(47391)

        lblMessage.Text = MailDaemonManager.PathHelper.AddQueue(47412) & gInfo.ProductName & MailDaemonManager.PathHelper.AddQueue(47447)
        lblVersion.Text = Application.ProductVersion
        lblNewVersion.Text = gInfo.WebUpdateVersion

        ' The browser first shows WebUpdatePath; the Download button later navigates it to
        ' WebUpdateUrl.
        WebBrowser.Navigate(gInfo.WebUpdatePath)

        ' The default value equals the compared value, so with no stored setting the box starts
        ' unchecked.
        If GetSetting(gInfo.Company & MailDaemonManager.PathHelper.AddQueue(9288) & gInfo.ProductName, MailDaemonManager.PathHelper.AddQueue(22025), MailDaemonManager.PathHelper.AddQueue(22038), MailDaemonManager.PathHelper.AddQueue(22057)) = MailDaemonManager.PathHelper.AddQueue(22057) Then chkDisable.Checked = False Else chkDisable.Checked = True

        Dim aP As Boolean
        ' Plays the system exclamation sound each time the form opens.
        aP = MessageBeep(MB_ICONEXCLAMATION)

    End Sub
    Private Declare Auto Function MessageBeep Lib "user32.dll" (ByVal wType As Integer) As Boolean

    Private Const MB_ICONEXCLAMATION As Integer = 48

    Private Sub chkDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisable.Click

        If chkDisable.Checked Then SaveSetting(gInfo.Company & MailDaemonManager.PathHelper.AddQueue(9288) & gInfo.ProductName, MailDaemonManager.PathHelper.AddQueue(22025), MailDaemonManager.PathHelper.AddQueue(22038), MailDaemonManager.PathHelper.AddQueue(16075)) Else SaveSetting(gInfo.Company & MailDaemonManager.PathHelper.AddQueue(9288) & gInfo.ProductName, MailDaemonManager.PathHelper.AddQueue(22025), MailDaemonManager.PathHelper.AddQueue(22038), MailDaemonManager.PathHelper.AddQueue(22057))
        ' Checking the box clears the menu check, and unchecking sets it.
        My.Forms.frmMain.mnuHelpAutoCheck.Checked = (chkDisable.Checked = False)

    End Sub
End Class
End Namespace
