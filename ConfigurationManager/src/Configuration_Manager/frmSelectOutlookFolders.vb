' Form whose OK button handler closes the form and does nothing else.
Namespace Configuration_Manager
Public Class frmSelectOutlookFolders

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
End Namespace
