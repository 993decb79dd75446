' Stand-in for the Windows service manager's controller (System.ServiceProcess.ServiceController), a
' host program this machine lacks: only the members the Configuration Manager calls. It hands the work
' on to mono-service. The installed service is the setting <SERVICENAME>_SERVICE (for MailDaemon,
' MAILDAEMON_SERVICE), naming the service's exe and mono-service's lock file, separated by ":", e.g.
'   MAILDAEMON_SERVICE=/opt/maild/pMaild.exe:/tmp/pmaild.lock
' Without the setting the service is not installed, and Status throws as Windows does.
Namespace System.ServiceProcess
Public Enum ServiceControllerStatus
    Stopped = 1
    StartPending = 2
    StopPending = 3
    Running = 4
End Enum

Public Class ServiceController
    Public Property MachineName As String
    Public Property ServiceName As String

    Private ReadOnly Property Setting As String()
        Get
            Dim value As String = Environment.GetEnvironmentVariable(ServiceName.ToUpperInvariant & "_SERVICE")
            If String.IsNullOrEmpty(value) Then Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '" & MachineName & "'.")
            Return value.Split(IO.Path.PathSeparator)
        End Get
    End Property

    ' The id of the process that mono-service wrote to the lock file, while that process is alive; else 0.
    Private Function RunningId() As Integer
        Dim lockFile As String = Setting(1)
        Dim id As Integer
        If Not IO.File.Exists(lockFile) OrElse Not Integer.TryParse(IO.File.ReadAllText(lockFile).Trim, id) Then Return 0
        Dim stat As String = "/proc/" & id & "/stat"
        ' A process that has ended but is not yet reaped shows the state Z after its name.
        If Not IO.File.Exists(stat) OrElse IO.File.ReadAllText(stat).Split(")"c).Last.Trim.StartsWith("Z") Then Return 0
        Return id
    End Function

    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            Return If(RunningId() = 0, ServiceControllerStatus.Stopped, ServiceControllerStatus.Running)
        End Get
    End Property

    ' Starts the service as the README does: in the background, in the exe's folder, without a display.
    ' mono-service refuses a lock file left by an ended process, which is removed first.
    Public Sub Start()
        Dim exe As String = Setting(0), lockFile As String = Setting(1)
        If RunningId() <> 0 Then Throw New InvalidOperationException("Service " & ServiceName & " is already running.")
        IO.File.Delete(lockFile)
        Dim psi As New Diagnostics.ProcessStartInfo("mono-service", String.Format("""-l:{0}"" ""-d:{1}"" ""{2}""", lockFile, IO.Path.GetDirectoryName(IO.Path.GetFullPath(exe)), exe)) With {.UseShellExecute = False}
        psi.EnvironmentVariables.Remove("DISPLAY")
        Diagnostics.Process.Start(psi).Dispose()
    End Sub

    ' SIGTERM, on which mono-service calls the service's OnStop.
    Public Sub [Stop]()
        Dim id As Integer = RunningId()
        If id = 0 Then Throw New InvalidOperationException("Service " & ServiceName & " is not running.")
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("kill", "-TERM " & id) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Sub Dispose()
    End Sub
End Class
End Namespace
