' Shows folders in lvFolders, switching to single selection without checkboxes when bSingleSelect
' is set. Cancel empties the list before closing, so callers reading lvFolders afterwards find no
' selection. OK closes with the list left as it is.
Namespace Configuration_Manager
Public Class frmOutlookFolders
    ''' <summary>
    ''' Set this before the form loads, because only the Load handler reads it.
    ''' </summary>
    Friend bSingleSelect As Boolean = False

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        lvFolders.Items.Clear()
        Me.Close()
    End Sub

    Private Sub frmOutlookFoldersNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If bSingleSelect Then
            KryptonPage1.TextTitle = MailDaemonManager.PathHelper.AddQueue(34586)
            lvFolders.MultiSelect = False
            lvFolders.CheckBoxes = False
        End If
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
End Namespace
