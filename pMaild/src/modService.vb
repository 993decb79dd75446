' Shared state and helpers for a service that logs on to Outlook mailboxes, processes messages by
' task and exports, mails or logs the results. OutlookLogon creates the Outlook and Redemption
' objects that SendMessage, CreateOutlookFolder and SearchFolders use, so it must succeed before
' those run, and OutlookLogoff releases them and ends any Outlook process left behind. The
' per-message fields (iSender, iAddress, oMessage, safeMail, gCurrentFolder, gActiveTask) are read
' by LogDatabase, ExportAttachments and the %NAME substitution in CommandInterpreter, so they must
' be set for the current message first. Logging goes to a daily text file, the event log and,
' optionally, an ODBC table; statistics go to the registry.
Imports System.Data.Odbc
Imports Outlook = Microsoft.Office.Interop.Outlook

Module modService

    ''' <summary>
    ''' Export type names and file extensions, indexed by a task's export type number in LogDatabase
    ''' and in the EXPORTFILETYPE variable.
    ''' </summary>
    Friend gExportType() As String
    Friend gExportEXT() As String
    Friend oOutlook As Microsoft.Office.Interop.Outlook.Application
    Friend oExplorer As Microsoft.Office.Interop.Outlook.Explorer
    Friend oAttachments As Microsoft.Office.Interop.Outlook.Attachments
    Friend oAttachment As Outlook.Attachment
	Friend oMessage As Object
	''' <summary>
	''' Redemption wrapper for the message being processed; ExportAttachments reads its attachments.
	''' </summary>
	Friend safeMail As Object
    Friend Utils As Redemption.MAPIUtils
    Friend oFldr As Microsoft.Office.Interop.Outlook.MAPIFolder
	Friend oNs As Outlook.NameSpace
	Friend OutputFldr As Outlook.MAPIFolder
    Friend CreateFolder As Outlook.MAPIFolder

    Friend gOutlookLogon As Boolean
    ''' <summary>
    ''' Set False just before oNs.Logon and True once it returns, so a False value with
    ''' gStartMonitor True means a logon call is still running.
    ''' </summary>
    Friend gOutlookLogonDone As Boolean = False
    Friend gStartMonitor As Boolean = False

    Friend gMessageCounter As Integer

    Friend gCurrentFolder As String
    Friend gOutputFilename As String
    Friend gOutputFoldername As String

    Friend gStartTime As Date
    Friend gProcessedMessages As Long
	Friend gTotalProcessedMessages As Long

    Friend gPollingInterval As Integer

	Friend gRunning As Boolean = False
	Friend gStopped As Boolean = False
	''' <summary>
	''' Timestamp of the last line LogMessage wrote; used to keep every line's timestamp distinct.
	''' </summary>
	Private gLastTimestamp As String = Nothing

    ''' <summary>
    ''' Interval in milliseconds; statTimerElapsed has the Elapsed handler signature and pushes the
    ''' counters to the registry.
    ''' </summary>
    Friend statTimer As New System.Timers.Timer(50000)
	Friend dblogDatabase As New DSNdb
	Friend maxSyncTimeout As Integer = 0
	Friend bForceStop As Boolean = False

    Friend TaskCheckTimer As New System.Timers.Timer(54298) 'trying to minimize sync overlap with other products
    Friend TaskCheckCount As Integer
    Friend TaskCheckMax As Integer

	Friend eventSinks As New ArrayList

	'variables that hold currently processed message details
	Friend iAddress As String = ""
	Friend iSubject As String = ""
	Friend iSender As String = ""

	''' <summary>
	''' Elapsed handler: writes uptime and message counters with UpdateStats.
	''' </summary>
	Friend Sub statTimerElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
		UpdateStats()
	End Sub

    ''' <summary>
    ''' Removes every subkey of STAT_TASKS under HKLM; the key itself stays. Any registry error is
    ''' written to the event log and ends the sweep.
    ''' </summary>
    Friend Sub ClearStats()

        Try

            ' Opened once just to test that the key exists; the read-only handle below lists the
            ' names, and a writable handle is opened for each delete.
            If Not My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\STAT_TASKS") Is Nothing Then
                Dim subkeys() As String
                Using regKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\STAT_TASKS")
                    subkeys = regKey.GetSubKeyNames
                    For Each subkey As String In subkeys
                        Using regKey2 As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\STAT_TASKS", True)
                            ' DeleteSubKey only removes a key without children; a subkey that has
                            ' its own subkeys throws and lands in the Catch.
                            regKey2.DeleteSubKey(subkey)
                        End Using
                    Next
                End Using
            End If

        Catch ex As Exception

            LogEvent(ex.Message, EventLogEntryType.Error)
            Exit Sub

        Finally

            My.Computer.Registry.CurrentUser.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Writes one line per non-empty CRLF-separated part of strMessage to a daily file
    ''' &lt;ProductNameShort&gt;_yyyy-MM-dd.log in LogDir, the Configuration Manager's today's log,
    ''' with fields separated by ¦. Nothing is written when logging is off, and write errors go to
    ''' the event log.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal strStatus As String)

        ' Any failure, such as a missing log folder or a locked file, jumps to the handler, which
        ' reports to the event log instead of this file.
        On Error GoTo ErrHandler

        If Not gInfo.EnableLogging Then
            Exit Sub
        End If

        Dim msgArray() As String
        Dim theMessage As String
        Dim sTimestamp As String = Nothing
        Dim oLogfile As System.IO.StreamWriter

        ' Format yyyyMMdd HH:mm:ss.fff, for example 20240105 14:03:07.042; the milliseconds are
        ' padded to three digits.
        sTimestamp = Format(Date.Now, "yyyyMMdd HH:mm:ss") & "." & Date.Now.Millisecond.ToString.PadLeft(3, "0")
        oLogfile = IO.File.AppendText(gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & Format(Date.Now, "yyyy-MM-dd") & ".log")

        ReDim msgArray(0)
        ' Splitting on CRLF gives one log line per message line; empty parts, such as after a
        ' trailing CRLF, are skipped below.
        msgArray = Split(strMessage, vbCrLf, -1, CompareMethod.Text)

        For Each theMessage In msgArray
            If theMessage = "" Then
            Else
                ' Busy-waits until the clock gives a timestamp different from the last one
                ' written, so two lines never share one and keep their order when sorted.
                While sTimestamp = gLastTimestamp
                    sTimestamp = Format(Date.Now, "yyyyMMdd HH:mm:ss") & "." & Date.Now.Millisecond.ToString.PadLeft(3, "0")
                End While

                gLastTimestamp = sTimestamp

                oLogfile.WriteLine("[" & sTimestamp & "]¦" & strStatus & "¦" & theMessage)
            End If
        Next

        oLogfile.Close()

        Exit Sub

