' Lets a user try a regular expression on a test string, showing whether it matches or the text
' after replacing every match.
Imports System.Text.RegularExpressions
Namespace Configuration_Manager
Public Class frmTestRE

    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        Try
            txtResult.Text = Regex.IsMatch(txtTestString.Text, txtRE.Text).ToString
        Catch ex As ArgumentException
            txtResult.Text = ex.Message
        End Try
    End Sub

    Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
        Try
            txtResult.Text = Regex.Replace(txtTestString.Text, txtRE.Text, txtReplaceString.Text)
        Catch ex As ArgumentException
            txtResult.Text = ex.Message
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
