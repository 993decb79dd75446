' A busy form that widens itself to fit its message label and sets isShown only after it has
' painted and paused.
Namespace Configuration_Manager
Public Class frmBusy
    Friend isShown As Boolean = False
    Dim resX As Long
    Private Sub frmBusyNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        resX = Me.Width - lbMessage.Width

    End Sub

    Private Sub frmBusyNew_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Refresh()
        Threading.Thread.Sleep(250)
        isShown = True
    End Sub

    Private Sub lbMessage_Resize(sender As Object, e As EventArgs) Handles lbMessage.Resize
        ' Example: a 300-wide form with a 200-wide label gives resX 100, so a label grown to 260
        ' makes the form 435 wide.
        Me.Width = lbMessage.Width + resX + 75
    End Sub
End Class
End Namespace