ErrHandler:

        LogEvent("Error writing to logfile: " & Err.Description, EventLogEntryType.Error)

    End Sub

    ''' <summary>
    ''' Marks each enabled task as not processing and never run, under
    ''' STAT_TASKS_LIVE\&lt;mailbox&gt;_&lt;task&gt;. Errors are skipped so one bad entry does not
    ''' stop the rest.
    ''' </summary>
    Friend Sub TaskStatInit()

        On Error Resume Next

        Dim intTaskCount As Integer

        ' gTasks is indexed from 1.
        For intTaskCount = 1 To gTasks.Count

            If gTasks.Item(intTaskCount).intEnabled Then

                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\STAT_TASKS_LIVE\" & gTasks.Item(intTaskCount).strMailbox & "_" & gTasks.Item(intTaskCount).strName, "IsProcessing", "0")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\STAT_TASKS_LIVE\" & gTasks.Item(intTaskCount).strMailbox & "_" & gTasks.Item(intTaskCount).strName, "LastRun", "0")

            End If

        Next

    End Sub

    ''' <summary>
    ''' Ends all OUTLOOK processes. With bImmediate False it first waits up to OlkTimeoutSeconds
    ''' (default 10) from the registry, checking once a second, so a process that exits on its own
    ''' is left alone.
    ''' </summary>
    Friend Sub CheckKillOutlook(ByVal bImmediate As Boolean)

        On Error GoTo ErrHandler

        Dim startTime As Date = Date.Now
        Dim processCount As Process()

        processCount = Process.GetProcessesByName("OUTLOOK")

        If processCount.Length = 0 Then
            'we're clear
            Exit Sub
        End If

        If Not bImmediate Then
            'call spawning process might still need it -wait for the timeout
            LogMessage("Outlook still active.  " & My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort, "OlkTimeoutSeconds", "10") & " seconds timeout before termination.", "I")

            ' The timeout is read again on each pass; with the default 10 the loop runs until 10
            ' seconds have passed or no Outlook process remains.
            While ((DateDiff(DateInterval.Second, startTime, Date.Now) < CShort(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort, "OlkTimeoutSeconds", "10"))) And (processCount.Length > 0))
                ' Pumps pending window messages before each one-second sleep so the thread keeps
                ' handling messages while it waits.
                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(1000)
                processCount = Process.GetProcessesByName("OUTLOOK")
            End While

            processCount = Nothing
        End If

        ' Listed again because the process list may have changed during the wait.
        processCount = Process.GetProcessesByName("OUTLOOK")

        For Each oProcess As Process In processCount
            oProcess.Kill()
            If bImmediate Then
                LogMessage("Stray Outlook process (PID: " & oProcess.Id.ToString & ") removed.", "I")
            Else
                LogMessage("Outlook process (PID: " & oProcess.Id.ToString & ") terminated after release timeout.", "I")
            End If
        Next

        Exit Sub

