Imports System.ServiceProcess
Imports System.Threading
''' <summary>
''' The service the host starts (ServiceController and the Configuration Manager know it as
''' "MailDaemon"). OnStart runs modTRIAL.Initialize on a thread of its own, because Initialize
''' blocks in the main loop until gRunning is cleared; OnStop clears it and waits for the loop's
''' cleanup to set gStopped.
''' </summary>
Friend Class MailService
    Inherits ServiceBase

    Shared Sub Main()
        ServiceBase.Run(New MailService)
    End Sub

    Public Sub New()
        ServiceName = "MailDaemon"
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        AddHandler TaskCheckTimer.Elapsed, AddressOf TaskCheck
        Dim worker As New Thread(AddressOf Initialize)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Protected Overrides Sub OnStop()
        gRunning = False
        While Not gStopped
            Thread.Sleep(250)
        End While
    End Sub

End Class
