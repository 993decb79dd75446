''' <summary>
''' The daemon's processing jobs (modTRIAL.RunMainEventLoop, ExecuteTask) on a message store of the
''' Outlook stand-in that each test writes: profile P of mailbox Main, three messages in its Inbox.
''' </summary>
<TestFixture>
Public Class ProcessingTests
    ''' <summary>
    ''' D is the root directory of the current test and Inbox its Inbox folder; both are set anew
    ''' before each test.
    ''' </summary>
    Private D, Inbox As String

    Private Sub Mail(Name As String, Sender As String, Subject As String, Optional UnRead As Boolean = True, Optional Att As String = Nothing)
        ' A message is header lines, a blank line, then the body. The address is the lowercased
        ' sender at example.com. UnRead is written as True or False, which the tests search for.
        File.WriteAllText(Path.Combine(Inbox, Name & ".mail"), "SenderName: " & Sender & vbLf & "SenderEmailAddress: " & Sender.ToLower & "@example.com" & vbLf & "Subject: " & Subject & vbLf & "UnRead: " & UnRead & vbLf & vbLf & "Body of " & Name)
        ' A message's attachments go into a sibling directory named after it with ".attachments".
        If Att IsNot Nothing Then File.WriteAllText(Directory.CreateDirectory(Path.Combine(Inbox, Name & ".attachments")).FullName & "/" & Att, "data")
    End Sub

    ''' <summary>The message Name (or its copy Name-n) in Folder of profile P.</summary>
    Private Function Msg(Folder As String, Name As String) As String
        ' The trailing * also matches a numbered copy such as "a-1"; Single requires exactly one
        ' match in the folder.
        Return File.ReadAllText(Directory.GetFiles(D & "/store/P/" & Folder, Name & "*.mail").Single)
    End Function

    <OneTimeSetUp>
    Public Sub Start()
        gInfo.Log2Database = False
        ' A new registry path for this fixture, so statistics from other runs do not show.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.GetTempPath & "pmjob_registry_" & Guid.NewGuid.ToString("N"))
        ' The start prepares the export types; without tasks its main loop does nothing until stopped.
        gTasks = New Collection
        ' One start-up for the whole fixture, only to prepare the export types; with no tasks its
        ' loop just ends when stopped.
        Common.StartAndStop()
    End Sub

    ''' <summary>Ann's unread report with an attachment; Bob's unread mail; Ann's read report.</summary>
    <SetUp>
    Public Sub Store()
        D = Path.Combine(Path.GetTempPath, "pmjob_" & Guid.NewGuid.ToString("N"))
        Inbox = Directory.CreateDirectory(D & "/store/P/Inbox").FullName
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", D & "/store")
        gInfo.LogDir = Directory.CreateDirectory(D & "/logs").FullName
        ' All 24 hours allowed, so the tests do not depend on the time they run.
        gInfo.ValidRunHours = StrDup(24, "1"c)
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
    Public Sub ClearStatisticsAndTasks()
        ' Removes the statistics so each test counts from zero; False means no exception if the
        ' key is absent.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\Examplesoft", False)
        gTasks = New Collection
    End Sub

    ''' <summary>Task 1 of mailbox Main on the Inbox, taking unread mail from the sender Ann and marking it read.</summary>
    Private Function NewTask() As Configuration_Manager.Task
        ' The sender filter matches messages a and c, and only a is unread, so by default a single
        ' message is taken.
        Dim t As New Configuration_Manager.Task With {.strName = "T", .strMailbox = "Main", .intEnabled = True, .strInboxOption = "DEFAULT", .strValidRunDays = "1111111", .strValidRunHours = gInfo.ValidRunHours, .strFilterSenderName = "Ann"}
        gTasks = New Collection From {t}
        Return t
    End Function

    Private Sub Run()
        ' Logon must succeed. ExecuteTask then runs the active task, index 1, against the store.
        Assert.IsTrue(OutlookLogon())
        ExecuteTask()
        OutlookLogoff()
    End Sub

    Private Function Log() As String
        ' The per-test log directory must hold exactly one file.
        Return File.ReadAllText(Directory.GetFiles(gInfo.LogDir).Single)
    End Function

    <Test, Timeout(60000)>
    Public Sub MainLoopLogsOnRunsTheTaskCountsAndLogsOff()
        NewTask()
        gProfiles = New Collection From {"P"}
        gStopped = False
        Dim worker As New Threading.Thread(AddressOf RunMainEventLoop)
        worker.Start()
        ' Polls every 200 ms. Once message a is read, the task has run, and clearing gRunning lets
        ' the loop finish. eventSinks is then replaced as Common.StartAndStop does.
        Do Until worker.Join(200)
            If Msg("Inbox", "a").Contains("UnRead: False") Then gRunning = False
        Loop
        eventSinks = New ArrayList
        Assert.IsTrue(gStopped)
        ' Message b fails the sender filter and stays unread.
        StringAssert.Contains("UnRead: True", Msg("Inbox", "b"))
        StringAssert.IsMatch("Logging on to: Main \(P\)[\s\S]*\[Main\]::\[T\]:\[\\\\P\\Inbox\][\s\S]*Marked message as read[\s\S]*Logoff succeeded", Log())
        Dim stats As String = "HKEY_LOCAL_MACHINE\Software\Examplesoft\MailDaemon\Stats"
        ' One message gives Processed 1 for the task and a task total of 1, while the global
        ' Processed value stays "0".
        Assert.AreEqual({"1", "1", "0"}, {Microsoft.Win32.Registry.GetValue(stats & "\Tasks\Main:T", "Processed", ""), Microsoft.Win32.Registry.GetValue(stats, "Total:Main:T", ""), Microsoft.Win32.Registry.GetValue(stats, "Processed", "")})
    End Sub

    ''' <summary>The trial's 60th task check stops the main loop after a minute's grace.</summary>
    <Test, Timeout(120000)>
    Public Sub SixtiethTaskCheckStopsTheDaemon()
        ' One below 60, so the single call below is the 60th check. The two-minute timeout leaves
        ' room for the minute's grace.
        TaskCheckCount = 59
        gRunning = True
        TaskCheck()
        Dim forced As Boolean = bForceStop
        ' Reset so later tests and the main loop are not stopped by it.
        bForceStop = False
        Assert.IsTrue(forced And Not gRunning)
        StringAssert.Contains("MAXIMUM RUNTIME HAS EXPIRED", Log())
    End Sub

    ''' <summary>Whether Ann's unread report (written anew) passes the filters.</summary>
    Private Function Passes(Name As String, Address As String, Subject As String, Attachment As String, CaseSensitive As Boolean) As Boolean
        ' Rewritten unread each call, since the previous call may have marked it read.
        Mail("a", "Ann", "Report May", True, "r.csv")
        With NewTask()
            .strFilterSenderName = Name
            .strFilterAddress = Address
            .strFilterSubject = Subject
            .strFilterAttachments = Attachment
            .intFiltersCS = CaseSensitive
        End With
        Run()
        Return Msg("Inbox", "a").Contains("UnRead: False")
    End Function

    <Test>
    Public Sub FiltersTakeUnreadMailThatMatchesAll()
        ' Without case sensitivity, "ANN", "EXAMPLE", "may$" and "\.CSV$" each match message a's
        ' sender, address, subject and attachment.
        Assert.IsTrue(Passes("ANN", "EXAMPLE", "may$", "\.CSV$", False))
        ' With case sensitivity, "ann" no longer matches the sender "Ann".
        Assert.IsFalse(Passes("ann", "", "", "", True), "case sensitive")
        Assert.IsFalse(Passes("", "other", "", "", False), "address")
        Assert.IsFalse(Passes("", "", "april", "", False), "subject")
        Assert.IsFalse(Passes("", "", "", "\.txt$", False), "attachment")
        ' The log covers all five runs above, and message b's subject never appears in it.
        StringAssert.DoesNotContain("Report lunch", Log(), "Bob fails a filter each time")
        StringAssert.DoesNotContain("Report April", Log(), "read mail is not taken")
    End Sub

    <Test>
    Public Sub ExportsEachTypeWithNameNumbersMetaFileAndAttachments()
        With NewTask()
            .intDoExport = True
            .intCreateDirectory = False
            .strOutputDirectory = D & "/out"
            .strExportFilename = "%SENDER _%SUBJECT _Q%QTR _"
            .intExportNumberFiles = True
            .intSaveAttachments = True
            .intNumberAttachments = True
            .intExportSaveMetaInfo = True
            .strExportMetaInfoFile = D & "/out/%SENDERADDRESS .meta"
            ' Counter reset so numbering starts at 1: the five runs, one per export type, give
            ' _1.txt through _5.rtf.
            gMessageCounter = 0
            For i As Integer = 1 To 5
                .intExportType = i
                Mail("a", "Ann", "Report May", True, "r.csv")
                Run()
            Next
        End With
        ' Each variable ends at its space: %SENDER, %SUBJECT and %QTR fill "Ann", "Report May" and
        ' the current quarter.
        Dim name As String = D & "/out/Ann_Report May_Q" & DatePart("q", Now) & "_"
        StringAssert.StartsWith("From:" & vbTab & "Ann (ann@example.com)", File.ReadAllText(name & "1.txt"))
        StringAssert.StartsWith("SenderName: Ann", File.ReadAllText(name & "2.msg"))
        StringAssert.StartsWith("<html>", File.ReadAllText(name & "3.html"))
        StringAssert.StartsWith("SenderName: Ann", File.ReadAllText(name & "4.oft"))
        StringAssert.StartsWith("{\rtf1", File.ReadAllText(name & "5.rtf"))
        ' The attachment keeps its name once; a later save of the same name gets a number, r1.csv.
        Assert.AreEqual({"data", "data"}, {File.ReadAllText(D & "/out/r.csv"), File.ReadAllText(D & "/out/r1.csv")})
        ' The meta file is named through %SENDERADDRESS and holds one Key:Value line per item.
        Assert.AreEqual({"SenderName:Ann", "SenderAddress:ann@example.com", "MessageSubject:Report May", "AttachmentCount:1", "Attachment1:r.csv"}, File.ReadAllLines(D & "/out/ann@example.com.meta"))
    End Sub

    <Test>
    Public Sub CopiesToFoldersItCreatesWithCategoryAndReadFlag()
        With NewTask()
            .intDoCopy = True
            ' Neither folder exists in the store, so the copy step has to create both.
            .strCopyFolders = "\\P\Inbox\Copies]:[\\P\Archive\2024]:["
            .strCopyCategory = "Copied"
        End With
        Run()
        For Each copy As String In {Msg("Inbox/Copies", "a"), Msg("Archive/2024", "a")}
            StringAssert.IsMatch("UnRead: False[\s\S]*Categories: Copied", copy)
        Next
        ' The original in the Inbox is marked read as well.
        StringAssert.Contains("UnRead: False", Msg("Inbox", "a"))
        ' Only the copy of message a is there; message b fails the sender filter.
        Assert.AreEqual(1, Directory.GetFiles(D & "/store/P/Archive/2024").Length, "Bob's mail is not copied")
    End Sub

    <Test>
    Public Sub ForwardsAndNotifiesThroughSentItems()
        File.WriteAllText(D & "/note.txt", "see")
        With NewTask()
            .intDoForward = True
            .strForwardRecipients = "x@example.com;y@example.com"
            .intDoNotify = True
            .strNotifyRecipients = "boss@example.com"
            .strNotifySubject = "New: %SUBJECT "
            .strNotifyMessageText = "From: %SENDER "
            .strNotifyAttachment = D & "/note.txt"
        End With
        Run()
        ' Sent Items holds the forward and the notification.
        Dim sent() As String = Directory.GetFiles(D & "/store/P/Sent Items", "*.mail").Select(AddressOf File.ReadAllText).ToArray
        Assert.AreEqual(2, sent.Length)
        ' The ";"-separated recipients reappear joined by "; ".
        Assert.That(sent, Has.Some.Match("Subject: FW: Report May[\s\S]*To: x@example.com; y@example.com"))
        ' %SUBJECT and %SENDER are filled, and the message text is the last line of the
        ' notification.
        Assert.That(sent, Has.Some.Match("To: boss@example.com[\s\S]*Subject: New: Report May[\s\S]*\nFrom: Ann$"))
        ' One file each: the forwarded r.csv and the notification's note.txt.
        Assert.AreEqual(2, Directory.GetFiles(D & "/store/P/Sent Items", "*.*", SearchOption.AllDirectories).Count(Function(f) f.EndsWith("r.csv") Or f.EndsWith("note.txt")))
    End Sub

    <Test>
    Public Sub MovesToAFolderItCreatesOrDeletes()
        With NewTask()
            .intDoMove = True
            .strOutputFolder = "\\P\Done\May"
            .strMoveCategory = "Moved"
        End With
        Run()
        StringAssert.IsMatch("UnRead: False[\s\S]*Categories: Moved", Msg("Done/May", "a"))
        ' A move leaves nothing behind in the Inbox.
        Assert.IsFalse(File.Exists(Inbox & "/a.mail"))
        Mail("a", "Ann", "Report May")
        ' The same message again, now with auto-delete, for the deleting half of the test.
        NewTask().intAutoDeleteMessage = True
        Run()
        ' Only the two messages the sender filter rejects or that were already read remain.
        Assert.AreEqual({"b.mail", "c.mail"}, Directory.GetFiles(Inbox).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f).ToArray)
    End Sub

    ''' <summary>A task that leaves mail in place and takes read mail too handles each message once.</summary>
    <Test, Timeout(60000)>
    Public Sub MailLeftInPlaceIsHandledOnceAndTheTotalCountsPast32767()
        ' With read mail included, both of the sender's messages (a and c) are taken.
        NewTask().intUnreadMailOnly = False
        Dim stats As String = "HKEY_LOCAL_MACHINE\Software\Examplesoft\MailDaemon\Stats"
        ' Starts the total at 32767, the largest 16-bit value; two messages must take it to 32769.
        Microsoft.Win32.Registry.SetValue(stats, "Total:Main:T", "32767")
        ' As in the running daemon, the scan goes on past a message while gRunning is set.
        gRunning = True
        Run()
        gRunning = False
        ' One log line per message, with no message handled twice.
        Assert.AreEqual(2, Text.RegularExpressions.Regex.Matches(Log(), "\[Main\]::\[T\]:").Count, "Ann's two messages")
        Assert.AreEqual("32769", Microsoft.Win32.Registry.GetValue(stats, "Total:Main:T", ""))
    End Sub

    ''' <summary>A failing step takes the error path, which waits a minute before it returns.</summary>
    <Test, Timeout(120000)>
    Public Sub FailingStepMovesTheMessageToTheErrorFolderAndCountsTheError()
        With NewTask()
            .intDoCopy = True
            ' The copy target does not exist and may not be created, so the copy step fails.
            .strCopyFolders = "\\P\Missing"
            .intCopyAutoCreate = False
            .intMove2Error = 1
            .strErrorFolder = "\\P\Inbox\Errors"
            .strErrorCategory = "Error"
        End With
        Run()
        StringAssert.Contains("Categories: Error", Msg("Inbox/Errors", "a"))
        ' The task's error count is 1 after the single failing message.
        Assert.AreEqual("1", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Examplesoft\MailDaemon\Stats\Tasks\Main:T", "Errors", ""))
        StringAssert.Contains("does not exist & AutoCreate=off", Log())
    End Sub
End Class
