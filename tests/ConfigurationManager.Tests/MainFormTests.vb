''' <summary>
''' The main window's jobs behind the licence check: mailboxes, tasks, preferences, logs and
''' statistics, driven through the form's own handlers with dialogs answered as a user would.
''' </summary>
<TestFixture>
Public Class MainFormTests
    Private f As Configuration_Manager_TRIAL.frmMain

    <SetUp>
    Public Sub Fresh()
        f = Ui.MainForm
        ' Empties the global mailbox and task collections and gives the form two known profiles,
        ' so each test starts from the same state whatever ran before.
        gMailboxes.Clear()
        gTasks.Clear()
        f.gProfiles = New Collection From {"Profile1", "Profile2"}
        f.cmbProfile.Items.Clear()
        f.cmbProfile.Items.AddRange({"Profile1", "Profile2"})
        ' LoadMailboxes rebuilds the mailbox view from the now empty gMailboxes. gChanged is
        ' cleared after it, so later gChanged assertions see only the test's own actions.
        Ui.Invoke(f, "LoadMailboxes")
        f.gChanged = False
    End Sub

    Private Function Names(ByVal c As IEnumerable) As String()
        ' Items are either ListViewItems, read by Text, or mailboxes and tasks, read late-bound
        ' through strName. Both become a plain string array for AreEqual.
        Return c.Cast(Of Object).Select(Function(o) CStr(If(TypeOf o Is ListViewItem, o.Text, o.strName))).ToArray
    End Function

    ''' <summary>
    ''' A user's click on a mailbox tab or a task; the hidden form raises no events of its own.
    ''' </summary>
    Private Sub SelectMailboxTab(ByVal index As Integer)
        f.tabMailboxes.SelectedIndex = index
        Ui.Invoke(f, "tabMailboxes_SelectedIndexChanged", f.tabMailboxes, EventArgs.Empty)
    End Sub

    Private Sub SelectTask(ByVal index As Integer)
        ' The list keeps a selection only once its window exists.
        f.lvTasklist.Handle.ToString()
        f.lvTasklist.Items(index).Selected = True
        Ui.Invoke(f, "lvTasklist_SelectedIndexChanged", f.lvTasklist, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub MailboxesAddRenameChangeProfileRemove()
        ' Two adds from an empty list give Mailbox1 and Mailbox2. gMailboxes is 1-based, so
        ' gMailboxes(2) is the second, and a new mailbox takes the first profile.
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxAdd"))
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxAdd"))
        Assert.AreEqual({"Mailbox1", "Mailbox2"}, Names(gMailboxes))
        Assert.AreEqual("Profile1", gMailboxes(2).strOutlookProfile)
        Assert.IsTrue(f.gChanged)

        SelectMailboxTab(0)
        ' The rename dialog gets Sales typed and Return. Both the first mailbox and its tab page
        ' must change while keeping index 0.
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxRename"), "Rename Mailbox", "mousemove --window {0} 20 20 key S a l e s Return")
        Assert.AreEqual({"Sales", "Mailbox2"}, Names(gMailboxes), "the renamed mailbox keeps its place")
        Assert.AreEqual("Sales", f.tabMailboxes.TabPages(0).Text)
        ' Moving to the second tab and back leaves the first selected before the profile combo
        ' changes. The change is expected on gMailboxes(1), the first mailbox in the 1-based
        ' collection.
        SelectMailboxTab(1)
        SelectMailboxTab(0)
        f.cmbProfile.SelectedIndex = 1
        Assert.AreEqual("Profile2", gMailboxes(1).strOutlookProfile, "the profile goes to the mailbox of the selected tab")

        ' With tab 0 selected, the first mailbox is removed, leaving Mailbox2 as the only entry
        ' and the first tab.
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "MailboxRemove"))
        Assert.AreEqual({"Mailbox2"}, Names(gMailboxes))
        Assert.AreEqual("Mailbox2", f.tabMailboxes.TabPages(0).Text)
    End Sub

    <Test>
    Public Sub TasksAddRenameMoveEnableRemoveClear()
        ' A mailbox and two enabled tasks are put in place before LoadMailboxes, so the task list
        ' shows T1 and T2.
        gMailboxes.Add(New Mailbox With {.strName = "Box", .strOutlookProfile = "Profile1"})
        gTasks.Add(New Task With {.strName = "T1", .strMailbox = "Box", .intEnabled = True})
        gTasks.Add(New Task With {.strName = "T2", .strMailbox = "Box", .intEnabled = True})
        Ui.Invoke(f, "LoadMailboxes")

        ' The suggested name is taken; the task dialog that opens then shows the new task (its run
        ' days, hidden behind AddQueue, fail to load with an error box), and is cancelled.
        Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskAdd"), "Add Task", "key --window {0} Return", "ERROR", "key --window {0} Return", "::", "getwindowname {0}", "^&Cancel$", "mousemove --window {0} 9 9 click 1")
        ' The task is kept although its dialog was cancelled. It is third in gTasks, gActiveTask
        ' holds its 1-based index 3, and a window named Box::Box_Task3 was seen.
        Assert.AreEqual({"T1", "T2", "Box_Task3"}, Names(gTasks))
        Assert.AreEqual(3, gActiveTask)
        Assert.IsTrue(gTasks(3).intEnabled, "the new task is enabled, as its ticked item shows")
        CollectionAssert.Contains(seen, "Box::Box_Task3")

        ' Cleared so that the rename alone must set gChanged again.
        f.gChanged = False
        SelectTask(0)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskRename"), "Rename Task", "mousemove --window {0} 20 20 key N e w Return")
        Assert.AreEqual({"New", "T2", "Box_Task3"}, Names(f.lvTasklist.Items))
        Assert.IsTrue(f.gChanged, "a rename is a change to save")

        SelectTask(0)
        ' Down on index 0 swaps the first two: T1 was renamed New, so the order becomes T2, New,
        ' Box_Task3. Up on index 2 then moves Box_Task3 above New.
        Ui.Invoke(f, "cmdTaskDown_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual({"T2", "New", "Box_Task3"}, Names(gTasks))
        SelectTask(2)
        Ui.Invoke(f, "cmdTaskUp_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual({"T2", "Box_Task3", "New"}, Names(f.lvTasklist.Items))

        f.gChanged = False
        ' The first list item is now T2, so unchecking it must clear intEnabled of gTasks(1), the
        ' same task in the 1-based collection.
        f.lvTasklist.Items(0).Checked = False
        Ui.Invoke(f, "lvTasklist_ItemChecked", Nothing, New ItemCheckedEventArgs(f.lvTasklist.Items(0)))
        Assert.IsFalse(gTasks(1).intEnabled)
        Assert.IsTrue(f.gChanged, "disabling a task is a change to save")

        ' Removing index 0 (T2) and then clearing must empty both the collection and the list
        ' view. A sum of 0 checks both at once.
        SelectTask(0)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskRemove"))
        Assert.AreEqual({"Box_Task3", "New"}, Names(gTasks))
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "TaskClear"))
        Assert.AreEqual(0, gTasks.Count + f.lvTasklist.Items.Count)
    End Sub

    <Test>
    Public Sub PreferencesRoundTripWithRunMasksAndPollingMinimum()
        ' The day mask has one character per day, Monday first and Sunday last, so 1010101 ticks
        ' Monday and Sunday but not Tuesday. The hour mask has 24 characters for hours 0 to 23,
        ' and ones at positions 8 to 17 tick chkVR08 through chkVR17 only.
        gInfo.ValidRunDays = "1010101"
        gInfo.ValidRunHours = "000000001111111111000000"
        gInfo.PollingInterval = 45
        gInfo.DSNname = "MailDaemonLog"
        gInfo.PurgeTable = True
        gInfo.PurgeDays = 12
        Ui.Invoke(f, "SetConfiguration")
        Assert.IsTrue(f.chkMonday.Checked And f.chkSunday.Checked And Not f.chkTuesday.Checked)
        Assert.IsTrue(f.chkVR08.Checked And f.chkVR17.Checked And Not f.chkVR18.Checked)
        Assert.IsTrue(f.gChanged, "showing the settings goes through the change handlers")

        ' Unticking Sunday clears the last day character, turning 1010101 into 1010100. Ticking
        ' hour 18 sets position 18, giving eleven ones from 8 to 18.
        f.chkSunday.Checked = False
        f.chkVR18.Checked = True
        f.txtPollingInterval.Text = "10"
        ' An interval of 10 is below the minimum. Losing focus raises it to 30 and shows a Warning
        ' box, and SaveConfiguration then stores 30.
        Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() Ui.Invoke(f, "txtPollingInterval_LostFocus", f, EventArgs.Empty))
        Assert.AreEqual("30", f.txtPollingInterval.Text)
        CollectionAssert.Contains(seen, "Warning")
        ' Saving writes the check boxes and text boxes back into gInfo and clears gChanged.
        Ui.Invoke(f, "SaveConfiguration")
        Assert.AreEqual("1010100", gInfo.ValidRunDays)
        Assert.AreEqual("000000001111111111100000", gInfo.ValidRunHours)
        Assert.AreEqual(30, gInfo.PollingInterval)
        Assert.AreEqual(12, gInfo.PurgeDays)
        Assert.IsFalse(f.gChanged)
    End Sub

    <Test>
    Public Sub SaveReportsTheClosedDatabaseAndClosingAsksFirst()
        ' SaveSettings fails on the configuration database. Even so, the assertion expects the
        ' purge days already copied from the text box into gInfo.
        f.txtPurgeDays.Text = "21"
        ' The configuration database's connection string is a hidden string, so it cannot open.
        CollectionAssert.Contains(Ui.AnswerDialogs(Sub() f.SaveSettings()), "Configuration error")
        Assert.AreEqual(21, gInfo.PurgeDays)

        ' With unsaved changes marked, closing asks before it goes on.
        f.gChanged = True
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "frmMain_FormClosing", f, closing), "^Cancel$", "mousemove --window {0} 5 5 click 1")
        Assert.IsTrue(closing.Cancel, "Cancel keeps the window open")
        ' A fresh argument object, since the previous one was left with Cancel set.
        closing = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "frmMain_FormClosing", f, closing), "^No$", "mousemove --window {0} 5 5 click 1")
        Assert.IsFalse(closing.Cancel, "No closes without saving")
    End Sub

    <Test>
    Public Sub LogViewerListsShowsTailsAndFollowsTheNewDay()
        ' A folder written as the default one is, <exe folder>\logs\ (MONO_IOMAP, MONO_MANAGED_WATCHER).
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Ui.TempDir(), "logs")).FullName
        gInfo.LogDir = Path.GetDirectoryName(dir) & "\logs\"
        ' 12000 x characters make one line longer than the 10 kB view chosen below. The tail
        ' therefore starts inside that line and must drop the partial line.
        File.WriteAllText(Path.Combine(dir, "MailDaemon_2026-01-01.log"), New String("x"c, 12000) & vbNewLine & "last line" & vbNewLine)
        Dim today As String = Path.Combine(dir, "MailDaemon_" & Now.ToString("yyyy-MM-dd") & ".log")
        File.WriteAllText(today, "today" & vbNewLine)
        Ui.Invoke(f, "LoadLogfiles")
        ' Current comes first, then the files, newest first.
        Assert.AreEqual({"Current", Path.GetFileName(today), "MailDaemon_2026-01-01.log"}, f.cmbLogfiles.Items.Cast(Of String).ToArray, "newest first")
        ' Index 2 is the older file. Only its last 10 kB are read, which begin among the x's, so
        ' everything up to the first line break is dropped and last line remains.
        f.cmbViewLog.SelectedItem = "10"
        f.cmbLogfiles.SelectedIndex = 2
        Assert.AreEqual("last line" & vbNewLine, f.txtLogviewer.Text, "only the last 10 kB, from the first whole line")

        ' Auto refresh follows what the daemon appends to the file shown.
        f.Handle.ToString()
        ' Auto refresh starts once the form has a window handle. The loop then pumps messages for
        ' up to 10 seconds until the appended line shows.
        f.chkAutoTail.Checked = True
        File.AppendAllText(Path.Combine(dir, "MailDaemon_2026-01-01.log"), "appended" & vbNewLine)
        Dim deadline As Date = Now.AddSeconds(10)
        Do Until f.txtLogviewer.Text.EndsWith("appended" & vbNewLine) OrElse Now > deadline
            Application.DoEvents()
        Loop
        ' The view is expected to be the earlier tail with the new line added, not a freshly cut
        ' tail.
        Assert.AreEqual("last line" & vbNewLine & "appended" & vbNewLine, f.txtLogviewer.Text)

        ' A Current view that still shows yesterday's file moves to today's on the next tick.
        f.cmbLogfiles.SelectedIndex = 0
        ' The tick is called directly, and the label and text must now show today's file.
        Ui.Invoke(f, "tmrRefresh_Tick", f, EventArgs.Empty)
        StringAssert.EndsWith(Path.GetFileName(today), f.lblLogfilename.Text)
        Assert.AreEqual("today" & vbNewLine, f.txtLogviewer.Text)
    End Sub

    <Test>
    Public Sub StatisticsShowAndClearTheDaemonsCounters()
        Dim key As String = "HKEY_LOCAL_MACHINE\Software\Examplesoft\MailDaemon\Stats"
        ' Per-task counters sit under Tasks in a key named mailbox:task, and the total is a value
        ' Total:mailbox:task on the Stats key. The grid row splits box:t1 into mailbox and task
        ' columns, then Processed, Errors and the total.
        Microsoft.Win32.Registry.SetValue(key & "\Tasks\box:t1", "Processed", "5")
        Microsoft.Win32.Registry.SetValue(key & "\Tasks\box:t1", "Errors", "1")
        Microsoft.Win32.Registry.SetValue(key, "Total:box:t1", "7")
        f.CreateStatGrid()
        ' Mono's registry keeps key names in lower case, so the test's names are lower case.
        Dim row As ListViewItem = f.lvStats.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "box")
        Assert.AreEqual({"box", "t1", "5", "1", "7"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text).ToArray)
        ' Clearing is expected to set the counters to 0 rather than delete them. A deleted value
        ' would come back as the Nothing default.
        Ui.Invoke(f, "ClearStatistics")
        Assert.AreEqual("0", Microsoft.Win32.Registry.GetValue(key, "Total:box:t1", Nothing))
        Assert.AreEqual("0", Microsoft.Win32.Registry.GetValue(key & "\Tasks\box:t1", "Processed", Nothing))
    End Sub

    <Test>
    Public Sub ServiceButtonStartsTheDaemonUnderMonoServiceAndStopsIt()
        Dim dir As String = Ui.TempDir()
        Dim lockFile As String = Path.Combine(dir, "pmaild.lock")
        Environment.SetEnvironmentVariable("MAILDAEMON_SERVICE", Ui.DaemonExe & ":" & lockFile)
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & dir & "/events")
        Ui.AnswerDialogs(Sub() Ui.Invoke(f, "cmdStartStopService_Click", f, EventArgs.Empty), "Start MailDaemon", "key --window {0} Return")
        Dim id As Integer, alive As Boolean
        Dim deadline As Date = Now.AddSeconds(60)
        ' Waits up to 60 seconds for a lock file holding the id of a live process.
        Do Until alive OrElse Now > deadline
            alive = File.Exists(lockFile) AndAlso Integer.TryParse(File.ReadAllText(lockFile), id) AndAlso Directory.Exists("/proc/" & id)
            Threading.Thread.Sleep(20)
        Loop
        Assert.IsTrue(alive, "mono-service writes its lock file and runs the daemon")
        ' Without a licence the daemon logs its refusal and ends.
        Do While Directory.Exists("/proc/" & id) AndAlso Now < deadline
            Threading.Thread.Sleep(200)
        Loop
        StringAssert.IsMatch("Source: MailDaemon[\s\S]*(TRIAL-PERIOD EXPIRED|CRITICAL ERROR DURING INITIALIZATION)", String.Join("", Directory.GetFiles(dir & "/events", "*.log", SearchOption.AllDirectories).Select(AddressOf File.ReadAllText)))
        Ui.Invoke(f, "RefreshStatus")
        Assert.AreEqual("Stopped", f.lblService.Text)

        ' A live process of the test's own in the lock file is the running service, which Stop ends.
        Using p As Process = Process.Start("sleep", "600")
            File.WriteAllText(lockFile, p.Id.ToString)
            Ui.Invoke(f, "RefreshStatus")
            Assert.AreEqual("Running", f.lblService.Text)
            Ui.AnswerDialogs(Sub() Ui.Invoke(f, "cmdStartStopService_Click", f, EventArgs.Empty), "Stop MailDaemon", "key --window {0} Return")
            Assert.IsTrue(p.WaitForExit(10000), "the service process ends")
        End Using
        ' Cleared so later tests see the service as not installed.
        Environment.SetEnvironmentVariable("MAILDAEMON_SERVICE", Nothing)
    End Sub

    <Test>
    Public Sub WebUpdateCheckOpensTheUpdateDialogAndTheProgramRunsOn()
        ' The stand-in server (stubs/webupdate, see README) answers version 2.0.0 and its page. The
        ' answer is saved as c:\..., which needs a folder "c:" in the working folder (tests/run). The
        ' dialog's beep is the dllmap stand-in in MailDaemonManager.exe.config. Run from a window's
        ' message loop, as the Help menu runs it.
        Dim app As String = gInfo.Company & "_" & gInfo.ProductName
        ' Automatic checking is switched on and LastCheck emptied, so the assertions later see
        ' only values the check itself stores.
        SaveSetting(app, "Config", "WebUpdate", "1")
        SaveSetting(app, "Config", "LastCheck", "")
        f.mnuHelpAutoCheck.Checked = True
        Dim shown As String() = Nothing, loopRuns As Boolean = False
        ' CheckWebUpdate runs from the host's Shown handler, inside Application.Run's message
        ' loop. Half a second after it returns, the timer records whether the host is still
        ' visible and closes it, which ends Application.Run.
        Dim host As New Form
        Dim later As New Timer With {.Interval = 500}
        AddHandler later.Tick, Sub()
                                   later.Stop()
                                   loopRuns = host.Visible
                                   host.Close()
                               End Sub
        AddHandler host.Shown, Sub()
                                   Ui.Invoke(f, "CheckWebUpdate", True)
                                   later.Start()
                               End Sub
        ' The user ticks "Disable WebUpdate" and closes the dialog.
        Using Ui.Every(Sub()
                           ' Acts only once, guarded by shown, and only on a visible update
                           ' dialog. It records the two version labels, ticks Disable and clicks
                           ' Button1 to close the dialog.
                           Dim d As Configuration_Manager_TRIAL.frmWebUpdate = Application.OpenForms.OfType(Of Configuration_Manager_TRIAL.frmWebUpdate).FirstOrDefault
                           If shown IsNot Nothing OrElse d Is Nothing OrElse Not d.Visible Then Return
                           shown = {d.lblVersion.Text, d.lblNewVersion.Text}
                           d.chkDisable.Checked = True
                           d.Button1.PerformClick()
                       End Sub)
            Application.Run(host)
        End Using
        Assert.AreEqual({"1.0.0", "2.0.0"}, shown, "the update dialog shows both versions")
        ' Ticking Disable is expected to store WebUpdate as 0 and untick the menu item. The check
        ' also records the update page, stores LastCheck and deletes the downloaded answer.
        Assert.AreEqual("http://www.updates.example/maildaemon.auto/index.html", gInfo.WebUpdateUrl)
        Assert.AreEqual("0", GetSetting(app, "Config", "WebUpdate"))
        Assert.IsFalse(f.mnuHelpAutoCheck.Checked)
        Assert.That(CDate(GetSetting(app, "Config", "LastCheck", "1/1/2000")), [Is].EqualTo(Now).Within(1).Minutes, "LastCheck is stored")
        Assert.IsFalse(File.Exists("c:\Examplesoft_MailDaemon.webupdate"), "the downloaded file is removed")
        Assert.IsTrue(loopRuns, "the host window stays open and its message loop runs on")
    End Sub

    <Test>
    Public Sub AboutShowsTheVersion()
        Dim seen As List(Of String) = Ui.AnswerDialogs(Sub() Ui.Invoke(f, "mnuHelpAbout_Click", f, EventArgs.Empty), "^Version ", "getwindowname {0}", "^Luk$", "mousemove --window {0} 5 5 click 1")
        ' The About box title must carry the same version the update dialog showed as current.
        CollectionAssert.Contains(seen, "Version 1.0.0")
    End Sub
End Class
