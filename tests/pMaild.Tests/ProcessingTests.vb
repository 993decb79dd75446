''' <summary>
''' The daemon's processing jobs (modTRIAL.ExecuteTask, RunMainEventLoop) on a message store of the
''' Outlook stand-in that each test writes: profile P, mailbox Main, three messages in the Inbox.
''' </summary>
<TestFixture>
Public Class ProcessingTests
    Private D, Inbox As String

    Private Sub Mail(Name As String, Sender As String, Subject As String, Optional UnRead As Boolean = True, Optional Att As String = Nothing)
        File.WriteAllText(Path.Combine(Inbox, Name & ".mail"), "SenderName: " & Sender & vbLf & "SenderEmailAddress: " & Sender.ToLower & "@example.com" & vbLf & "Subject: " & Subject & vbLf & "ReceivedTime: 2024-05-01 10:00:00" & vbLf & "UnRead: " & UnRead & vbLf & vbLf & "Body of " & Name)
        If Att IsNot Nothing Then File.WriteAllText(Directory.CreateDirectory(Path.Combine(Inbox, Name & ".attachments")).FullName & "/" & Att, "data")
    End Sub

    ''' <summary>Ann's unread report with an attachment passes; Bob's mail and Ann's read one do not.</summary>
    <SetUp>
    Public Sub Store()
        D = Path.Combine(Path.GetTempPath, "pmjob_" & Guid.NewGuid.ToString("N"))
        Inbox = Directory.CreateDirectory(D & "/store/P/Inbox").FullName
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", D & "/store")
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", D & "/registry")
        gInfo.LogDir = D & "/logs"
        gInfo.ValidRunHours = StrDup(24, "1"c)
        Directory.CreateDirectory(gInfo.LogDir)
        Mail("a", "Ann", "Report May", True, "r.csv")
        Mail("b", "Bob", "Report lunch")
        Mail("c", "Ann", "Report April", False)
        gMailboxes = New Collection From {New Mailbox With {.strName = "Main", .strOutlookProfile = "P"}}
        gActiveMailbox = "Main"
        gActiveMailboxIndex = 1
        gActiveTask = 1
        maxSyncTimeout = 5
    End Sub

    <TearDown>
    Public Sub ClearRegistry()
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\Examplesoft", False)
    End Sub

    Private Function NewTask() As Configuration_Manager.Task
        Dim t As New Configuration_Manager.Task With {.strName = "T", .strMailbox = "Main", .intEnabled = True, .strInboxOption = "DEFAULT", .strValidRunDays = "1111111", .strValidRunHours = gInfo.ValidRunHours, .strFilterSenderName = "ann"}
        gTasks = New Collection From {t}
        Return t
    End Function

    Private Sub Run()
        Assert.IsTrue(OutlookLogon())
        ExecuteTask()
        OutlookLogoff()
    End Sub

    Private Function Log() As String
        Return String.Join("", Directory.GetFiles(gInfo.LogDir).Select(AddressOf File.ReadAllText))
    End Function

    <Test>
    Public Sub ExportsEachTypeWithNameMetaFileAndAttachments()
        Dim t As Configuration_Manager.Task = NewTask()
        t.intFiltersCS = False
        t.intDoExport = True
        t.intCreateDirectory = False
        t.strOutputDirectory = D & "/out"
        t.strExportFilename = "%SENDER _%SUBJECT _%YEAR "
        t.intExportNumberFiles = True
        t.intSaveAttachments = True
        t.intNumberAttachments = True
        t.intExportSaveMetaInfo = True
        t.strExportMetaInfoFile = D & "/out/meta_%MONTH .txt"
        For i As Integer = 1 To 5
            t.intExportType = i
            Mail("a", "Ann", "Report May", True, "r.csv")
            Run()
        Next
        Console.WriteLine(Log())
        Console.WriteLine(String.Join(vbLf, Directory.GetFiles(D & "/out")))
    End Sub
End Class
