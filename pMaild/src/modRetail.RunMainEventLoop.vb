' Runs the service's polling loop until gRunning is cleared. On each due poll inside the
' configured run window, it walks every mailbox that has tasks: it logs on to Outlook, syncs with
' retries read from the registry, then runs each enabled task bound to that mailbox. Global state
' links the steps: gActiveMailboxIndex, gActiveMailbox and gActiveTask tell the called routines
' what to work on, and gRetry and gRetrySync count failures. On stop it cleans up, writes two
' registry values, logs off and sets gStopped. Any runtime error logs, logs off and ends the
' process.
Imports Redemption
Imports pMaild.modCommon

Partial Module modRetail


    Friend Sub RunMainEventLoop()
        ' Every runtime error, including a failed CShort on a registry value, goes to hell, which
        ' ends the process instead of resuming.
        On Error GoTo hell

        ' Initialize the random-number generator.
        Randomize()
        ' Rnd(1) is in [0,1), so the result is 15 to 31; for example Rnd 0.5 gives Int(8.5)+15 =
        ' 23.
        TaskCheckMax = Int(Rnd(1) * 17) + 15

        TaskCheckTimer.Start()

        Dim nextCheck As Date = Date.Now

        Dim eAsm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim identity As System.Security.Principal.WindowsIdentity
        identity = System.Security.Principal.WindowsIdentity.GetCurrent()
        ' Writes a startup entry with the product version and the current Windows account name.
        LogMessage(ReferenceDictionary.AddQueue(22243) & System.Windows.Forms.Application.ProductVersion & ReferenceDictionary.AddQueue(22272) & identity.Name, ReferenceDictionary.AddQueue(10981))

        ' Other code stops the loop by clearing gRunning, which is checked after each task, after
        ' each mailbox and at the head of the inner loop.
        gRunning = True

        Dim thisTask As Integer
        Dim oSync As OutlookSync

        ' This outer loop only holds the Redo label; it exits after one shutdown, and GoTo Redo is
        ' its only path to repeat.
        While (True)
Redo:
            ' Redo resets both retry counters, so every restart begins fresh.
            gRetry = 0
            gRetrySync = 0
            While (gRunning)
                ' DateDiff gives nextCheck minus now in seconds. nextCheck starts as Date.Now, so
                ' the first pass runs at once.
                If DateDiff(DateInterval.Second, Date.Now, nextCheck) <= 0 Then
                    If IsValidRuntime(gInfo.ValidRunDays, gInfo.ValidRunHours) Then
                        ' The loop counter is the global gActiveMailboxIndex, 1-based. No
                        ' mailboxes means no work.
                        For gActiveMailboxIndex = 1 To gMailboxes.Count
                            If MailboxHasTasks(gActiveMailboxIndex) Then
                                ' Reads a property of the mailbox object by late binding. Tasks
                                ' are matched to mailboxes through this name.
                                gActiveMailbox = CStr(CallByName(gMailboxes.Item(gActiveMailboxIndex), ReferenceDictionary.AddQueue(13306), CallType.Get))
                                ' A failed logon waits a minute and restarts from mailbox 1.
                                ' nextCheck was not advanced, so the poll runs again at once.
                                If Not OutlookLogon() Then
                                    LogMessage(ReferenceDictionary.AddQueue(22723), ReferenceDictionary.AddQueue(12294))
                                    ' Snoring
                                    System.Threading.Thread.Sleep(60000)
                                    ' Start the process back up again...
                                    GoTo Redo
                                End If

                                ' This loop leaves in one of three ways. Success goes to Tasks. A
                                ' failure with retries switched off in the registry also goes to
                                ' Tasks. Using up the retries leaves by Exit Do.
                                Do While True
                                    If gRetrySync > 0 Then
                                        LogMessage(ReferenceDictionary.AddQueue(22301), ReferenceDictionary.AddQueue(10981))
                                    End If
                                    oSync = New OutlookSync
                                    If gInfo.ForceDeliveryDownload Then
                                        ' Runs before every sync attempt, retries included.
                                        ' Cleanup runs once, at Tasks.
                                        Utils.DeliverNow(2, 0)
                                    End If

                                    If Not oSync.DoSync() Then
                                        'RW/Sync failed!
                                        If My.Computer.Registry.GetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort, ReferenceDictionary.AddQueue(16597), ReferenceDictionary.AddQueue(10730)) = ReferenceDictionary.AddQueue(16620) Then
                                            gRetrySync += 1
                                            ' gRetrySync is raised before the compare. With a
                                            ' limit of 3, failures 1 to 3 are logged and wait 60
                                            ' s, and the fourth failure makes 4 > 3 and exits.
                                            If gRetrySync > CShort(My.Computer.Registry.GetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort, ReferenceDictionary.AddQueue(16623), ReferenceDictionary.AddQueue(9422))) Then
                                                Exit Do
                                            End If
                                            LogMessage(ReferenceDictionary.AddQueue(22356) & gRetrySync.ToString & ReferenceDictionary.AddQueue(11252) & My.Computer.Registry.GetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort, ReferenceDictionary.AddQueue(16623), ReferenceDictionary.AddQueue(9422)) & ReferenceDictionary.AddQueue(16705), ReferenceDictionary.AddQueue(10981))
                                            ' Snoring
                                            System.Threading.Thread.Sleep(60000)
                                        Else
                                            GoTo Tasks
                                        End If
                                    Else
                                        'RW/Sync "COMPLETED OK!"
                                        gRetrySync = 0
                                        GoTo Tasks
                                    End If
                                Loop
                                ' This point is reached only when sync retries are used up. It
                                ' logs off fully, waits a minute and restarts the poll.
                                oSync = Nothing
                                LogMessage(ReferenceDictionary.AddQueue(22397), ReferenceDictionary.AddQueue(10981))
                                OutlookLogoff(True)
                                LogMessage(ReferenceDictionary.AddQueue(17193), ReferenceDictionary.AddQueue(10981))
                                ' Snoring
                                System.Threading.Thread.Sleep(60000)
                                ' Lets start this back up again...
                                GoTo Redo
