Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Disposing closes the dialog without saving, so edits are discarded.
        Me.Dispose()
    End Sub


End Class
End Namespace
