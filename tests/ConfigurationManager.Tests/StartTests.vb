''' <summary>
''' The start of the Configuration Manager: the licence check in front, Startup behind it.
''' </summary>
<TestFixture>
Public Class StartTests

    <Test>
    Public Sub StartWithoutLicenceShowsRefusalAndCloses()
        ' Runs the built program as its own mono process, so the real licence check runs in front
        ' of the main window.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(TestContext.CurrentContext.TestDirectory, "MailDaemonManager.exe") & """") With {.UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            ' Waits up to 90 seconds for the program to close after the refusal box. A process
            ' still running is killed so none is left behind.
            Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() p.WaitForExit(90000))
            If Not p.HasExited Then p.Kill()
            Assert.IsTrue(p.HasExited, "the program should close after the refusal")
            CollectionAssert.Contains(seen, "No Valid License")
        End Using
    End Sub

    <Test>
    Public Sub StartupBehindTheCheckListsTheLogFilesAndShowsTheServiceState()
        Dim dir As String = Ui.TempDir()
        File.WriteAllText(Path.Combine(dir, "MailDaemon_2026-01-02.log"), "line" & vbNewLine)
        ' The log folder holds a single file, and LogDir is the plain path with no trailing
        ' separator.
        gInfo.LogDir = dir
        Dim f As Configuration_Manager_TRIAL.frmMain = Ui.MainForm
        Environment.SetEnvironmentVariable("MAILDAEMON_SERVICE", Nothing)
        ' Two mailboxes, as ConfigurationLoad gives them, on the window as it is shown.
        gMailboxes.Clear()
        gTasks.Clear()
        gMailboxes.Add(New Mailbox With {.strName = "Sales", .strOutlookProfile = "profile1"})
        gMailboxes.Add(New Mailbox With {.strName = "Support", .strOutlookProfile = "profile1"})
        ' A profile1 key under the messaging profiles lets the mailboxes' profile be found. With
        ' it in place, Startup is expected to show no error box.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles\profile1").Close()
        f.Handle.ToString()
        CollectionAssert.DoesNotContain(Ui.AnswerDialogs(Sub() Ui.Invoke(f, "Startup")), "ERROR", "no error box")
        ' gActiveMailboxIndex is 1-based, so 1 is the first mailbox.
        Assert.AreEqual({"Sales", 1}, {gActiveMailbox, gActiveMailboxIndex}, "the first mailbox is active")
        Assert.AreEqual({"Current", "MailDaemon_2026-01-02.log"}, f.cmbLogfiles.Items.Cast(Of String).ToArray)
        Assert.AreEqual("Not Installed", f.lblService.Text)
        Assert.IsTrue(f.tmrRefresh.Enabled)
        ' The installed service (stubs/ServiceProcess): the built daemon, no daemon running.
        Environment.SetEnvironmentVariable("MAILDAEMON_SERVICE", Ui.DaemonExe & ":" & Path.Combine(dir, "pmaild.lock"))
        Ui.Invoke(f, "tmrRefresh_Tick", f, EventArgs.Empty)
        Assert.AreEqual("Stopped", f.lblService.Text)
        ' Cleared again so later tests find no installed service.
        Environment.SetEnvironmentVariable("MAILDAEMON_SERVICE", Nothing)
    End Sub
End Class
