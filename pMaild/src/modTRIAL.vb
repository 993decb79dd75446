' Runs the trial build of the mail service. Initialize checks the licence and any beta expiry.
' InitializeAfterCheck loads registry counters, export tables and configuration and prepares
' database logging, then RunMainEventLoop polls until gRunning is cleared. Each due pass logs on
' to Outlook for the first mailbox, flushes queued mail and hands the first task to ExecuteTask,
' which filters each message in the task's source folders and acts on it. TaskCheck ends a run by
' clearing gRunning and setting bForceStop, which the loop turns into cleanup and End. Messages,
' folders and the active task pass between methods through module-level globals.
Imports System.Timers
Imports System.IO
Imports System.Reflection
Imports System.ServiceProcess
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Outlook = Microsoft.Office.Interop.Outlook
Module modTRIAL

    ''' <summary>
    ''' Each call enforces both the run-time cap and the licence. Neither branch ends the process
    ''' itself. It only sets bForceStop and clears gRunning, and RunMainEventLoop and ExecuteTask
    ''' read gRunning to stop, clean up and then call End.
    ''' </summary>
    Friend Sub TaskCheck()
        ' Errors are ignored statement by statement, so nothing raised here reaches the caller.
        On Error Resume Next

        ' Nothing here resets TaskCheckCount, so the cap counts calls since start-up; the start-up
        ' log announces a 60-minute limit.
        TaskCheckCount += 1

        ' Because the test is >= rather than =, the branch fires again on every later call if the
        ' count ever passes 60.
        If TaskCheckCount >= 60 Then
            LogMessage(">>> *** MAXIMUM RUNTIME HAS EXPIRED, SHUTTING DOWN IN 60 SECONDS.....", "W")
            ' The timer is halted for the pause so it raises no further ticks meanwhile, then
            ' restarted. The stop itself takes effect only after the pause, when the flags below
            ' are set.
            TaskCheckTimer.Stop()
            Threading.Thread.Sleep(59026)
            TaskCheckTimer.Start()
            LogEvent("*** MAXIMUM RUNTIME HAS EXPIRED, SHUTTING DOWN ***", EventLogEntryType.Error)
            ' bForceStop makes RunMainEventLoop call End after its cleanup; clearing gRunning is
            ' what stops the loops.
            bForceStop = True
            gRunning = False
            Exit Sub
        End If

        ' A fresh DongleCode is built per call, so the licence is rechecked on every call, not
        ' only at start-up. A failed check gives the same delayed shutdown as the run-time cap,
        ' except that the event-log entry is written before the pause.
        Dim cLicense As New DongleCode
        If Not cLicense.CheckLicense Then
            LogEvent("*** TRIAL-PERIOD EXPIRED ***", EventLogEntryType.Error)
            LogMessage(">>> *** TRIAL-PERIOD EXPIRED, SHUTTING DOWN IN 60 SECONDS.....", "W")
            TaskCheckTimer.Stop()
            Threading.Thread.Sleep(59026)
            TaskCheckTimer.Start()
            bForceStop = True
            gRunning = False
            Exit Sub
        End If
        cLicense = Nothing
    End Sub

    ''' <summary>
    ''' Both checks here end the whole process at once with End, unlike TaskCheck, which stops
    ''' through the main loop. The checked DongleCode is passed on so its Expiration can be logged
    ''' later.
    ''' </summary>
    Friend Sub Initialize()
        On Error GoTo L0

        Dim cLicense As New DongleCode
        If Not cLicense.CheckLicense Then
            LogEvent("*** TRIAL-PERIOD EXPIRED ***", EventLogEntryType.Error)
            End
        End If
        If gInfo.isBeta Then
            ' DateDiff counts days from now to the expiry date. A beta expiring tomorrow gives 1
            ' and runs; one expiring today gives 0 and stops. If Expiration cannot be converted,
            ' CDate raises and control lands in L0.
            If DateDiff("d", Now, CDate(gInfo.Expiration)) <= 0 Then
                LogEvent("Beta period expired!", EventLogEntryType.Error)
                End
            End If
        End If
        ' Errors in InitializeAfterCheck, which has no handler of its own, land in L0 below.
        InitializeAfterCheck(cLicense)
        Exit Sub