ErrHandler:

        LogMessage("Error releasing Outlook process: " & Err.Description, "E")

    End Sub

    ''' <summary>
    ''' Checks the current day and hour against two masks: strValidRunDays has one character per day
    ''' starting with Monday, and strValidRunHours one per hour starting at 00. A "0" in the
    ''' matching position forbids running.
    ''' </summary>
    Friend Function IsValidRuntime(ByVal strValidRunDays As String, ByVal strValidRunHours As String) As Boolean

        On Error Resume Next

        ' Monday maps to position 1 and Sunday to 7, for example "1111100" allows only weekdays.
        Select Case Now.DayOfWeek

            Case DayOfWeek.Monday
                If Mid(strValidRunDays, 1, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Tuesday
                If Mid(strValidRunDays, 2, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Wednesday
                If Mid(strValidRunDays, 3, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Thursday
                If Mid(strValidRunDays, 4, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Friday
                If Mid(strValidRunDays, 5, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Saturday
                If Mid(strValidRunDays, 6, 1) = "0" Then
                    Return False
                End If

            Case DayOfWeek.Sunday
                If Mid(strValidRunDays, 7, 1) = "0" Then
                    Return False
                End If

        End Select

        ' The hour picks its character: at 14:25 the hour is 14, so position 15 is read, and "0"
        ' there stops the run.
        If CDbl(Mid(strValidRunHours, CShort(Format(Date.Now, "HH")) + 1, 1)) = 0 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Logs on to the active mailbox's Outlook profile and keeps the session in oOutlook, oNs and
    ''' Utils. Returns True at once while a session is open; on failure it logs, forces a logoff and
    ''' returns False.
    ''' </summary>
    Friend Function OutlookLogon() As Boolean

		On Error GoTo ErrHandler

		If gOutlookLogon Then Return True

        LogMessage("Logging on to: " & gMailboxes.Item(gActiveMailboxIndex).strName & " (" & gMailboxes.Item(gActiveMailboxIndex).strOutlookProfile & ")", "I")

        ' Dropping the old reference first means a failed CreateObject leaves oOutlook empty
        ' rather than pointing at a previous session.
        oOutlook = Nothing
        oOutlook = CreateObject("Outlook.Application")

        Utils = New Redemption.MAPIUtils
        oNs = oOutlook.GetNamespace("MAPI")

		gOutlookLogonDone = False
		gStartMonitor = True

		' Logs on with the named profile; the other arguments ask for no dialog and a new session.
		oNs.Logon(gMailboxes.Item(gActiveMailboxIndex).strOutlookProfile, , False, True)

		gOutlookLogonDone = True
		gStartMonitor = False
		gOutlookLogon = True

        LogMessage("Logon succeeded", "I")

        LogMessage("Outlook version: " & oOutlook.Version, "I")

		Return True

