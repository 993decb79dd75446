' Tries a typed regular expression on sample text and shows either the match or replacement
' result, or the pattern's error, in one result box.
Imports System.Text.RegularExpressions
Namespace Configuration_Manager_TRIAL
Public Class frmTestRE

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Try
            ' IsMatch returns a Boolean, so the box shows True or False.
            Me.txtResult.Text = Regex.IsMatch(Me.txtTestString.Text, Me.txtRE.Text).ToString
        Catch ex As ArgumentException
            Me.txtResult.Text = ex.Message
        End Try
    End Sub

    Private Sub cmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReplace.Click
        Try
            ' The replacement text may refer to captured groups, such as $1.
            Me.txtResult.Text = Regex.Replace(Me.txtTestString.Text, Me.txtRE.Text, Me.txtReplaceString.Text)
        Catch ex As ArgumentException
            Me.txtResult.Text = ex.Message
        End Try
    End Sub

End Class
End Namespace