' After the error is logged the process ends, so a half-initialised service never enters the main
' loop.
L0:
        LogEvent(">>> CRITICAL ERROR DURING INITIALIZATION! " & Err.Description, EventLogEntryType.Error)
        End
    End Sub

    ''' <summary>
    ''' The start-up steps behind the licence and beta checks of Initialize; it then runs the main
    ''' loop until that ends.
    ''' </summary>
    Friend Sub InitializeAfterCheck(ByVal cLicense As DongleCode)
        ' When a value is missing, the defaults apply: the lifetime counter starts from 0 and the
        ' sync timeout from 60. Both are converted with CInt and CShort, so a non-numeric stored
        ' value raises and ends start-up through Initialize's handler.
        gTotalProcessedMessages = CInt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats", "TotalProcessed", "0"))
        maxSyncTimeout = CShort(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort, "OutlookSyncTimeout", "60"))

        gStartTime = System.DateTime.Now
        ' Index 0 of both tables is a placeholder. A task's intExportType of 1 to 5 picks the
        ' format name here, the extension in gExportEXT and the branch of the Select Case in
        ' ExecuteTask. For example, type 4 gives the extension oft and a save as an Outlook
        ' template.
        ReDim gExportType(5)
        gExportType(0) = "na"
        gExportType(1) = "TXT"
        gExportType(2) = "MSG"
        gExportType(3) = "HTML"
        gExportType(4) = "TEMPLATE"
        gExportType(5) = "RTF"
        ReDim gExportEXT(5)
        gExportEXT(1) = "txt"
        gExportEXT(2) = "msg"
        gExportEXT(3) = "html"
        gExportEXT(4) = "oft"
        gExportEXT(5) = "rtf"
        ' The handler is attached before Start, so no statTimer tick is raised without it.
        AddHandler statTimer.Elapsed, AddressOf statTimerElapsed
        statTimer.Start()
        ConfigurationLoad()
        ' The log directory is created after ConfigurationLoad has run and before any LogMessage
        ' call below.
        If Not Directory.Exists(gInfo.LogDir) Then
            Directory.CreateDirectory(gInfo.LogDir)
        End If

        LogMessage("----------------------------------------------------------", "N")
        LogMessage(">>> MailDaemon starting.....", "N")
        ClearStats()
        TaskStatInit()
        UpdateStats()
        gProfiles = LoadOutlookProfiles()

        LogMessage(">>> TRIAL VERSION", "N")
        ' cLicense is the instance already checked in Initialize; its reference is dropped right
        ' after this message.
        LogMessage("> There are " & cLicense.Expiration & " day(s) left in the trial-period!", "N")
        LogMessage("> The service will run for 60 minutes!", "N")
        cLicense = Nothing
        CheckKillOutlook(True)

        ' Database logging is tested once here. The connection is opened only to make sure the log
        ' table exists, then closed; ExecuteTask opens it again for each run. A failure to open
        ' the database or to create the table turns Log2Database off for the rest of the process.
        If gInfo.Log2Database Then
            dblogDatabase = New DSNdb
            If dblogDatabase.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then
                If Not dblogDatabase.TableExists(gInfo.LogTable) Then
                    ' A DROP is issued first through QueryNoError, and the CREATE that follows
                    ' counts as a success only when Query returns the text OK.
                    dblogDatabase.QueryNoError("DROP TABLE " & gInfo.LogTable)
                    ' The columns hold a date, the mailbox, task, function and folder, the sender
                    ' name and address, subject, attachment count, export type and received time,
                    ' which covers the values ExecuteTask passes to LogDatabase.
                    If dblogDatabase.Query("CREATE TABLE " & gInfo.LogTable & " " & "(fldDate DateTime, fldMailbox VarChar(50), fldTask VarChar(50), fldFunction VarChar(50), " & "fldFolder VarChar(255), fldSenderName VarChar(128), fldSenderAddress VarChar(128), fldSubject VarChar(128), fldAttachmentCount " & "Int, fldExportType VarChar(16), fldReceivedTime DateTime)") = "OK" Then
                        LogMessage("> Created logtable [" & gInfo.LogTable & "]", "N")
                    Else
                        LogMessage("> Could not create logtable, logging to database disabled!", "W")
                        gInfo.Log2Database = False
                    End If
                End If
            Else
                gInfo.Log2Database = False
            End If
            If gInfo.Log2Database Then
                LogMessage("> Log to database is enabled", "N")
            End If
            dblogDatabase.Close()
        End If

        ' This call blocks until the main loop ends. InitializeAfterCheck, and with it Initialize,
        ' returns only after the service has stopped, or never when the loop ends the process with
        ' End.
        RunMainEventLoop()

    End Sub

    ''' <summary>
    ''' Runs the task at gActiveTask over each of its source folders, applying the filters and then
    ''' the actions in a fixed order: export, copy, forward, notify, move or delete, mark read,
    ''' statistics. A runtime error or a failed action jumps to the shared error path at L6 or L7,
    ''' which abandons the rest of the run. The function returns True only when a source folder
    ''' cannot be found. The normal end and the error path both return False, and RunMainEventLoop
    ''' does not read the result.
    ''' </summary>
    Friend Function ExecuteTask() As Boolean
        On Error GoTo L6

        Dim arrExportFiles() As String
        Dim arrString() As String
        ' r numbers the per-message export directories. It starts at 1 on each call and only
        ' grows, so later messages in the same run start searching from the last number used.
        Dim r As Integer = 1
        Dim i As Short
        Dim bSendResult As Boolean
        Dim arrFolders() As String
        Dim oMsgCopy As Outlook.MailItem
        Dim oMsgFwd As Redemption.SafeMailItem
        Dim strExportFolder As String
        Dim bFilterPass As Boolean
        Dim roFilters As RegexOptions
        Dim dtReceivedTime As DateTime
        Dim strMsgSubject As String
        ' A nonzero intFiltersCS makes all four regex filters case-sensitive; otherwise every
        ' filter ignores case.
        If gTasks.Item(gActiveTask).intFiltersCS Then
            roFilters = RegexOptions.None
        Else
            roFilters = RegexOptions.IgnoreCase
        End If
        Dim bMsgError As Boolean
        Dim strFilename As String
        Dim arrSourceFolders() As String

        ' With DEFAULT, the list holds the default Inbox path and a Nothing entry, which the <> ""
        ' test in the loop skips because Nothing compares equal to an empty string. Otherwise the
        ' configured folders are joined by ]:[, so "Inbox]:[Inbox\Orders" splits into two paths.
        If gTasks.Item(gActiveTask).strInboxOption = "DEFAULT" Then
            oFldr = Nothing
            'Standard options are used.
            oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)

            ReDim arrSourceFolders(1)
            arrSourceFolders(0) = oFldr.FolderPath
            arrSourceFolders(1) = Nothing
        Else
            arrSourceFolders = Split(gTasks.Item(gActiveTask).strInboxFolder, "]:[", , CompareMethod.Text)
        End If

        ' The database is opened once per run and closed on each exit path. If opening fails,
        ' Log2Database is switched off in the shared settings, so later runs stop logging to the
        ' database too.
        If gInfo.Log2Database Then
            If Not dblogDatabase.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then gInfo.Log2Database = False
        End If


        For i = 0 To arrSourceFolders.Length - 1
            If arrSourceFolders(i) <> "" Then
                gCurrentFolder = arrSourceFolders(i)
' After every processed message that is moved or deleted the code jumps back here, reads the folder
' again and restarts the For Each from the first item, because moving or deleting a message changes
' the Items collection being enumerated. A processed message that stays in the folder is passed
' over and the scan continues with the next item.
FolderLoop:
                ' The folder is looked up again on every pass through FolderLoop. For the
                ' non-default option the code reads oFldr right after SearchFolders succeeds,
                ' relying on that call to have set it. A folder that cannot be found ends the
                ' whole task, not just this folder.
                oFldr = Nothing
                If gTasks.Item(gActiveTask).strInboxOption = "DEFAULT" Then
                    oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
                Else
                    If Not SearchFolders(oNs.Folders, gCurrentFolder, False, False) Then
                        LogMessage(">>> ERROR: Outlook folder [" & gCurrentFolder & "] not found! Aborting Task!", "E")
                        If gInfo.Log2Database Then
                            dblogDatabase.Close()
                        End If
                        Return True
                    End If
                End If
                ' oMessage is module-level, and the error path at L7 acts on whatever message it
                ' holds when an error occurs.
                For Each oMessage In oFldr.Items
                    gOutputFilename = Nothing
                    ' Only mail and report items are handled. Any other item is passed over
                    ' without reaching the DoEvents and stop check at L5.
                    If TypeOf oMessage Is Outlook.MailItem Or TypeOf oMessage Is Outlook.ReportItem Then
                        bFilterPass = False
                        With oMessage
                            If (gTasks.Item(gActiveTask).intUnreadMailOnly And .UnRead) Or (Not gTasks.Item(gActiveTask).intUnreadMailOnly) Then

                                ' A new SafeMailItem wraps each message; the sender name, sender
                                ' address and attachments are read through it.
                                safeMail = New Redemption.SafeMailItem
                                safeMail.Item = oMessage
                                ' The sender of the message at hand, for %SENDER and %SENDERADDRESS.
                                iSender = safeMail.SenderName
                                iAddress = safeMail.SenderEmailAddress
                                'FILTERS
                                'ATTACHMENT FILTER
                                If gTasks.Item(gActiveTask).strFilterAttachments <> "" Then
                                    For j As Short = 1 To safeMail.Attachments.Count
                                        If Regex.Matches(safeMail.Attachments.Item(j).FileName, gTasks.Item(gActiveTask).strFilterAttachments, roFilters).Count > 0 Then
                                            bFilterPass = True
                                            Exit For
                                        End If
                                    Next
                                Else
                                    bFilterPass = True
                                End If

                                'SENDER ADDRESS FILTER
                                If gTasks.Item(gActiveTask).strFilterAddress <> "" Then
                                    If Not Regex.Matches(safeMail.SenderEmailAddress, gTasks.Item(gActiveTask).strFilterAddress, roFilters).Count > 0 Then
                                        bFilterPass = False
                                    End If
                                End If

                                'SUBJECT FILTER
                                If gTasks.Item(gActiveTask).strFilterSubject <> "" Then
                                    If Not Regex.Matches(oMessage.Subject, gTasks.Item(gActiveTask).strFilterSubject, roFilters).Count > 0 Then
                                        bFilterPass = False
                                    End If
                                End If

                                'SENDER NAME
                                If gTasks.Item(gActiveTask).strFilterSenderName <> "" Then
                                    If Not Regex.Matches(safeMail.SenderName, gTasks.Item(gActiveTask).strFilterSenderName, roFilters).Count > 0 Then
                                        bFilterPass = False
                                    End If
                                End If

                                ' A message that fails any filter falls through to L5 untouched,
                                ' so it is looked at again on the next run.
                                If bFilterPass Then
                                    If gInfo.VerboseLogging Then
                                        LogMessage("[" & gActiveMailbox & "]::[" & gTasks.Item(gActiveTask).strName & "]:[" & gCurrentFolder & "]", "N")
                                        LogMessage("   From (name): " & safeMail.SenderName, "N")
                                        LogMessage("   From (address): " & safeMail.SenderEmailAddress, "N")
                                        LogMessage("   Subject: " & oMessage.Subject, "N")
                                        ' ReceivedTime is read only from mail items; report items
                                        ' take the current time. dtReceivedTime is the value the
                                        ' later LogDatabase calls record.
                                        If TypeOf oMessage Is Outlook.MailItem Then
                                            LogMessage("   Time Received: " & oMessage.ReceivedTime.ToString, "N")
                                            dtReceivedTime = oMessage.ReceivedTime
                                        Else
                                            dtReceivedTime = System.DateTime.Now
                                        End If

                                        LogMessage("   Attachments: " & safeMail.Attachments.Count.ToString, "N")
                                    Else
                                        If TypeOf oMessage Is Outlook.MailItem Then
                                            LogMessage("[" & gActiveMailbox & "]::[" & gTasks.Item(gActiveTask).strName & "]:[" & safeMail.SenderName & "] " & oMessage.Subject & " (" & oMessage.ReceivedTime.ToString & ")", "N")
                                            dtReceivedTime = oMessage.ReceivedTime
                                        Else
                                            LogMessage("[" & gActiveMailbox & "]::[" & gTasks.Item(gActiveTask).strName & "]:[" & safeMail.SenderName & "] " & oMessage.Subject, "N")
                                            dtReceivedTime = System.DateTime.Now
                                        End If
                                    End If

                                    ' The export paths go through CommandInterpreter, so
                                    ' placeholders such as %SENDER resolve against the sender
                                    ' values set above.
                                    If gTasks.Item(gActiveTask).intDoExport Then
                                        ' With intCreateDirectory, each message gets its own
                                        ' MessageN subfolder under the output directory, using the
                                        ' first N from r upward that does not exist yet. If
                                        ' Message1 and Message2 exist, the export goes to
                                        ' Message3.
                                        If gTasks.Item(gActiveTask).intCreateDirectory Then
                                            strExportFolder = CommandInterpreter(gTasks.Item(gActiveTask).strOutputDirectory) & "\Message" & r.ToString
                                            While Directory.Exists(strExportFolder)
                                                r = r + 1
                                                strExportFolder = CommandInterpreter(gTasks.Item(gActiveTask).strOutputDirectory) & "\Message" & r.ToString
                                            End While
                                        Else
                                            strExportFolder = CommandInterpreter(gTasks.Item(gActiveTask).strOutputDirectory)
                                        End If
                                        strExportFolder = ValidatePath(strExportFolder)
                                        If Not Directory.Exists(strExportFolder) Then
                                            Directory.CreateDirectory(strExportFolder)
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Created directory [" & strExportFolder & "]", "N")
                                            End If
                                        End If
                                        ' gOutputFoldername keeps the folder without a trailing
                                        ' backslash; the backslash is added only to the local copy
                                        ' used to build file paths.
                                        gOutputFoldername = strExportFolder
                                        If Right(strExportFolder, 1) <> "\" Then
                                            strExportFolder = strExportFolder & "\"
                                        End If

                                        ' An empty configured name falls back to Message. A
                                        ' configured name is expanded and then passed through
                                        ' ValidateFilename.
                                        If gTasks.Item(gActiveTask).strExportFilename = "" Then
                                            strFilename = "Message"
                                        Else
                                            strFilename = ValidateFilename(CommandInterpreter(gTasks.Item(gActiveTask).strExportFilename))
                                        End If

                                        ' gMessageCounter is shared across tasks and runs. It is
                                        ' always advanced at least once, then past any file that
                                        ' already exists. With the counter at 4 and Message5.msg
                                        ' already present, the name becomes Message6.msg.
                                        If gTasks.Item(gActiveTask).intExportNumberFiles Then
                                            gMessageCounter += 1
                                            While File.Exists(strExportFolder & strFilename & gMessageCounter.ToString & "." & gExportEXT(gTasks.Item(gActiveTask).intExportType))
                                                gMessageCounter += 1
                                            End While
                                            strFilename = strFilename & gMessageCounter.ToString
                                        End If
                                        ' The extension comes from gExportEXT indexed by the
                                        ' task's export type, so type 2 adds .msg.
                                        strFilename = strFilename & "." & gExportEXT(gTasks.Item(gActiveTask).intExportType)
                                        gOutputFilename = strFilename

                                        ' With content export, attachments are exported first. If
                                        ' that fails, the message is skipped at L5 without being
                                        ' counted and stays in the folder for a later run.
                                        If gTasks.Item(gActiveTask).intExportContent Then
                                            If Not ExportAttachments(strExportFolder) Then
                                                'Attachments could not be exported. Skipping message.
                                                GoTo L5
                                            End If

                                            Select Case gTasks.Item(gActiveTask).intExportType
                                                Case 1
                                                    'TXT-format; export from redemption does not work to well
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Exporting message to file [Text] [" & strExportFolder & strFilename & "]", "N")
                                                    End If
                                                    ' The text file is saved, read back whole and
                                                    ' rewritten so that its first line has the sender
                                                    ' address in parentheses appended. An empty file
                                                    ' makes index 0 fail and sends the run to the error
                                                    ' path.
                                                    safeMail.SaveAs(strExportFolder & strFilename, Redemption.rdoSaveAsType.olTXT)
                                                    'We want to add the senderaddress to the file to make backtracking easier
                                                    arrExportFiles = System.IO.File.ReadAllLines(strExportFolder & strFilename)

                                                    Dim sWriter As StreamWriter = File.CreateText(strExportFolder & strFilename)
                                                    sWriter.WriteLine(arrExportFiles(0) & " (" & safeMail.SenderEmailAddress & ")")
                                                    For j As Short = 1 To arrExportFiles.Length - 1
                                                        sWriter.WriteLine(arrExportFiles(j))
                                                    Next
                                                    sWriter.Close()
                                                Case 2
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Exporting message to file [Outlook] [" & strExportFolder & strFilename & "]", "N")
                                                    End If
                                                    safeMail.SaveAs(strExportFolder & strFilename, Redemption.rdoSaveAsType.olMSG)
                                                ' For HTML, template and RTF exports the attachments
                                                ' are exported a second time here. A failure of this
                                                ' call goes to the error path at L7, unlike the
                                                ' first call, which only skips the message.
                                                Case 3
                                                    If Not ExportAttachments(strExportFolder) Then
                                                        GoTo L7
                                                    End If
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Exporting message to file [HTML] [" & strExportFolder & strFilename & "]", "N")
                                                    End If
                                                    safeMail.SaveAs(strExportFolder & strFilename, Redemption.rdoSaveAsType.olHTML)
                                                Case 4
                                                    If Not ExportAttachments(strExportFolder) Then
                                                        GoTo L7
                                                    End If
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Exporting message to file [Template] [" & strExportFolder & strFilename & "]", "N")
                                                    End If
                                                    safeMail.SaveAs(strExportFolder & strFilename, Redemption.rdoSaveAsType.olTemplate)
                                                Case 5
                                                    If Not ExportAttachments(strExportFolder) Then
                                                        GoTo L7
                                                    End If
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Exporting message to file [Richtext] [" & strExportFolder & strFilename & "]", "N")
                                                    End If
                                                    safeMail.SaveAs(strExportFolder & strFilename, Redemption.rdoSaveAsType.olRTF)
                                            End Select
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Message exported", "N")
                                            End If
                                        Else
                                            ' Without content export only the attachments are
                                            ' written, though the export file name has still been
                                            ' worked out above and stored in gOutputFilename.
                                            If Not ExportAttachments(strExportFolder) Then
                                                'Attachments could not be exported. Skipping message.
                                                GoTo L5
                                            End If
                                        End If

                                        If gInfo.Log2Database Then
                                            LogDatabase("EXPORT", safeMail.SenderName, safeMail.SenderEmailAddress, oMessage.Subject, safeMail.Attachments.Count, gTasks.Item(gActiveTask).intExportType, dtReceivedTime)
                                        End If
                                        ' File.CreateText replaces any existing file. Unless the
                                        ' configured path expands to a different name for each
                                        ' message, each message's meta-info overwrites the
                                        ' previous one.
                                        If gTasks.Item(gActiveTask).intExportSaveMetaInfo Then
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Exporting meta-info to [" & ValidatePath(CommandInterpreter(gTasks.Item(gActiveTask).strExportMetaInfoFile)) & "]", "N")
                                            End If
                                            Dim sWriter As StreamWriter = File.CreateText(ValidatePath(CommandInterpreter(gTasks.Item(gActiveTask).strExportMetaInfoFile)))
                                            sWriter.WriteLine("SenderName:" & safeMail.SenderName)
                                            sWriter.WriteLine("SenderAddress:" & safeMail.SenderEmailAddress)
                                            sWriter.WriteLine("MessageSubject:" & oMessage.Subject)
                                            sWriter.WriteLine("AttachmentCount:" & safeMail.Attachments.Count.ToString)
                                            For j As Integer = 1 To safeMail.Attachments.Count
                                                sWriter.WriteLine("Attachment" & j.ToString & ":" & safeMail.Attachments.Item(j).FileName)
                                            Next
                                            sWriter.Close()
                                        End If
                                    End If

                                    ' Copy folders use the same ]:[ separator as source folders.
                                    ' OutputFldr is cleared before each search so the Is Nothing
                                    ' test reflects this search alone. A missing folder is created
                                    ' only when intCopyAutoCreate is set; otherwise the run goes
                                    ' to the error path.
                                    If gTasks.Item(gActiveTask).intDoCopy Then
                                        arrFolders = Split(gTasks.Item(gActiveTask).strCopyFolders, "]:[", , CompareMethod.Text)
                                        For j As Short = 0 To arrFolders.Length - 1
                                            If arrFolders(j) <> "" Then
                                                If gInfo.VerboseLogging Then
                                                    LogMessage("   > Copying message to [" & arrFolders(j) & "].....", "N")
                                                End If
                                                OutputFldr = Nothing
                                                SearchFolders(oNs.Folders, arrFolders(j), True, True)
                                                If OutputFldr Is Nothing Then
                                                    If gTasks.Item(gActiveTask).intCopyAutoCreate Then
                                                        If Not CreateOutlookFolder(arrFolders(j)) Then
                                                            LogMessage(">>> ERROR: could not create folder [" & arrFolders(j) & "]", "E")
                                                            GoTo L7
                                                        End If
                                                    Else
                                                        LogMessage(">>> ERROR: Folder [" & arrFolders(j) & "] does not exist & AutoCreate=off. Message not copied!", "E")
                                                        GoTo L7
                                                    End If
                                                End If
                                                ' Outlook's Copy puts the duplicate in the same
                                                ' folder as the original, so the copy is marked,
                                                ' categorised and saved there and then moved to the
                                                ' target. This step leaves the original untouched.
                                                oMsgCopy = oMessage.Copy
                                                If gTasks.Item(gActiveTask).intMarkAsRead Then
                                                    oMsgCopy.UnRead = False
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Marked copied message as read", "N")
                                                    End If
                                                End If

                                                If gTasks.Item(gActiveTask).strCopyCategory <> "" Then
                                                    oMsgCopy.Categories = gTasks.Item(gActiveTask).strCopyCategory
                                                    oMsgCopy.Save()
                                                    If gInfo.VerboseLogging Then
                                                        LogMessage("   > Assigned category [" & gTasks.Item(gActiveTask).strCopyCategory & "]", "N")
                                                    End If
                                                End If

                                                oMsgCopy.Move(OutputFldr)
                                                If gInfo.VerboseLogging Then
                                                    LogMessage("   > Message copied", "N")
                                                End If
                                                If gInfo.Log2Database Then
                                                    LogDatabase("COPY", safeMail.SenderName, safeMail.SenderEmailAddress, oMessage.Subject, safeMail.Attachments.Count, 0, dtReceivedTime)
                                                End If
                                            End If
                                        Next
                                    End If

                                    If gTasks.Item(gActiveTask).intDoForward Then
                                        If gInfo.VerboseLogging Then
                                            LogMessage("   > Forwarding message to [" & CommandInterpreter(gTasks.Item(gActiveTask).strForwardRecipients) & "].....", "N")
                                        End If
                                        bSendResult = False

                                        ' The forward gets every non-empty entry of the expanded
                                        ' recipient list, and bSendResult here only records
                                        ' whether any recipient was added. "first;;second;" adds
                                        ' two recipients; an empty list logs a warning and sends
                                        ' nothing.
                                        oMsgFwd = New Redemption.SafeMailItem
                                        oMsgFwd.Item = oMessage.Forward
                                        arrFolders = CommandInterpreter(gTasks.Item(gActiveTask).strForwardRecipients).Split(CChar(";"))
                                        For j As Short = 0 To arrFolders.Length - 1
                                            If arrFolders(j) <> "" Then
                                                oMsgFwd.Recipients.Add(arrFolders(j))
                                                bSendResult = True
                                            End If
                                        Next
                                        If bSendResult Then
                                            ' After sending, the outbound queue is flushed and an
                                            ' OutlookSync is run. A sync failure is only logged,
                                            ' and the message goes on to the next actions.
                                            oMsgFwd.Send()
                                            Utils.DeliverNow(CType(1, Redemption.FlushQueuesEnum))
                                            Dim oSync As New OutlookSync
                                            If Not oSync.DoSync() Then
                                                LogMessage(">>> Error forwarding message!", "E")
                                            Else
                                                If gInfo.VerboseLogging Then
                                                    LogMessage("   > Message forwarded", "N")
                                                End If
                                                If gInfo.Log2Database Then
                                                    LogDatabase("FORWARD", safeMail.SenderName, safeMail.SenderEmailAddress, oMessage.Subject, safeMail.Attachments.Count, 0, dtReceivedTime)
                                                End If
                                            End If
                                            oSync = Nothing
                                        Else
                                            LogMessage(">>> Warning: no recipients, message not forwarded!", "W")
                                        End If
                                    End If

                                    If gTasks.Item(gActiveTask).intDoNotify Then
                                        ' Recipients, subject, text and the single attachment of
                                        ' the notification are all expanded by CommandInterpreter.
                                        ' A failed send goes to the error path only when
                                        ' intNotifyFailOnError is 1; otherwise processing of the
                                        ' message continues.
                                        bSendResult = SendMessage(CommandInterpreter(gTasks.Item(gActiveTask).strNotifyRecipients), CommandInterpreter(gTasks.Item(gActiveTask).strNotifySubject), CommandInterpreter(gTasks.Item(gActiveTask).strNotifyMessageText), New Collection From {CommandInterpreter(gTasks.Item(gActiveTask).strNotifyAttachment)})
                                        If Not bSendResult Then
                                            If gTasks.Item(gActiveTask).intNotifyFailOnError = 1 Then
                                                GoTo L7
                                            End If
                                        End If
                                    End If

                                    ' Moving uses the same folder lookup and auto-create rule as
                                    ' copying, governed by intMoveAutoCreate. The read flag and
                                    ' category are set on the message before it leaves the folder.
                                    If gTasks.Item(gActiveTask).intDoMove Then
                                        If gInfo.VerboseLogging Then
                                            LogMessage("   > Moving message to [" & gTasks.Item(gActiveTask).strOutputFolder & "].....", "N")
                                        End If
                                        OutputFldr = Nothing
                                        SearchFolders(oNs.Folders, gTasks.Item(gActiveTask).strOutputFolder, True, True)
                                        If OutputFldr Is Nothing Then
                                            If gTasks.Item(gActiveTask).intMoveAutoCreate Then
                                                If Not CreateOutlookFolder(gTasks.Item(gActiveTask).strOutputFolder) Then
                                                    LogMessage(">>> ERROR: could not create folder [" & gTasks.Item(gActiveTask).strOutputFolder & "]", "E")
                                                    GoTo L7
                                                End If
                                            Else
                                                LogMessage(">>> ERROR: Folder [" & gTasks.Item(gActiveTask).strOutputFolder & "] does not exist & AutoCreate=off. Message not moved!", "E")
                                                GoTo L7
                                            End If
                                        End If
                                        If gTasks.Item(gActiveTask).intMarkAsRead Then
                                            .UnRead = False
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Marked message as read", "N")
                                            End If
                                        End If
                                        If gTasks.Item(gActiveTask).strMoveCategory <> "" Then
                                            oMessage.Categories = gTasks.Item(gActiveTask).strMoveCategory
                                            oMessage.Save()
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Assigned category [" & gTasks.Item(gActiveTask).strMoveCategory & "]", "N")
                                            End If
                                        End If
                                        ' The subject is read before Move, so the database entry
                                        ' written afterwards does not depend on the moved
                                        ' message's reference.
                                        strMsgSubject = oMessage.Subject
                                        oMessage.Move(OutputFldr)
                                        If gInfo.VerboseLogging Then
                                            LogMessage("   > Message moved", "N")
                                        End If
                                        If gInfo.Log2Database Then
                                            LogDatabase("MOVE", safeMail.SenderName, safeMail.SenderEmailAddress, strMsgSubject, safeMail.Attachments.Count, 0, dtReceivedTime)
                                        End If
                                    End If

                                    ' Deleting is skipped when the task also moves, since the
                                    ' message has then already left the folder. Its subject is
                                    ' kept before Delete for the log.
                                    If gTasks.Item(gActiveTask).intAutoDeleteMessage And Not gTasks.Item(gActiveTask).intDoMove Then
                                        strMsgSubject = oMessage.Subject
                                        oMessage.Delete()
                                        If gInfo.VerboseLogging Then
                                            LogMessage("   > Deleted message", "N")
                                        End If
                                        If gInfo.Log2Database Then
                                            LogDatabase("DELETE", safeMail.SenderName, safeMail.SenderEmailAddress, strMsgSubject, safeMail.Attachments.Count, 0, dtReceivedTime)
                                        End If
                                    End If

                                    If Not gTasks.Item(gActiveTask).intAutoDeleteMessage And Not gTasks.Item(gActiveTask).intDoMove Then
                                        If gTasks.Item(gActiveTask).intMarkAsRead Then
                                            .UnRead = False
                                            If gInfo.VerboseLogging Then
                                                LogMessage("   > Marked message as read", "N")
                                            End If
                                        End If
                                    End If

                                    gProcessedMessages += 1
                                    gTotalProcessedMessages += 1
                                    UpdateStats()
                                    gTasks.Item(gActiveTask).intProcessed += 1
                                    ' The per-task Processed value under Stats\Tasks is written
                                    ' from the in-memory counter. The Total value under Stats is
                                    ' read back from the registry and incremented, so it keeps
                                    ' growing across restarts; a missing Total reads as "0" and
                                    ' becomes 1.
                                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats\Tasks\" & gActiveMailbox & ":" & gTasks.Item(gActiveTask).strName, "Processed", gTasks.Item(gActiveTask).intProcessed.ToString)
                                    ' The stored total is converted to Integer before it is
                                    ' incremented.
                                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats", "Total:" & gActiveMailbox & ":" & gTasks.Item(gActiveTask).strName, CStr(CType(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats", "Total:" & gActiveMailbox & ":" & gTasks.Item(gActiveTask).strName, "0"), Integer) + 1))
                                    If gInfo.VerboseLogging Then
                                        LogMessage("   Done", "N")
                                    End If
                                    If gTasks.Item(gActiveTask).intDoMove Or gTasks.Item(gActiveTask).intAutoDeleteMessage Then
                                        GoTo FolderLoop
                                    End If
                                End If
                            End If
                        End With
