' The OK and Cancel buttons only set DialogResult. Under ShowDialog, setting it closes the form
' and hands that value back to the caller.
Namespace Configuration_Manager
Public Class frmOutlookVersion

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace
