Namespace Configuration_Manager
Public Class frmAbout

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAboutNew_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' A failing statement is skipped, so the dialog still opens with whatever labels were
        ' filled.
        On Error Resume Next

        Dim strTitle As String
        If My.Application.Info.Title <> "" Then
            strTitle = My.Application.Info.Title
        Else
            strTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        LabelVersion.Text = "Version " & Application.ProductVersion
        LabelCopyright.Text = My.Application.Info.Copyright
        lblUsername.Text = regName
        lblCompany.Text = regCompany

        If bICTV Then
            lblPRIROLOR.Visible = True
        End If

        Dim Dng As New DongleCode
        ' A serial shorter than 17 characters counts as unlicensed and turns the name labels dark
        ' red; otherwise the serial and any expiry are shown in dark green.
        If Dng.DongleSerial.Length < 17 Then
            LabelSerial.Text = "Not licenced for use."
            lblUsername.ForeColor = System.Drawing.Color.DarkRed
            lblCompany.ForeColor = System.Drawing.Color.DarkRed
        Else
            LabelSerial.Text = Dng.DongleSerial
            If regExpiration <> "" Then
                LabelSerial.Text &= " | expires " & regExpiration & "."
            End If

            lblUsername.ForeColor = System.Drawing.Color.DarkGreen
            lblCompany.ForeColor = System.Drawing.Color.DarkGreen
        End If

    End Sub


End Class
End Namespace