' Every handled message ends up at L5, whether processed, filtered out or skipped. DoEvents lets
' pending window messages run, and a cleared gRunning ends the scan of this folder.
L5:
                        System.Windows.Forms.Application.DoEvents()
                        If gRunning = False Then Exit For
                    End If
                Next
            End If
            ' The same flag ends the walk over the remaining source folders.
            If gRunning = False Then Exit For
        Next
        If gInfo.Log2Database Then
            dblogDatabase.Close()
        End If
        oMsgFwd = Nothing
        oMsgCopy = Nothing
        Exit Function

' L6 takes runtime errors and logs their text. L7 is entered directly by failed actions. From here
' on errors are ignored, so the cleanup cannot raise again.
L6:
        LogMessage(">>> ERROR in ExecuteTask: " & Err.Description, "E")
L7:
        On Error Resume Next
        bMsgError = False
        ' With intMove2Error set to 1 and an error folder configured, the message in oMessage is
        ' categorised and moved there, so the next run does not pick it up again. The error folder
        ' is created if missing, whatever the auto-create flags say.
        If gTasks.Item(gActiveTask).intMove2Error = 1 Then
            If gTasks.Item(gActiveTask).strErrorFolder <> "" Then
                OutputFldr = Nothing
                SearchFolders(oNs.Folders, gTasks.Item(gActiveTask).strErrorFolder, True, True)
                If OutputFldr Is Nothing Then
                    If Not CreateOutlookFolder(gTasks.Item(gActiveTask).strErrorFolder) Then
                        LogMessage(">>> ERROR: Could not create errorfolder [" & gTasks.Item(gActiveTask).strErrorFolder & "]", "E")
                        GoTo L8
                    End If
                End If

                If gTasks.Item(gActiveTask).strErrorCategory <> "" Then
                    oMessage.Categories = gTasks.Item(gActiveTask).strErrorCategory
                    oMessage.Save()
                    If gInfo.VerboseLogging Then
                        LogMessage("   > Assigned category [" & gTasks.Item(gActiveTask).strErrorCategory & "]", "N")
                    End If
                End If

                oMessage.Move(OutputFldr)
                If gInfo.VerboseLogging Then
                    LogMessage("   > Message moved to error folder [" & gTasks.Item(gActiveTask).strErrorFolder & "]", "N")
                End If
                bMsgError = True
            End If
        End If
' After every error, whether or not the message was moved, the database is closed and the task's
' Errors count goes up in memory and in the registry. Outlook is then logged off and the call
' blocks for a minute before returning, which also delays the main loop.
L8:
        If gInfo.Log2Database Then
            dblogDatabase.Close()
        End If
        oMsgFwd = Nothing
        oMsgCopy = Nothing

        gTasks.Item(gActiveTask).intErrors += 1
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats\Tasks\" & gActiveMailbox & ":" & gTasks.Item(gActiveTask).strName, "Errors", gTasks.Item(gActiveTask).intErrors.ToString)
        Threading.Thread.Sleep(1000)
        OutlookLogoff()
        LogMessage("> Proceeding in 60 seconds.....", "N")
        Threading.Thread.Sleep(60000)
        Return False
    End Function

    ''' <summary>
    ''' Polls until gRunning is cleared. Each time the next run is due and the global run window
    ''' allows it, the loop logs on for the first mailbox, flushes and syncs Outlook, and runs task
    ''' 1 if that task is enabled, belongs to this mailbox and is inside its own run window. Only
    ''' mailbox 1 and task 1 are used here. The cleanup at L4 resets statistics and logs off, and a
    ''' forced stop then ends the process.
    ''' </summary>
    Friend Sub RunMainEventLoop()
        On Error GoTo L6
        Randomize()

        ' The timer is started before the profile check, so it runs whichever way this sub ends.
        TaskCheckTimer.Start()

        ' With no Outlook profiles, the loop is skipped entirely and gRunning is never set;
        ' control goes straight to the error message and cleanup.
        If gProfiles.Count <= 0 Then GoTo L3

        ' Starting the checker at the current time makes the first pass run at once instead of
        ' after one polling interval.
        Dim dtRuntimeChecker As DateTime = System.DateTime.Now

        Dim oAssembly As Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim aname As AssemblyName = oAssembly.GetName()
        Dim currentuser As Security.Principal.WindowsIdentity = Security.Principal.WindowsIdentity.GetCurrent
        LogMessage("> MailDaemon v" & aname.Version.ToString & " running as \\" & currentuser.Name, "N")
        gRunning = True
        While gRunning
            ' A result of zero or less means the scheduled time has been reached. After a pass, L1
            ' sets the next run PollingInterval seconds later, counted from when the pass ended:
            ' with an interval of 300, a pass ending at 10:00:00 schedules the next one for
            ' 10:05:00.
            If DateDiff(DateInterval.Second, DateTime.Now, dtRuntimeChecker) <= 0 Then
                If IsValidRuntime(gInfo.ValidRunDays, gInfo.ValidRunHours) Then
                    'Connect to first mailbox (if it has tasks) and validate we're still connected 
                    'to this mailbox, otherwise try to reconnect, if all fails, try again in 60 seconds.
                    gActiveMailboxIndex = 1

                    If MailboxHasTasks(gActiveMailboxIndex) Then
                        gActiveMailbox = gMailboxes.Item(gActiveMailboxIndex).strName

                        ' Logon is attempted on every due pass, so the session is checked or
                        ' rebuilt at each polling interval.
                        If OutlookLogon() Then
                            'Connected, execute task

                            ' try to send all emails in outbox
                            Dim oSync As New OutlookSync

                            ' Pending outbound mail is flushed and synced before the task runs. If
                            ' the sync fails, the session is dropped and the task is skipped until
                            ' the next interval through L1.
                            Utils.DeliverNow(CType(2, Redemption.FlushQueuesEnum))
                            If Not oSync.DoSync() Then
                                OutlookLogoff()
                                GoTo L1
                            End If
                            ' clean up
                            Utils.CleanUp()
                            oSync = Nothing

                            ' Task 1 runs only when all three hold: it is enabled, it is bound to
                            ' the active mailbox, and the current time is inside its own run days
                            ' and hours.
                            If gTasks.Item(1).intEnabled Then
                                If gTasks.Item(1).strMailbox = gActiveMailbox Then
                                    gActiveTask = 1
                                    If IsValidRuntime(gTasks.Item(1).strValidRunDays, gTasks.Item(1).strValidRunHours) Then
                                        ExecuteTask()
                                    End If
                                End If
                            End If
                        Else
                            'Connect failed.
                            'If profile does not exist, quit program. Else try again in 60 seconds
                            If Not ProfileExists(gMailboxes.Item(gActiveMailboxIndex).strOutlookProfile) Then
                                LogMessage(">>> ERROR: The configured Outlook Profile was not found! Maybe the service is running with the wrong privilege!?", "E")
                                LogEvent(">>> ERROR: The configured Outlook Profile was not found! Maybe the service is running with the wrong privilege!?", EventLogEntryType.Error)
                                Exit While
                            Else
                                LogMessage(">>> WARNING: Outlook Logon failed! Trying again in 60 seconds.....", "W")
                                Threading.Thread.Sleep(60000)
                                Continue While
                            End If
                        End If
                    End If
                    ' This catches a stop requested while the task was running, so no new polling
                    ' time is scheduled.
                    If gRunning = False Then Exit While
                Else
                    ' Outside the global run window the Outlook session is released; the checker
                    ' is still advanced at L1.
                    OutlookLogoff()
                End If
L1:
                dtRuntimeChecker = DateTime.Now.AddSeconds(gInfo.PollingInterval)
            Else
                ' Between due times the run window is rechecked every 250 ms, so the session is
                ' dropped soon after the window closes.
                If Not IsValidRuntime(gInfo.ValidRunDays, gInfo.ValidRunHours) Then
                    OutlookLogoff()
                End If
            End If
            Threading.Thread.Sleep(250)
        End While

        GoTo L4

L3:
        LogMessage(">>> ERROR: There are no Outlook Profiles found! Maybe the service is running with the wrong privileges?", "E")
        LogEvent(">>> ERROR: There are no Outlook Profiles found! Maybe the service is running with the wrong privileges?", EventLogEntryType.Error)
L4:
        ' This cleanup is shared by a normal stop, a missing profile and the no-profiles case. The
        ' live counters in the registry are zeroed, event sinks are released, and garbage
        ' collection with finalizers runs before the Outlook logoff. gStopped is set only after
        ' that logoff.
        ClearStats()
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats", "Uptime", "0")
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats", "Processed", "0")
        eventSinks.Clear()
        eventSinks = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        OutlookLogoff()
        gStopped = True

        ' Only a stop forced through bForceStop ends the process here; otherwise the sub returns
        ' to InitializeAfterCheck.
        If bForceStop Then End
        Exit Sub

' Any unhandled error in the loop is fatal. It is written to both logs, Outlook is logged off and
' the process ends without the L4 cleanup, so the registry statistics are not reset.
L6:
        LogMessage(">>> CRITICAL ERROR IN MAINEVENTLOOP: " & Err.Description, "E")
        LogEvent(">>> CRITICAL ERROR IN MAINEVENTLOOP: " & Err.Description, EventLogEntryType.Error)
        OutlookLogoff()
        End
    End Sub

End Module
