''' <summary>
''' The daemon's start: the licence check in front (run under mono-service as a child process),
''' the start-up steps behind it (called in this process).
''' </summary>
<TestFixture>
Public Class StartTests

    ''' <summary>
    ''' A unique directory per test, so logs, events and registry of separate runs never mix.
    ''' </summary>
    Private Shared Function TempDir() As String
        Dim dir As String = Path.Combine(Path.GetTempPath, "pmtest_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    <Test>
    Public Sub StartWithoutLicenceLogsRefusalAndEnds()
        Dim dir As String = TempDir()
        Dim bin As String = TestContext.CurrentContext.TestDirectory
        ' mono-service with its lock file in the temporary directory and the test binaries as
        ' working directory.
        Dim psi As New ProcessStartInfo("mono-service", "--debug -l:" & dir & "/lock -d:" & bin & " " & bin & "/pMaild.exe") With {.UseShellExecute = False}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("MONO_EVENTLOG_TYPE") = "local:" & dir & "/events"
        psi.EnvironmentVariables("MONO_REGISTRY_PATH") = dir & "/registry"
        ' With no display, the child process cannot open any window.
        psi.EnvironmentVariables.Remove("DISPLAY")
        Using p As Process = Process.Start(psi)
            ' Waits up to a minute and kills the process if it is still running.
            If Not p.WaitForExit(60000) Then p.Kill()
            Assert.IsTrue(p.HasExited, "the daemon should end by itself")
        End Using
        Dim events As String = String.Join("", Directory.GetFiles(dir & "/events", "*.log", SearchOption.AllDirectories).Select(AddressOf File.ReadAllText))
        ' The event log is redirected into the temporary directory by MONO_EVENTLOG_TYPE.
        StringAssert.IsMatch("Source: MailDaemon[\s\S]*(TRIAL-PERIOD EXPIRED|CRITICAL ERROR DURING INITIALIZATION)", events)
        ' The redirected registry must have no LocalMachine software key.
        Assert.IsFalse(Directory.Exists(dir & "/registry/LocalMachine/software"), "no statistics are written before the check")
    End Sub

    <Test, Timeout(60000)>
    Public Sub StartupBehindTheCheckWritesLogAndStatistics()
        Dim dir As String = TempDir()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", dir & "/registry")
        gInfo.LogDir = dir & "/logs"
        Common.StartAndStop()
        ' The log file is named by today's date.
        Dim log As String = File.ReadAllText(Path.Combine(dir, "logs", "MailDaemon_" & Now.ToString("yyyy-MM-dd") & ".log"))
        StringAssert.Contains(">>> MailDaemon starting.....", log)
        StringAssert.Contains(">>> TRIAL VERSION", log)
        Assert.IsTrue(gStopped)
        ' The start-up writes a TotalProcessed of "0" into the fresh registry.
        Assert.AreEqual("0", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Examplesoft\MailDaemon\Stats", "TotalProcessed", Nothing))
    End Sub
End Class
