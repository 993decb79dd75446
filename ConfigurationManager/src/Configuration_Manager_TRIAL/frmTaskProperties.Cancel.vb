Namespace Configuration_Manager_TRIAL
Partial Public Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Disposing closes the dialog without saving, so edits are discarded. Close first: Mono
        ' re-enables the main window only when the modal loop ends through Close.
        Me.Close()
        Me.Dispose()
    End Sub


End Class
End Namespace