Tasks:
                                If gInfo.ForceDeliveryDownload Then
                                    Utils.Cleanup()
                                End If
                                oSync = Nothing
' When ExecuteTask returns False, control jumps back here and the task list is walked again from
' task 1. gRetry is cleared only on success.
ProcessTasks:
                                If gRetry > 0 Then
                                    LogMessage(ReferenceDictionary.AddQueue(22464), ReferenceDictionary.AddQueue(10981))
                                End If
                                For thisTask = 1 To gTasks.Count
                                    ' A task runs only if it is enabled, belongs to the active
                                    ' mailbox, and is inside its own days and start-time window.
                                    If gTasks.Item(thisTask).bEnabled Then
                                        If gTasks.Item(thisTask).sMailbox = gActiveMailbox Then
                                            'Check for valid runtime in configuration
                                            gActiveTask = thisTask
                                            If IsValidRuntime(gTasks.Item(thisTask).sRunDays, gTasks.Item(thisTask).sFromTime) Then
                                                'Do the task...
                                                If Not ExecuteTask() Then
                                                    GoTo ProcessTasks
                                                Else
                                                    gRetry = 0
                                                End If
                                            End If
                                        End If
                                    End If
                                    If Not gRunning Then
                                        Exit For
                                    End If
                                Next thisTask

                                'If we are not running plz leave the loop
                                If Not gRunning Then
                                    ' Leaves the inner loop and goes to shutdown cleanup.
                                    Exit While
                                End If
                                ' With several mailboxes, each session is closed before the next
                                ' one. The 10-second pause comes only between mailboxes, not after
                                ' the last.
                                If gMailboxes.Count > 1 Then
                                    OutlookLogoff(False)
                                    If gActiveMailboxIndex < gMailboxes.Count Then
                                        If gInfo.VerboseLogging Then
                                            LogMessage(ReferenceDictionary.AddQueue(22625), ReferenceDictionary.AddQueue(10981))
                                        End If
                                        System.Threading.Thread.Sleep(10000)
                                    End If
                                End If
                            End If
                            If Not gRunning Then
                                Exit While
                            End If
                        Next
                    Else
                        ' Outside the run window nothing is processed, but nextCheck still moves
                        ' forward.
                        OutlookLogoff(False)
                    End If

                    ' The interval counts from the end of this pass. With PollingInterval 300, the
                    ' next pass is due five minutes after this one finished.
                    nextCheck = Date.Now.AddSeconds(gInfo.PollingInterval)
                Else
                    ' Between polls the session is still closed as soon as the run window ends.
                    If Not IsValidRuntime(gInfo.ValidRunDays, gInfo.ValidRunHours) Then
                        OutlookLogoff(False)
                    End If
                End If
                ' Snoring
                System.Threading.Thread.Sleep(100)
            End While

            'Clean up...
            ClearStats()


            ' Both writes go to a subkey built from Company and ProductNameShort. They store the
            ' value that is also the default when the retry switch is read.
            My.Computer.Registry.SetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort & ReferenceDictionary.AddQueue(10688), ReferenceDictionary.AddQueue(22710), ReferenceDictionary.AddQueue(10730))
            My.Computer.Registry.SetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort & ReferenceDictionary.AddQueue(10688), ReferenceDictionary.AddQueue(16497), ReferenceDictionary.AddQueue(10730))

            ' The sinks are dropped and finalizers are forced to run before OutlookLogoff.
            eventSinks.Clear()
            eventSinks = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()

            OutlookLogoff(False)

            ' gStopped is set only after cleanup and logoff have finished.
            gStopped = True

            ' End ends the process at once when bForceStop is set.
            If bForceStop Then End

            Exit While
        End While

        Exit Sub

hell:
        LogMessage(ReferenceDictionary.AddQueue(22857) & Err.Description, ReferenceDictionary.AddQueue(9845))
        LogEvent(ReferenceDictionary.AddQueue(22857) & Err.Description, EventLogEntryType.Error)
        ' Closes the session fully before the process ends.
        OutlookLogoff(True)
        End
    End Sub

End Module
