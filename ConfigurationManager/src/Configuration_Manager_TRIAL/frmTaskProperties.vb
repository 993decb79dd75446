' Each of five handlers ties an enable checkbox to its action group: the enable box's state
' switches the matching group box on or off and copies the same state into that group's inner
' checkbox. The handlers share no state and respond independently to their own CheckedChanged
' events.
Namespace Configuration_Manager_TRIAL
Partial Class frmTaskProperties
    Inherits System.Windows.Forms.Form

    Private Sub chkEnableCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableCopy.CheckedChanged
        Me.gbCopy.Enabled = Me.chkEnableCopy.Checked
        ' Unchecking the enable box also unchecks the inner box, so a disabled group never keeps
        ' its option ticked.
        Me.chkCopy.Checked = Me.chkEnableCopy.Checked
    End Sub

    Private Sub chkEnableExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableExport.CheckedChanged
        Me.gbExport.Enabled = Me.chkEnableExport.Checked
        Me.chkExport.Checked = Me.chkEnableExport.Checked
    End Sub
    Private Sub chkEnableForward_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableForward.CheckedChanged
        Me.gbForward.Enabled = Me.chkEnableForward.Checked
        Me.chkForward.Checked = Me.chkEnableForward.Checked
    End Sub
    Private Sub chkEnableNotify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableNotify.CheckedChanged
        Me.gbNotify.Enabled = Me.chkEnableNotify.Checked
        Me.chkNotify.Checked = Me.chkEnableNotify.Checked
    End Sub
    Private Sub chkEnableMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableMove.CheckedChanged
        Me.gbMove.Enabled = Me.chkEnableMove.Checked
        Me.chkMove.Checked = Me.chkEnableMove.Checked
    End Sub
End Class
End Namespace