ErrHandler:

        LogMessage("Error logging on mailbox: " & Err.Description, "E")
		Err.Clear()
		gStartMonitor = False

		' Forced so the partly created objects are released and a stray Outlook process is ended
		' even though gOutlookLogon is still False.
		OutlookLogoff(True)

		Return False

    End Function

    ''' <summary>
    ''' Releases every Outlook and Redemption object, logs off, quits Outlook and then waits for or
    ''' ends its process. Without bForce it does nothing when no logon is recorded.
    ''' </summary>
    Friend Sub OutlookLogoff(Optional ByVal bForce As Boolean = False)

        Try

            If gOutlookLogon = False And bForce = False Then Exit Sub

            LogMessage("Logging off mailbox: " & gActiveMailbox & "...", "I")

            ' Clean up
            Utils.Cleanup()
            ' The message, attachment and folder references are cleared before Logoff and Quit so
            ' no item still points into the session being closed.
            Utils = Nothing
            oMessage = Nothing
            safeMail = Nothing
            oAttachment = Nothing
            oAttachments = Nothing
            oFldr = Nothing
            OutputFldr = Nothing
            CreateFolder = Nothing

            oNs.Logoff()
            oNs = Nothing
            oOutlook.Quit()
            oOutlook = Nothing

            ' Quit may leave the process running for a while; CheckKillOutlook waits for the
            ' configured timeout before ending it.
            Call CheckKillOutlook(False)

            ' Only cleared after a full cleanup; if a step throws, the flag stays True and the
            ' error is logged.
            gOutlookLogon = False

            LogMessage("Logoff succeeded", "I")

        Catch ex As Exception
            LogMessage("Error logging off mailbox: " & ex.Message, "E")
        End Try

    End Sub

    ''' <summary>
    ''' True when at least one enabled task belongs to the mailbox at MailboxIndex (matched by
    ''' name); otherwise logs a warning and returns False.
    ''' </summary>
    Friend Function MailboxHasTasks(ByVal MailboxIndex As Integer) As Boolean

        On Error Resume Next

        Dim i As Integer

        For i = 1 To gTasks.Count
            If gTasks.Item(i).strMailbox = gMailboxes.Item(MailboxIndex).strName Then
                If gTasks.Item(i).intEnabled Then
                    Return True
                End If
            End If
        Next

        LogMessage("No scheduled tasks on mailbox " & gMailboxes.Item(gActiveMailboxIndex).strName & ".  Skipping.", "W")

        Return False

    End Function

    ''' <summary>
    ''' Sends through the logged-on Outlook session via a Redemption SafeMailItem. Returns True when
    ''' there is no recipient (only a warning is logged), and False on an exception or when the sync
    ''' check after sending fails.
    ''' </summary>
    Friend Function SendMessage(ByVal strRecipients As String, ByVal strSubject As String, ByVal strMessage As String, ByVal cAttachments As Collection, Optional ByVal bFooter As Boolean = True) As Boolean

        Dim intAtt As Integer
        Dim bRecipient As Boolean
        Dim oMsg As Object
        Dim msgAttachment As Redemption.SafeMailItem
        Dim SyncCheck As New OutlookSync

        Try

            SendMessage = True

            oMsg = oOutlook.CreateItem(Outlook.OlItemType.olMailItem)
            msgAttachment = New Redemption.SafeMailItem
            ' Attachments and recipients are added through the Redemption wrapper while subject
            ' and body are set on the Outlook item itself.
            msgAttachment.Item = oMsg

            For Each att As String In cAttachments
                'add attachments
                If IO.File.Exists(att) Then
                    msgAttachment.Attachments.Add(att)
                End If
            Next att

            Dim strRecName As String()

            ' Recipients are separated by semicolons; empty parts, such as from "a@x;;b@x;", are
            ' ignored.
            strRecName = strRecipients.Split(";")
            For intAtt = 0 To strRecName.Length - 1
                If strRecName(intAtt) <> "" Then
                    msgAttachment.Recipients.Add(strRecName(intAtt))
                    bRecipient = True
                End If
            Next

            If bRecipient Then
                oMsg.Subject = strSubject
                oMsg.Body = strMessage
                msgAttachment.Send()
                ' Asks Redemption to deliver queued mail at once, then DoSync below must succeed
                ' for the send to count.
                Utils.DeliverNow(1, 0)

                If Not SyncCheck.DoSync Then
                    SendMessage = False
                    LogMessage("Sync timeout during Send", "E")

                Else
                    If gInfo.Log2Database Then LogDatabase("SEND", iSender, iAddress, oMessage.Subject, safeMail.Attachments.Count, 0, Date.Now)

                End If

            Else
                LogMessage("Message has no recipient. Skipping.", "W")
            End If

        Catch ex As Exception
            LogMessage("Error sending message: " & ex.Message, "E")
            SendMessage = False

        Finally
            msgAttachment = Nothing
            oMsg = Nothing
            SyncCheck = Nothing

        End Try

    End Function

    ''' <summary>
    ''' False when the message cannot be built (an invalid address) or neither server delivers it.
    ''' When the primary fails and no SMTP2server is set, nothing is logged.
    ''' </summary>
    Friend Function SendMessageSMTP(ByVal strFromName As String, ByVal strFromAddress As String, ByVal strRecipients As String, ByVal strSubject As String, ByVal strMessage As String, ByVal cAttachments As Collection) As Boolean

        Try

            Dim hasRecipient As Boolean
            Dim strRecName As String()
            Dim Recipient As String
            Dim Attachment As String
            Dim message As Net.Mail.MailMessage
            Dim strFromMailbox As Net.Mail.MailAddress
            Dim strRecipient As Net.Mail.MailAddress
            Dim mailCredentials As Net.NetworkCredential

            ' Starts True and turns False only when sending throws; no recipient still returns
            ' True after a warning.
            SendMessageSMTP = True
            hasRecipient = False

            message = New Net.Mail.MailMessage

            Using message
                message.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.Never
                ' An invalid sender or recipient address throws here or in the loop, which the
                ' outer Catch turns into False.
                strFromMailbox = New Net.Mail.MailAddress(strFromAddress, strFromName)
                message.From = strFromMailbox
                message.Subject = strSubject
                message.Body = strMessage

                strRecName = strRecipients.Split(";")

                ' Semicolon-separated, empty parts skipped, the same as SendMessage.
                For Each Recipient In strRecipients.Split(";")

                    If Recipient <> "" Then

                        strRecipient = New Net.Mail.MailAddress(Recipient)
                        message.To.Add(strRecipient)
                        hasRecipient = True

                    End If

                Next

                For Each Attachment In cAttachments
                    If IO.File.Exists(Attachment) Then
                        message.Attachments.Add(New System.Net.Mail.Attachment(Attachment))
                    End If
                Next

                If hasRecipient Then

                    Try
                        Using mailClient As New Net.Mail.SmtpClient
                            mailClient.Host = gInfo.SMTP1server
                            ' The port is stored as text; a non-numeric value throws and falls
                            ' through to the SMTP-2 server.
                            mailClient.Port = Integer.Parse(gInfo.SMTP1port)
                            ' Sixty seconds for the primary server.
                            mailClient.Timeout = 60000
                            mailClient.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network
                            mailClient.EnableSsl = (gInfo.SMTP1username <> "")

                            ' An empty user name sends with the service account's default
                            ' credentials; a user name and password are only sent over TLS.
                            If gInfo.SMTP1username <> "" Then
                                mailCredentials = New System.Net.NetworkCredential(gInfo.SMTP1username, gInfo.SMTP1password)
                                mailClient.UseDefaultCredentials = False
                                mailClient.Credentials = mailCredentials
                            Else
                                mailClient.UseDefaultCredentials = True
                            End If

                            mailClient.Send(message)

                        End Using

                    Catch ex As Exception

                        ' False until the alternate server succeeds; with no SMTP2server the
                        ' result stays False.
                        SendMessageSMTP = False
                        Try

                            If gInfo.SMTP2server <> "" Then

                                LogMessage("Error sending mail to primary, using SMTP-2: " & ex.Message, "W")

                                ' Reuses the same message object, so recipients and attachments
                                ' need not be built again.
                                Using mailClientT As New Net.Mail.SmtpClient
                                    mailClientT.Host = gInfo.SMTP2server
                                    mailClientT.Port = Integer.Parse(gInfo.SMTP2port)
                                    mailClientT.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network
                                    mailClientT.EnableSsl = (gInfo.SMTP2username <> "")
                                    If gInfo.SMTP2username <> "" Then
                                        mailCredentials = New System.Net.NetworkCredential(gInfo.SMTP2username, gInfo.SMTP2password)
                                        mailClientT.UseDefaultCredentials = False
                                        mailClientT.Credentials = mailCredentials
                                    Else
                                        mailClientT.UseDefaultCredentials = True
                                    End If

                                    mailClientT.Send(message)
                                    SendMessageSMTP = True

                                End Using

                            End If

                        Catch exT As Exception
                            LogMessage("Error sending mail to alternate: " & exT.Message, "E")
                        End Try

                    End Try

                Else

                    LogMessage("Message has no recipient. Skipping.", "W")

                End If

            End Using

        Catch ex As Exception
            LogMessage("Error sending message: " & ex.Message, "E")
            SendMessageSMTP = False

        End Try

    End Function

    ''' <summary>
    ''' Makes sure every level of a folder path exists in the session, creating the missing ones,
    ''' and leaves the deepest folder in OutputFldr. Returns False when the store is not found or a
    ''' call fails.
    ''' </summary>
    Friend Function CreateOutlookFolder(ByVal strFolderPath As String) As Boolean

        On Error GoTo ErrHandler
        Dim intCounter As Integer
        Dim oFolder As Outlook.MAPIFolder = Nothing
        Dim tFolder As Object = Nothing
        Dim folderTree() As String
        Dim checkFolder As Boolean
        Dim refSubPath As String = Nothing
        Dim refFolderPath As String

        ' As \\Root\Level\...: element 2 names the store, whose FolderPath is \\Root; 3 on are the levels.
        folderTree = ("\\" & Text.RegularExpressions.Regex.Replace(strFolderPath, "^\\+|\\+$", "")).Split("\")
        refFolderPath = "\\" & folderTree(2)

        ' The store is the top-level folder whose FolderPath is exactly \\Mailbox; the comparison
        ' is case-sensitive.
        For Each oFolder In oNs.Folders
            If oFolder.FolderPath = refFolderPath Then
                tFolder = oFolder
                Exit For
            End If

        Next

        If tFolder Is Nothing Then

            LogMessage("Could not determine root for given folder path: " & refFolderPath & ".  Outlook folder may already exist.", "E")
            oFolder = Nothing

            Return False

        End If

        If tFolder.Folders.Count = 0 Then
            'top level folder exists but there are no subfolders
            intCounter = 3
        ElseIf folderTree.Length > 3 Then
            ' look for highest sub folder that already exists
            For intCounter = 3 To folderTree.Length - 1
                refSubPath = refSubPath & folderTree(intCounter)
                For Each oFolder In tFolder.Folders
                    If oFolder.FolderPath = refFolderPath & "\" & refSubPath Then
                        checkFolder = True
                        Exit For
                    End If
                Next
                If checkFolder = False Then
                    Exit For
                Else
                    tFolder = oFolder
                    refSubPath = refSubPath & "\"
                    checkFolder = False
                End If
            Next
        Else
            intCounter = 3
        End If

        ' Continues from the first missing level; if all levels exist intCounter is already past
        ' the end and nothing is created. With only a store name, OutputFldr becomes the store
        ' root.
        For intCounter = intCounter To folderTree.Length - 1
            tFolder = tFolder.Folders.Add(folderTree(intCounter))
            If gInfo.VerboseLogging Then LogMessage("Created folder: " & tFolder.FolderPath & ".", "I")
        Next

		OutputFldr = tFolder
		tFolder = Nothing
		oFolder = Nothing

		Return True

ErrHandler:

        LogMessage("Failed to create folder: " & Err.Description, "E")

        Return False

    End Function

    ''' <summary>
    ''' Inserts one row per action into LogTable with eleven values in a fixed column order, then
    ''' purges old rows if enabled. Any failure switches database logging off for the rest of the
    ''' run.
    ''' </summary>
    Friend Sub LogDatabase(ByVal strFunction As String, ByVal strSenderName As String, ByVal strSenderAddress As String, ByVal strSubject As String, _
    ByVal intAttCount As Integer, ByVal intType As Integer, ByVal dReceivedTime As Date)

        On Error GoTo ErrHandler

        Dim strResult As String

        ' The values go as parameters: dates as dates, and quotes or backslashes (folder paths) as
        ' they are. intType must be a valid index into gExportType, or the handler turns logging off.
        strResult = dblogDatabase.Query("insert into " & gInfo.LogTable & " values(?,?,?,?,?,?,?,?,?,?,?)", Date.Now(),
                                        gActiveMailbox, CStr(gTasks.Item(gActiveTask).strName), strFunction, gCurrentFolder,
                                        strSenderName, strSenderAddress, strSubject, intAttCount, gExportType(intType), dReceivedTime)

        If strResult <> gcDatabaseOK Then
            'db error
            LogMessage("Database logging error: " & strResult, "E")
            LogMessage("Turning DB logging off.", "W")
            gInfo.Log2Database = False
            Exit Sub
        End If

        ' The purge runs after every successful insert, not on a schedule.
        If gInfo.PurgeTable Then
            PurgeDatabase()
        End If

        Exit Sub

ErrHandler:

        LogMessage("Database logging error: " & Err.Description, "E")
        LogMessage("Turning DB logging off.", "W")
        gInfo.Log2Database = False

    End Sub

    ''' <summary>
    ''' Deletes, one statement per row, each row whose fldDate is more than PurgeDays day
    ''' boundaries old. With PurgeDays 30, rows from the last 30 days are kept. Only successful
    ''' deletes are counted. The table has no key: a delete takes every row of the same fldDate.
    ''' </summary>
    Private Sub PurgeDatabase()

        On Error GoTo ErrHandler

        Dim myReader As Odbc.OdbcDataReader
        Dim strResult As String
        Dim intCount As Integer

        ' Rows come in date order; each row found to be older than the limit triggers its own
        ' delete.
        strResult = dblogDatabase.Query("select * from " & gInfo.LogTable & " order by fldDate")
        If strResult = gcDatabaseOK Then
            myReader = dblogDatabase.Read
            While myReader.Read
                ' DateDiff with "d" counts midnights crossed, so a row from 31 days back has 31
                ' and is removed with PurgeDays 30.
                If DateDiff("d", myReader.Item("fldDate"), Date.Now) > gInfo.PurgeDays Then
                    strResult = dblogDatabase.Query("delete from " & gInfo.LogTable & " where fldDate=?", myReader.Item("fldDate"))
                    If strResult = gcDatabaseOK Then
                        intCount += 1
                    End If
                End If
            End While
        End If

        If intCount > 0 Then LogMessage("Database purge: " & intCount.ToString & " entries deleted from " & gInfo.LogTable & ".", "I")

        Exit Sub

ErrHandler:

        LogMessage("Error purging database: " & Err.Description, "E")

    End Sub

    ''' <summary>
    ''' Does nothing unless the task has Extended enabled, and the notice is logged only when the
    ''' message has attachments. Returns False when an attachment could not be saved. The task model
    ''' has no folder of its own for attachments: they go to strOutputDirectory.
    ''' </summary>
    Friend Function ExportAttachments(ByVal strOutputDirectory As String) As Boolean

        ' Starts True, so a task without Extended Actions returns True even though nothing is
        ' saved.
        ExportAttachments = True
        Try

            If Not gTasks.Item(gActiveTask).intSaveAttachments Then
                If safeMail.Attachments.Count > 0 Then
                    LogMessage("Export Attachments command was ignored.  'Extended Actions' must be enabled for the task.", "I")
                End If
                Exit Function
            End If

            Dim x As Integer
            Dim strFilename As String
            Dim strAttFilename As String

            ' Adds a trailing backslash so names can be appended directly.
            If Right(strOutputDirectory, 1) <> "\" Then strOutputDirectory = strOutputDirectory & "\"

            ' Redemption attachment collections are indexed from 1.
            For x = 1 To safeMail.Attachments.Count

                'determine filename for the attachment that's being processed
                strAttFilename = ValidateFilename(safeMail.Attachments(x).FileName)
                ' Names that would point at the folder itself or its parent become empty after
                ' cleaning.
                If strAttFilename = "." OrElse strAttFilename = ".." Then strAttFilename = ""
                strFilename = strAttFilename

                'rename duplicate files
                If gTasks.Item(gActiveTask).intNumberAttachments Then
                    Dim strAttachmentName As String
                    Dim strAttachmentExt As String
                    Dim i As Integer = 1

                    ' With numbering on, an existing report.pdf makes it try report1.pdf,
                    ' report2.pdf and so on, and the first free name is used.
                    If IO.File.Exists(strOutputDirectory & strAttFilename) Then

                        While IO.File.Exists(strOutputDirectory & IO.Path.GetFileNameWithoutExtension(strAttFilename) & i.ToString & IO.Path.GetExtension(strAttFilename))
                            i += 1
                        End While

                        strAttachmentName = IO.Path.GetFileNameWithoutExtension(strAttFilename)
                        strAttachmentExt = IO.Path.GetExtension(strAttFilename)
                        strFilename = strAttachmentName & i.ToString & strAttachmentExt
                    End If
                End If

                ' Size is in bytes and the KB figure is rounded down: 1536 bytes shows as 1KB.
                LogMessage("Exporting Attachment " & x.ToString & ": " & strFilename & " (" & Int(safeMail.Attachments(x).Size / 1024).ToString & "KB).", "I")
                safeMail.Attachments(x).SaveAsFile(strOutputDirectory & strFilename)
            Next

        Catch ex As Exception
            LogMessage("Error exporting message attachments: " & ex.Message, "W")
            ExportAttachments = False
        End Try

    End Function

    ''' <summary>
    ''' Walks a path of the form \\Store\Level\... through lFldr by name and stores the folder found
    ''' in OutputFldr when bFolder is True, otherwise in oFldr. A missing level raises an error,
    ''' which logs (unless bSilent) and returns False.
    ''' </summary>
    Friend Function SearchFolders(ByVal lFldr As Outlook.Folders, ByVal strFolderPath As String, ByVal bFolder As Boolean, Optional ByVal bSilent As Boolean = False) As Boolean

        On Error GoTo ErrHandler
        Dim tFolder As Outlook.MAPIFolder
        Dim folderTree() As String
        Dim intCounter As Integer

        ' The path is split as given, without trimming, so it must start with two backslashes for
        ' element 2 to be the store name.
        folderTree = strFolderPath.Split("\")
        tFolder = lFldr.Item(folderTree(2))

        For intCounter = 3 To folderTree.Length - 1
            tFolder = tFolder.Folders.Item(folderTree(intCounter))
        Next

        If bFolder Then
            OutputFldr = tFolder
        Else
            oFldr = tFolder
        End If

        Return True

ErrHandler:
        If Not bSilent Then
            LogMessage("Error traversing mailbox folders: " & Err.Description, "E")
        End If
        OutputFldr = Nothing

        Return False

    End Function

    ''' <summary>
    ''' Expands %NAME variables in a command string. A name starts at % and ends at the next space,
    ''' which is consumed: "copy %SUBJECT now" becomes "copy " + subject + "now". If another % comes
    ''' before any space, the text from the earlier % is copied as it is and the later % starts the
    ''' name.
    ''' </summary>
    Public Function CommandInterpreter(ByVal CommandString As String) As String

        On Error GoTo ErrHandler

        'parses string for embedded variable names and fill them

        Dim NewString As String
        Dim ClosingFlag As Boolean
        Dim bParsing As Boolean
        Dim y As Integer
        Dim x As Integer
        Dim strVarName As String
        Dim z As Integer = 1


        x = InStr(z, CommandString, "%", CompareMethod.Text)

        If x = 0 Then
            'no variables embedded - leave
            Return CommandString
        End If

        bParsing = True

        Do While bParsing

NextVariable:
            'get all data up to next % and attach it to the new command line
            NewString = NewString & Mid(CommandString, z, x - z)
            'see if the next % has another % after it
            strVarName = Nothing

            ClosingFlag = False
            For y = x + 1 To Len(CommandString)
                If Mid(CommandString, y, 1) = "%" Then
                    z = x
                    x = y
                    GoTo NextVariable
                ElseIf Mid(CommandString, y, 1) = " " Then
                    ClosingFlag = True
                    Exit For
                End If
            Next

            If ClosingFlag Then
                'encountered blank space after second %, take the variable name as string between % signs
                strVarName = Mid(CommandString, x, y - x + 1)
                NewString = NewString & ProcessVars(strVarName)
                z = y + 1
                x = InStr(z, CommandString, "%", CompareMethod.Text)
                'If there are no more % signs, add the rest of the original string and get out
                If x = 0 Then
                    NewString = NewString & Mid(CommandString, z, Len(CommandString) - y)
                    bParsing = False
                End If
            Else
                'no more %, add the rest of the original string
                NewString = NewString & Mid(CommandString, x, Len(CommandString) - x + 1)
                bParsing = False
            End If

        Loop

        'see if there are some variables in our result value left to expand.
        If InStr(1, NewString, "<ENV|", CompareMethod.Text) <> 0 Then
            ' A substituted value that contains "<ENV|" makes the whole result be parsed again.
            NewString = CommandInterpreter(NewString)
        End If

        Return NewString

ErrHandler:

        LogMessage("Error parsing control string: " & Err.Description, "E")

        ' The error text is returned inside COMMAND_ERROR markers in place of the expanded string.
        Return "COMMAND_ERROR: " & Err.Description & "COMMAND_ERROR"

    End Function

    ''' <summary>
    ''' Maps a "%NAME " token to its value from the current message, task, mailbox or clock. Names
    ''' are case-insensitive; an unknown name gives an empty value, so it disappears from the
    ''' output.
    ''' </summary>
    Private Function ProcessVars(ByVal VarName As String) As String

        On Error GoTo ErrHandler

        Dim strTemp As String
        Dim vars() As String

        ProcessVars = Nothing

        strTemp = Mid(VarName, 2, Len(VarName) - 2)
        VarName = strTemp.ToUpper
        Select Case VarName

            Case "SENDER"
                Return iSender

            Case "SENDERADDRESS"
                Return iAddress

            Case "SUBJECT"
                Return oMessage.Subject

            Case "MAILBOX"
                Return gActiveMailbox

            Case "TASKNAME"
                Return gTasks.Item(gActiveTask).strName

            Case "FOLDERPATH"
                ' Backslashes are removed, so "\\Mailbox\Inbox" becomes "MailboxInbox".
                Return gCurrentFolder.Replace("\", "")

            Case "OUTPUTFOLDER"
                Return gOutputFoldername

            Case "OUTPUTFILE"
                Return gOutputFilename

            Case "EXPORTFILETYPE"
                Return gExportEXT(gTasks.Item(gActiveTask).intExportType)

            Case "YEAR"
                Return Format(Date.Now, "yyyy")

            Case "YEAR2"
                Return Format(Date.Now, "yy")

            Case "QTR"
                Return DatePart("q", Date.Now)

            Case "WEEK"
                ' DatePart with its default first day, Sunday, and first week containing 1
                ' January.
                Return DatePart("ww", Date.Now)

            Case "WEEK_WED"
                Return DatePart("ww", Date.Now, FirstDayOfWeek.Wednesday)

            Case "WEEK_THU"
                Return DatePart("ww", Date.Now, FirstDayOfWeek.Thursday)

            Case "WEEK_FRI"
                Return DatePart("ww", Date.Now, FirstDayOfWeek.Friday)

            Case "WEEK_SAT"
                Return DatePart("ww", Date.Now, FirstDayOfWeek.Saturday)

            Case "WEEK_SUN"
                Return DatePart("ww", Date.Now, FirstDayOfWeek.Sunday)

            Case "WEEKNUM1"
                ' Week of the year in the current culture's calendar, with weeks starting Monday
                ' and week 1 being the one containing 1 January.
                Return System.Threading.Thread.CurrentThread.CurrentCulture.Calendar.GetWeekOfYear(Date.Now, Globalization.CalendarWeekRule.FirstDay, DayOfWeek.Monday).ToString

            Case "DAYOFWEEK"
                Return GetDayOfWeek()

            Case "DAY"
                Return Format(Date.Now, "dd")

            Case "MONTH"
                Return Format(Date.Now, "MM")

            Case "MONTH3"
                Return Format(Date.Now, "MMM")

            Case "HOUR"
                Return Format(Date.Now, "HH")

            Case "MINUTE"
                Return Format(Date.Now, "mm")

            Case "SECOND"
                Return Format(Date.Now, "ss")

            Case "MILLISECOND"
                Return Date.Now.Millisecond.ToString.PadLeft(3, "0")

        End Select

        Select Case Left(VarName, 3)

            Case "FNC"
                ' Form FNC¦text, for example "%FNC¦a:b.txt " gives "ab.txt". The argument ends at
                ' the first space like any variable, so it cannot contain one.
                vars = strTemp.Split("¦"c)
                If vars.Length <> 2 Then
                    Return "COMMAND_ERROR: " & strTemp & "COMMAND_ERROR"
                Else
                    Select Case vars(0).ToUpper
                        Case "FNC"
                            Return ValidateFilename(vars(1))
                    End Select
                End If

        End Select

        Exit Function

ErrHandler:

        LogMessage("Error substituting variables in constant: " & Err.Description, "E")

    End Function

    ''' <summary>
    ''' Returns the path with trailing dots removed; the first two characters are kept apart when
    ''' the second one is a backslash.
    ''' </summary>
    Friend Function ValidatePath(ByVal strFilename As String) As String

        On Error Resume Next

        Dim invalidChars As String = ""
        Dim path As String
        Dim x As Integer
        Dim y As Integer
        Dim trimChar As Char() = {"."c}

        If Mid(strFilename, 2, 1) = "\" Then
            path = Right(strFilename, Len(strFilename) - 2)
            For y = 1 To invalidChars.Length
                path = path.Replace(Mid(invalidChars, y, 1), "")
            Next

            path = Left(strFilename, 2) & path
        Else
            path = strFilename
            For x = 1 To Len(invalidChars)
                path = path.Replace(Mid(invalidChars, x, 1), "")
            Next
        End If

        path = path.TrimEnd(trimChar)

        ValidatePath = path

    End Function

    ''' <summary>
    ''' Removes the characters / : * ? " &lt; &gt; | and backslash, then single quotes at either
    ''' end: "'a:b?.txt'" becomes "ab.txt".
    ''' </summary>
    Friend Function ValidateFilename(ByVal strFilename As String) As String

        On Error Resume Next

        Dim invalidChars As String = "/:*?""<>|\"
        ValidateFilename = strFilename

        Dim y As Integer

        For y = 1 To Len(invalidChars)
            ValidateFilename = ValidateFilename.Replace(Mid(invalidChars, y, 1), "")
        Next

        ValidateFilename = ValidateFilename.Trim("'".ToCharArray())

    End Function

	''' <summary>
	''' Names of the Outlook profiles of the account the process runs as, one per subkey of the
	''' Profiles key. Errors are written to both logs and an empty or partial collection is
	''' returned.
	''' </summary>
	Friend Function LoadOutlookProfiles() As Collection

		Dim strProfiles As New Collection

		Try

			If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\Outlook\Profiles") IsNot Nothing Then
				Dim subkeys() As String
				Using regKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\Outlook\Profiles")
					subkeys = regKey.GetSubKeyNames
					For Each subkey As String In subkeys
						strProfiles.Add(subkey)
					Next
				End Using
			End If

		Catch ex As Exception
			LogMessage("Error enumerating Outlook profiles: " & ex.Message, "E")
			LogEvent("Error enumerating Outlook profiles: " & ex.Message, EventLogEntryType.Error)

		Finally
			My.Computer.Registry.CurrentUser.Close()

		End Try

		Return strProfiles

	End Function

    ''' <summary>
    ''' The result string dblogDatabase.Query gives on success; LogDatabase and PurgeDatabase
    ''' compare against it.
    ''' </summary>
    Friend Const gcDatabaseOK As String = "OK"
    ''' <summary>
    ''' The Outlook profiles that Initialize found (LoadOutlookProfiles).
    ''' </summary>
    Friend gProfiles As New Collection

    ''' <summary>
    ''' Exact, case-sensitive match against the names collected in gProfiles.
    ''' </summary>
    Friend Function ProfileExists(ByVal strProfile As String) As Boolean
        For Each strName As String In gProfiles
            If strName = strProfile Then Return True
        Next
        Return False
    End Function

    Friend Function GetDayOfWeek() As String
        ' Full day name in the current culture, for example Monday in English.
        Return Format(Date.Now, "dddd")
    End Function

    ''' <summary>
    ''' An entry in the Application event log under the source ProductNameShort. Errors are ignored,
    ''' because error handlers call this.
    ''' </summary>
    Friend Sub LogEvent(ByVal strMessage As String, ByVal entryType As EventLogEntryType)
        On Error Resume Next
        EventLog.WriteEntry(gInfo.ProductNameShort, strMessage, entryType)
    End Sub

    ''' <summary>
    ''' Uptime (minutes since gStartTime), Processed and TotalProcessed under
    ''' HKLM\Software\Company\ProductNameShort\Stats, where Initialize and the Configuration Manager
    ''' read them.
    ''' </summary>
    Friend Sub UpdateStats()
        Dim strKey As String = "HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Stats"
        ' Uptime is whole minutes since gStartTime, stored as text like the two counters.
        My.Computer.Registry.SetValue(strKey, "Uptime", DateDiff(DateInterval.Minute, gStartTime, Date.Now).ToString)
        My.Computer.Registry.SetValue(strKey, "Processed", gProcessedMessages.ToString)
        My.Computer.Registry.SetValue(strKey, "TotalProcessed", gTotalProcessedMessages.ToString)
    End Sub

End Module
