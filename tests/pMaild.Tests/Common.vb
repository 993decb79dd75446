''' <summary>Set-up shared by all fixtures of the daemon's tests.</summary>
<SetUpFixture>
Public Class Common
    ''' <summary>
    ''' ProductInfo builds its paths from the entry assembly, which NUnit's test domain lacks. Mono
    ''' sets it on the first ExecuteAssembly; pMaild's Main, outside mono-service, only says so.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub SetEntryAssembly()
        If Reflection.Assembly.GetEntryAssembly Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(TestContext.CurrentContext.TestDirectory, "pMaild.exe"))
    End Sub

    ''' <summary>
    ''' Runs the start-up behind the licence check on a thread of its own and stops its main loop as
    ''' OnStop does. The loop's cleanup drops eventSinks, as the end of a process would; each start
    ''' here begins and leaves it as a new process has it.
    ''' </summary>
    Public Shared Sub StartAndStop()
        eventSinks = New ArrayList
        Dim worker As New Threading.Thread(Sub() InitializeAfterCheck(New DongleCode))
        worker.Start()
        Do Until worker.Join(200)
            gRunning = False
        Loop
        eventSinks = New ArrayList
    End Sub
End Class
