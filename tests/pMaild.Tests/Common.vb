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
End Class
