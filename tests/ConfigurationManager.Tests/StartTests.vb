''' <summary>
''' The start of the Configuration Manager: the licence check in front, Startup behind it.
''' </summary>
<TestFixture>
Public Class StartTests

    <Test>
    Public Sub StartWithoutLicenceShowsRefusalAndCloses()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(TestContext.CurrentContext.TestDirectory, "MailDaemonManager.exe") & """") With {.UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() p.WaitForExit(90000))
            If Not p.HasExited Then p.Kill()
            Assert.IsTrue(p.HasExited, "the program should close after the refusal")
            CollectionAssert.Contains(seen, "No Valid License")
        End Using
    End Sub

    <Test>
    Public Sub StartupBehindTheCheckListsTheLogFiles()
        Dim dir As String = Ui.TempDir()
        File.WriteAllText(Path.Combine(dir, "MailDaemon_2026-01-02.log"), "line" & vbNewLine)
        gInfo.LogDir = dir
        Dim f As Configuration_Manager_TRIAL.frmMain = Ui.MainForm
        ' Mono's ServiceController throws NotImplementedException, which Startup reports in a box.
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "Startup"))
        Assert.AreEqual({"Current", "MailDaemon_2026-01-02.log"}, f.cmbLogfiles.Items.Cast(Of String).ToArray)
    End Sub
End Class
