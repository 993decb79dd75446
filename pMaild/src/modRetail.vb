' Runs the service's startup sequence and its periodic license recheck, sharing counters, timers
' and stop flags held in modService and settings held in gInfo. Initialize verifies the license
' and any beta expiry, reads registry values, fills the export tables, starts the stats timer,
' loads configuration, prepares the log and temp folders and, optionally, the database log table,
' then calls RunMainEventLoop as its last step. TaskCheck is called repeatedly and verifies the
' license only when its call counter reaches a randomized threshold. On a failed check it stops
' TaskCheckTimer, waits, logs, and sets the stop flags.
Imports System.ServiceProcess
Imports System.Threading
Imports System.Diagnostics
Imports System.IO
Imports System.Timers
Imports System.Windows.Forms


Module modRetail

    Public gRetry As Int32 = 0
    Public gRetrySync As Int32 = 0

    Friend Sub TaskCheck()

        ' Any runtime error in this routine is ignored, and execution continues with the next
        ' statement.
        On Error Resume Next

        modService.TaskCheckCount += 1

        ' With TaskCheckMax at 40, calls 1 to 39 return here and only the 40th reaches the license
        ' check.
        If modService.TaskCheckCount < modService.TaskCheckMax Then Exit Sub

        Dim modLicense As New DongleCode

        If modLicense.CheckLicense Then
            modLicense = Nothing
        Else
            modLicense = Nothing
            modService.LogMessage(ReferenceDictionary.AddQueue(10403), ReferenceDictionary.AddQueue(9845))
            ' The timer is stopped before the 60-second sleep, so no further checks are triggered
            ' during the wait.
            modService.TaskCheckTimer.Stop()
            System.Threading.Thread.Sleep(60000)
            modService.LogEvent(ReferenceDictionary.AddQueue(10539), EventLogEntryType.Error)
            ' Exit Sub leaves TaskCheckCount and TaskCheckMax unchanged, so the counter is not
            ' reset after a failure.
            modService.bForceStop = True
            modService.gRunning = False
            Exit Sub
        End If

        modService.TaskCheckCount = 0
        ' Rnd(1) returns a value in [0,1). The result ranges from 23 to 74; e.g. with draws of 0.5
        ' and then 0.4, Int(0.4*53)=21, 0.5*21=10.5, plus 23 gives 33.5, and Int gives 33.
        modService.TaskCheckMax = Int((Rnd(1) * Int(Rnd(1) * 53)) + 23)

    End Sub

    ''' <summary>
    ''' Setup steps run in a fixed order, and every one of them finishes before RunMainEventLoop is
    ''' entered.
    ''' </summary>
    Friend Sub Initialize()

        Try

            Dim modLicense As New DongleCode

            bICTV = modLicense.CheckLicenseICTV

            If modLicense.CheckLicense = False Then
                modService.LogEvent(ReferenceDictionary.AddQueue(10608), EventLogEntryType.Error)
                End
            End If

            If gInfo.isBeta Then

                ' A result of zero or less means the expiration date is not later than now,
                ' measured in the interval unit passed as the first argument.
                If DateDiff(ReferenceDictionary.AddQueue(10641), Now, CDate(gInfo.Expiration)) <= 0 Then

                    modService.LogEvent(ReferenceDictionary.AddQueue(10644), EventLogEntryType.Error)
                    End

                End If

            End If


            ' The third argument is the default that is returned when the registry value is
            ' absent.
            gTotalProcessedMessages = My.Computer.Registry.GetValue(ReferenceDictionary.AddQueue(8901) & gInfo.Company & ReferenceDictionary.AddQueue(10685) & gInfo.ProductNameShort & ReferenceDictionary.AddQueue(10688), ReferenceDictionary.AddQueue(10701), ReferenceDictionary.AddQueue(10730))

            ' A failed read is swallowed, and maxSyncTimeout keeps whatever value it held before.
            Try
                maxSyncTimeout = My.Computer.Registry.GetValue(ReferenceDictionary.AddQueue(8901) + gInfo.Company + ReferenceDictionary.AddQueue(10685) + gInfo.ProductNameShort, ReferenceDictionary.AddQueue(10733), ReferenceDictionary.AddQueue(10770))
            Catch ex As Exception
            End Try

            ' A missing or zero timeout falls back to 60.
            If maxSyncTimeout = 0 Then
                maxSyncTimeout = 60
            End If

            gStartTime = Date.Now

            ' New String(5) creates six slots, indexes 0 to 5.
            gExportType = New String(5) {}
            gExportType(0) = ReferenceDictionary.AddQueue(10775)
            gExportType(1) = ReferenceDictionary.AddQueue(10780)
            gExportType(2) = ReferenceDictionary.AddQueue(10787)
            gExportType(3) = ReferenceDictionary.AddQueue(10794)
            gExportType(4) = ReferenceDictionary.AddQueue(10803)
            gExportType(5) = ReferenceDictionary.AddQueue(10820)

            ' Index 0 of gExportEXT is never assigned here, so it stays Nothing while
            ' gExportType(0) has a value.
            gExportEXT = New String(5) {}
            gExportEXT(1) = ReferenceDictionary.AddQueue(10827)
            gExportEXT(2) = ReferenceDictionary.AddQueue(10834)
            gExportEXT(3) = ReferenceDictionary.AddQueue(10841)
            gExportEXT(4) = ReferenceDictionary.AddQueue(10850)
            gExportEXT(5) = ReferenceDictionary.AddQueue(10857)

            ' The handler is attached each time Initialize runs, and the timer starts before the
            ' configuration is loaded.
            AddHandler statTimer.Elapsed, AddressOf modService.statTimerElapsed
            statTimer.Start()


            ' The configuration must be loaded before the gInfo.LogDir and gInfo.TempDir checks
            ' below read those paths.
            ConfigurationLoad()

            If gInfo.LogDir = "" Then gInfo.LogDir = Application.StartupPath & ReferenceDictionary.AddQueue(607)

            If Not Directory.Exists(gInfo.LogDir) Then
                Dim aLogdir As DirectoryInfo
                aLogdir = Directory.CreateDirectory(gInfo.LogDir)
            End If


            modService.LogMessage(ReferenceDictionary.AddQueue(10864), ReferenceDictionary.AddQueue(10981))
            modService.LogMessage(ReferenceDictionary.AddQueue(10984), ReferenceDictionary.AddQueue(10981))
            modService.ClearStats()
            modService.TaskStatInit()
            modService.UpdateStats()

            modService.LogMessage(ReferenceDictionary.AddQueue(11041) & regName & ReferenceDictionary.AddQueue(11104) & regCompany, ReferenceDictionary.AddQueue(10981))

            modService.LogMessage(ReferenceDictionary.AddQueue(11109) & modLicense.DongleSerial, ReferenceDictionary.AddQueue(10981))

            If regExpiration <> "" Then
                modService.LogMessage(ReferenceDictionary.AddQueue(11114) & regExpiration, ReferenceDictionary.AddQueue(10981))
            End If

            modLicense = Nothing


            modService.LogMessage(ReferenceDictionary.AddQueue(11143) & maxSyncTimeout.ToString & ReferenceDictionary.AddQueue(11192), ReferenceDictionary.AddQueue(10981))


            If bICTV Then

                modService.LogMessage(ReferenceDictionary.AddQueue(11203), ReferenceDictionary.AddQueue(10981))

                If gInfo.TempDir = "" Then gInfo.TempDir = ReferenceDictionary.AddQueue(720)
                ' Only one trailing character is removed when it matches either lookup value, so a
                ' path ending in two such characters keeps one of them.
                If gInfo.TempDir.Substring(gInfo.TempDir.Length - 1, 1) = ReferenceDictionary.AddQueue(11252) Or gInfo.TempDir.Substring(gInfo.TempDir.Length - 1, 1) = ReferenceDictionary.AddQueue(10685) Then gInfo.TempDir = gInfo.TempDir.Substring(0, gInfo.TempDir.Length - 1)

                If Not Directory.Exists(gInfo.TempDir) Then

                    Try
                        Dim dtemp As DirectoryInfo = Directory.CreateDirectory(gInfo.TempDir)
                        modService.LogMessage(ReferenceDictionary.AddQueue(11255) & gInfo.TempDir & ReferenceDictionary.AddQueue(10164), ReferenceDictionary.AddQueue(10981))
                    Catch ex As Exception
                        modService.LogMessage(ReferenceDictionary.AddQueue(11318) & gInfo.TempDir & ReferenceDictionary.AddQueue(11407) & ex.Message & ReferenceDictionary.AddQueue(11468), ReferenceDictionary.AddQueue(10981))
                        ' The fallback path is assigned without checking that it exists.
                        gInfo.TempDir = ReferenceDictionary.AddQueue(11471)
                    End Try

                Else
                    modService.LogMessage(ReferenceDictionary.AddQueue(11478) & gInfo.TempDir & ReferenceDictionary.AddQueue(10164), ReferenceDictionary.AddQueue(10981))
                End If

            End If

            modService.CheckKillOutlook(True)

            If gInfo.Log2Database Then
                'Logging is enabled
                dblogDatabase = New DSNdb
                ' If the connection cannot be opened, database logging is switched off for the
                ' rest of the run.
                If dblogDatabase.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then

                    If dblogDatabase.TableExists(gInfo.LogTable) Then
                        'Nothing to do

                    Else
                        ' This query runs without error reporting, and its result is discarded
                        ' before the table is created.
                        dblogDatabase.QueryNoError(ReferenceDictionary.AddQueue(11531) & gInfo.LogTable)

                        ' Logging stays enabled only when the query result equals the expected
                        ' lookup string; any other result disables it.
                        If dblogDatabase.Query(ReferenceDictionary.AddQueue(11554) & gInfo.LogTable & ReferenceDictionary.AddQueue(11581)) = ReferenceDictionary.AddQueue(12131) Then
                            modService.LogMessage(ReferenceDictionary.AddQueue(12136) & gInfo.LogTable & ReferenceDictionary.AddQueue(10164), ReferenceDictionary.AddQueue(10981))
                        Else
                            modService.LogMessage(ReferenceDictionary.AddQueue(12177), ReferenceDictionary.AddQueue(12294))
                            gInfo.Log2Database = False
                        End If

                    End If

                Else
                    gInfo.Log2Database = False

                End If

                If gInfo.Log2Database Then
                    modService.LogMessage(ReferenceDictionary.AddQueue(12297), ReferenceDictionary.AddQueue(10981))
                End If

                ' The connection is used here only to verify or create the table, and it is closed
                ' before the main loop starts.
                dblogDatabase.Close()

            End If

            RunMainEventLoop()

        Catch ex As Exception
            modService.LogEvent(ReferenceDictionary.AddQueue(12354) & ex.Message, EventLogEntryType.Error)
            End
        End Try


    End Sub

End Module
