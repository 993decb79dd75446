' Handles the main form's menu, toolbar and button events for renaming mailboxes and for adding,
' removing or clearing tasks, and runs the form's startup once it is shown. Mailboxes and tasks
' are held in shared 1-based Collections (gMailboxes, gTasks) and are linked only by each task's
' strMailbox name string; each edit that goes through sets gChanged. Startup fills the DSN and
' profile combos, loads configuration and mailboxes, then lists the log files, and picking a log
' file goes through LogInit, which aims a FileSystemWatcher at it and calls LogUpdate to show its
' tail. A timer refreshes service status, switches to the new day's log while "Current" is
' selected, and refreshes the statistics or log-database views only while their tab is visible.
Namespace Configuration_Manager_TRIAL
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "FORM_MAIN_BUTTONS"

    Private Sub mnuOptionsMailboxRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxRemove.Click
        MailboxRemove()
    End Sub

    ''' <summary>
    ''' Renames the active mailbox after checking that the new name is not blank, is valid and is
    ''' unused, then repoints every task that used the old name, swaps the Collection entry in
    ''' place, and relabels the selected tab. A runtime error jumps to ErrorHandler, which only
    ''' shows the message, so steps already done before the error stay done.
    ''' </summary>
    Private Sub MailboxRename()
        On Error GoTo ErrorHandler

        Dim lngIndex As Short
        Dim tmpMailbox As New Mailbox
        Dim NewMailboxName As String
        ' The active mailbox is the one being renamed, and its current name is also the default
        ' text of the input box.
        Dim OldMailboxName As String = gActiveMailbox
        NewMailboxName = InputBox("New Mailbox Name :", "Rename Mailbox", OldMailboxName)
        ' InputBox returns an empty string on Cancel as well, so cancelling and entering nothing
        ' both leave everything unchanged.
        If NewMailboxName = "" Then Exit Sub 'Make sure no blank names
        If Not IsValidName(NewMailboxName) Then 'Make sure valid filename
            MessageBox.Show(NewMailboxName & " is not a valid name!", "Invalid Mailbox Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The mailbox being renamed is part of this check, so confirming the unchanged old name is
        ' rejected as already existing.
        For lngIndex = 1 To gMailboxes.Count
            If gMailboxes.Item(lngIndex).strName = NewMailboxName Then 'Make sure name does not already exist
                MessageBox.Show("A mailbox with name [" & NewMailboxName & "] already exists!", "Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next lngIndex
        tabMain.SelectTab(2)
        ' Tasks find their mailbox only by this name string, so each task that still holds the old
        ' name would lose its mailbox if it were not rewritten here.
        For lngIndex = 1 To gTasks.Count
            If gTasks.Item(lngIndex).strMailbox = OldMailboxName Then 'Rename mailbox in Task Collection
                gTasks.Item(lngIndex).strMailbox = NewMailboxName
            End If
        Next lngIndex
        For lngIndex = 1 To gMailboxes.Count
            If gMailboxes.Item(lngIndex).strName = OldMailboxName Then 'Rename Mailbox in Mailbox Collection
                ' Only the name and the profile are copied into the replacement object.
                tmpMailbox.strName = NewMailboxName
                tmpMailbox.strOutlookProfile = gMailboxes.Item(lngIndex).strOutlookProfile
                ' The renamed mailbox takes the old one's place, so it stays at its tab's position;
                ' Exit For is needed because the indexes have shifted under the loop.
                gMailboxes.Add(tmpMailbox, , lngIndex)
                ' Example: the old mailbox at index 3; Add with Before 3 puts the new one at 3 and
                ' moves the old one to 4, which Remove(4) then deletes.
                gMailboxes.Remove(lngIndex + 1)
                Exit For
            End If
        Next lngIndex
        ' Relabels whichever mailbox tab is selected, which is expected to be the active mailbox's
        ' tab.
        tabMailboxes.SelectedTab.Text = NewMailboxName
        gActiveMailbox = NewMailboxName
        gChanged = True
        Exit Sub

ErrorHandler:
        MessageBox.Show("ERROR in MailboxRename: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub 'MailboxRename

    Private Sub mnuOptionsMailboxRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxRename.Click
        MailboxRename()
    End Sub

    ''' <summary>
    ''' Appends a new enabled task for the active mailbox, makes it the active task, adds a checked
    ''' row to the task list and opens the properties dialog for it. In trial mode the limit is
    ''' checked before the prompt appears.
    ''' </summary>
    Private Sub TaskAdd()
        On Error GoTo ErrorHandler

        Dim tmpTask As New Task
        Dim tmpItem As New ListViewItem
        If gInfo.isTrial Then
            ' gTasks.Count counts the tasks of every mailbox, so the trial limit is one task in
            ' total, not one per mailbox.
            If gTasks.Count >= 1 Then
                MessageBox.Show("Trial-version can only have one Task!", "Trial Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' In VB + binds tighter than &, so the count is added first: mailbox "Sales" with 2 tasks
        ' suggests "Sales_Task3".
        Dim NewTaskname As String = InputBox("New Task Name:", "Add Task", gActiveMailbox & "_Task" & gTasks.Count + 1)
        If NewTaskname = "" Then Exit Sub 'Make sure no blank names
        If Not IsValidName(NewTaskname) Then 'Make sure valid filename
            MessageBox.Show(NewTaskname & " is not a valid name!", "Invalid Task Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim lngIndex As Integer
        ' Task names must be unique across all mailboxes, not only within the active one.
        For lngIndex = 1 To gTasks.Count
            If gTasks.Item(lngIndex).strName = NewTaskname Then 'Make sure name does not already exist
                MessageBox.Show("A task with name [" & NewTaskname & "] already exists!", "Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Next lngIndex
        tabMain.SelectTab(2)
        tmpTask.strName = NewTaskname
        tmpTask.strMailbox = gActiveMailbox
        tmpTask.intEnabled = True
        gTasks.Add(tmpTask)
        ' gActiveTask holds the 1-based Collection index, with -1 meaning none (see Startup), so
        ' the new last task is Count.
        gActiveTask = gTasks.Count
        tmpItem.Text = NewTaskname
        ' The row starts checked to match the task being created enabled.
        tmpItem.Checked = True
        lvTasklist.Items.Add(tmpItem)
        gChanged = True
        ' Opened modally only after gActiveTask points at the new task and the row exists.
        frmTaskProperties.ShowDialog()

        Exit Sub

ErrorHandler:
        MessageBox.Show("ERROR in TaskAdd: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub 'TaskAdd

    Private Sub cmdTaskAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskAdd.Click
        TaskAdd()
    End Sub

    Private Sub tbTaskAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTaskAdd.Click
        TaskAdd()
    End Sub

    Private Sub mnuOptionsTaskAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskAdd.Click
        TaskAdd()
    End Sub

    ''' <summary>
    ''' Removes the first selected list row together with the first task in gTasks that belongs to
    ''' the active mailbox and carries that row's text. Because of On Error Resume Next, a failing
    ''' step is skipped silently and the rest still run.
    ''' </summary>
    Private Sub TaskRemove()
        On Error Resume Next

        If lvTasklist.SelectedItems.Count = 0 Then Exit Sub
        If MessageBox.Show("Are you sure you want to remove Task [" & lvTasklist.SelectedItems.Item(0).Text & "]?", "Remove Task", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
            Dim lngIndex As Short
            For lngIndex = 1 To gTasks.Count
                If gTasks.Item(lngIndex).strMailbox = gActiveMailbox Then
                    If gTasks.Item(lngIndex).strName = lvTasklist.SelectedItems.Item(0).Text Then
                        gTasks.Remove(lngIndex)
                        lvTasklist.Items.Remove(lvTasklist.SelectedItems.Item(0))
                        gChanged = True
                        ' Leaving the loop is required: the upper bound was fixed when the loop
                        ' began, so after Remove the later indexes would run past the shortened
                        ' Collection.
                        Exit For
                    End If
                End If
            Next lngIndex
        End If

    End Sub 'Remove Task

    Private Sub cmdTaskRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskRemove.Click
        TaskRemove()
    End Sub

    Private Sub tbTaskRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTaskRemove.Click
        TaskRemove()
    End Sub

    Private Sub mnuOptionsTaskRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskRemove.Click
        TaskRemove()
    End Sub

    ''' <summary>
    ''' Deletes every task of the active mailbox from gTasks after a confirmation, leaves other
    ''' mailboxes' tasks alone, and empties the whole task list view.
    ''' </summary>
    Private Sub TaskClear()
        On Error Resume Next

        If MessageBox.Show("Are you sure you want to remove all Tasks?", "Remove All Tasks", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
            Dim lngIndex As Short
            ' Walking backwards keeps the indexes still to be visited stable: with matches at 2
            ' and 3, removing 3 first leaves 2 where it was.
            For lngIndex = gTasks.Count To 1 Step -1
                If gTasks.Item(lngIndex).strMailbox = gActiveMailbox Then
                    gTasks.Remove(lngIndex)
                End If
            Next lngIndex
            lvTasklist.Items.Clear()
            ' Button states are refreshed because the active mailbox now has no tasks.
            SetMailboxButtons()
            gChanged = True
        End If

    End Sub 'Task Remove All

    Private Sub cmdTaskClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskClear.Click
        TaskClear()
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

#End Region


#Region "FORM_MAIN_STARTUP_SHUTDOWN"

    ''' <summary>
    ''' Runs once from frmMain_Shown and prepares the whole form. The order matters: controls are
    ''' filled before the configuration is applied to them, and the log list is built before the
    ''' timer starts.
    ''' </summary>
    Private Sub Startup()
        On Error GoTo ErrorHandler

        ' The result includes the current process when it runs under this name, so a count above
        ' one means another copy is already running.
        Dim colInstances() As Process = System.Diagnostics.Process.GetProcessesByName("MailDaemonManager")
        If colInstances.Count > 1 Then
            If MessageBox.Show("Another Manager is already running!" & vbNewLine & vbNewLine & "Do you want to start in read-only mode?", "Already Running", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                ' Read-only mode only disables the Save menu item and toolbar button and shows
                ' "RO" in the status bar.
                mnuFileSave.Enabled = False
                tbSave.Enabled = False
                StatusRW.Text = "RO"
            Else
                ' Declining disposes the form and skips the rest of startup.
                Dispose()
                Exit Sub
            End If
        End If
        Me.Text = gInfo.Company & " - MailDaemon v" & Application.ProductVersion
        If gInfo.isBeta Then Me.Text = Me.Text & " - BETA"
        If gInfo.isTrial Then Me.Text = Me.Text & " - TRIAL"

        ' -1 means nothing is selected, because real indexes into the Collections start at 1.
        gActiveTask = -1 'Reset Active Task
        gActiveMailboxIndex = -1 'Reset Active Mailbox

        ' Today's log name is the short product name and the year, then the month and day padded
        ' to two digits (month 3 becomes "03"), so the names sort in date order. gTodayLogfile
        ' keeps this path so that choosing "Current" again can restore it.
        gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0") & "-" & Date.Now.Day.ToString.PadLeft(2, "0") & ".log"
        gTodayLogfile = gLogfile

        '>>> Load List of Available DSNs
        Dim tmpDSNlist As New DSNlist
        tmpDSNlist.GetDSNlist()
        Dim i As Short
        For i = 1 To tmpDSNlist.Count
            cmbDSN.Items.Add(tmpDSNlist(i))
        Next i
        If cmbDSN.Items.Count > 0 Then cmbDSN.SelectedIndex = 0
        ' Once the names are copied into cmbDSN the temporary list is no longer needed.
        tmpDSNlist.Clear()

        '>>> Load List of available Profiles
        gProfiles = LoadOutlookProfiles()
        Dim lngIndex As Short
        For lngIndex = 1 To gProfiles.Count
            cmbProfile.Items.Add(gProfiles.Item(lngIndex).ToString)
        Next lngIndex

        ' ConfigurationLoad has to run before SetConfiguration copies the loaded values into the
        ' controls.
        ConfigurationLoad()                 'Load Configuration
        SetConfiguration()                  'Update GUI to reflect Configuration
        LoadMailboxes()                     'Load Configuration Files
        ' The watcher is only armed when the directory exists, because giving a FileSystemWatcher
        ' a missing path throws.
        If IO.Directory.Exists(gInfo.LogDir) Then
            LogdirWatcher.Path = gInfo.LogDir
            LogdirWatcher.EnableRaisingEvents = True
        End If
        ' Changing the selection raises cmbViewLog_SelectedIndexChanged, which sets gReadLogsize
        ' before any log is read.
        cmbViewLog.SelectedIndex = 0
        ' LoadLogfiles selects "Current", and that selection change reaches LogInit and the first
        ' log display.
        LoadLogfiles()
        RefreshStatus() 'Update Service Status
        tmrRefresh.Enabled = True

        ' Cleared after all loading so the freshly loaded state counts as unchanged.
        gChanged = False
        Me.WindowState = FormWindowState.Maximized
        Exit Sub

ErrorHandler:
        MessageBox.Show("ERROR in Startup: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub 'Startup Application

#End Region

    ''' <summary>
    ''' Returns a Collection of the subkey names under the current user's Windows Messaging
    ''' Subsystem Profiles key, one entry per profile. A missing key gives an empty Collection, and
    ''' a registry error is shown while whatever was gathered so far is still returned.
    ''' </summary>
    Private Function LoadOutlookProfiles() As Microsoft.VisualBasic.Collection

        Dim ProfileList As New Collection
        Try
            Dim rkProfiles As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles")
            If rkProfiles IsNot Nothing Then
                Dim strProfile As String
                Using rk As Microsoft.Win32.RegistryKey = rkProfiles
                    Dim strSubkeys() As String = rk.GetSubKeyNames
                    For Each strProfile In strSubkeys
                        ProfileList.Add(strProfile)
                    Next strProfile
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(">>> ERROR in LoadOutlookProfiles: " & ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            My.Computer.Registry.CurrentUser.Close()
        End Try
        Return ProfileList

    End Function 'LoadOutlookProfiles

    ''' <summary>
    ''' Shown fires after the form is first displayed, so the form is painted before the slower
    ''' startup work begins.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Refresh()
        Startup()
    End Sub

    Private Sub fWatchLogfile_Changed(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles fWatchLogfile.Changed
        LogUpdate()
    End Sub

    ''' <summary>
    ''' Replaces the viewer text with roughly the last gReadLogsize bytes of gLogfile and scrolls to
    ''' the end. The file is opened with FileShare.ReadWrite so it can be read while another process
    ''' keeps writing to it. If the file is gone, the label is cleared and the watcher is stopped.
    ''' </summary>
    Private Sub LogUpdate()
        On Error Resume Next

        Dim clrStartFromBeginning As Boolean

        If IO.File.Exists(gLogfile) Then

            Dim fReadlogfile As New System.IO.FileStream(gLogfile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim RewindBy As Long
            Dim tmpLogStream As New IO.StreamReader(fReadlogfile)

            ' A file shorter than the window is rewound by its full length, which is its start, so
            ' it is shown whole.
            If tmpLogStream.BaseStream.Length < gReadLogsize Then
                RewindBy = tmpLogStream.BaseStream.Length * -1
            Else
                RewindBy = gReadLogsize * -1
                ' Example: a 100 KB file with a 64 KB window seeks to 64 KB before the end, which
                ' can land mid-line, so the first ReadLine throws that fragment away.
                clrStartFromBeginning = True
            End If
            tmpLogStream.BaseStream.Seek(RewindBy, IO.SeekOrigin.End)
            If clrStartFromBeginning Then tmpLogStream.ReadLine()
            txtLogviewer.Text = tmpLogStream.ReadToEnd
            ' Moving the caret to the end and scrolling to it keeps the newest lines in view,
            ' which gives the tail behaviour.
            txtLogviewer.SelectionStart = txtLogviewer.TextLength
            txtLogviewer.ScrollToCaret()
            tmpLogStream.Close()
            fReadlogfile.Close()

        Else
            lblLogfilename.Text = ""
            fWatchLogfile.EnableRaisingEvents = False
        End If

    End Sub

    ''' <summary>
    ''' "Max" uses gMAXLOG; any other entry is read as kilobytes, so "64" gives 65536 bytes.
    ''' LogUpdate then re-reads the file with the new window.
    ''' </summary>
    Private Sub cmbViewLog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbViewLog.SelectedIndexChanged
        If cmbViewLog.Text = "Max" Then
            gReadLogsize = gMAXLOG
        Else
            gReadLogsize = CDbl(cmbViewLog.Text) * 1024
        End If
        LogUpdate()
    End Sub

    ''' <summary>
    ''' "Current" means gTodayLogfile; any other entry is a bare file name that gets joined onto
    ''' LogDir. LoadLogfiles adds this same literal, so the two texts have to match.
    ''' </summary>
    Private Sub cmbLogfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLogfiles.SelectedIndexChanged
        If cmbLogfiles.Text = "Current" Then 'IMPORTANT DO NOT CHANGE TEXT 'Current'
            gLogfile = gTodayLogfile
        Else
            gLogfile = gInfo.LogDir & "\" & cmbLogfiles.Text
        End If
        LogInit()
    End Sub

    ''' <summary>
    ''' Points the watcher at gLogfile's directory with a filter for that one file, raises events
    ''' only when auto-tail is checked, and shows the file once. If the file does not exist nothing
    ''' changes, so the watcher keeps its earlier target.
    ''' </summary>
    Private Sub LogInit()
        On Error Resume Next

        If IO.File.Exists(gLogfile) Then
            lblLogfilename.Text = gLogfile
            fWatchLogfile.Filter = IO.Path.GetFileName(gLogfile)
            fWatchLogfile.Path = gInfo.LogDir
            fWatchLogfile.EnableRaisingEvents = chkAutoTail.Checked
            LogUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds cmbLogfiles with "Current" first and then every file in LogDir, newest first. The
    ''' list always holds at least "Current", so index 0 is always selected, and that raises the
    ''' change handler that loads the log.
    ''' </summary>
    Private Sub LoadLogfiles()
        On Error GoTo ErrorHandler

        Dim strFilename As String

        If IO.Directory.Exists(gInfo.LogDir) Then
            Dim colFiles As String() = IO.Directory.GetFiles(gInfo.LogDir)
            ' Sorted, the date-stamped names ascend, so reversing lists the newest first.
            Array.Sort(colFiles)
            Array.Reverse(colFiles)
            cmbLogfiles.Items.Clear()
            cmbLogfiles.Items.Add("Current") 'Add Current Logfile Log First
            For Each strFilename In colFiles
                cmbLogfiles.Items.Add(IO.Path.GetFileName(strFilename))
            Next
            If cmbLogfiles.Items.Count > 0 Then cmbLogfiles.SelectedIndex = 0
        End If
        Exit Sub

ErrorHandler:
        MessageBox.Show("ERROR_LoadLogfiles: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Controls the service on the local machine ("." ). Only the Stopped and Running states lead
    ''' to an action, so a service that is starting or stopping is left alone. Start and Stop do not
    ''' wait, so the RefreshStatus that follows may still show a pending state.
    ''' </summary>
    Private Sub cmdStartStopService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartStopService.Click
        On Error Resume Next

        Dim sc As New System.ServiceProcess.ServiceController
        sc.MachineName = "."
        sc.ServiceName = "MailDaemon"
        Select Case sc.Status
            Case Is = ServiceProcess.ServiceControllerStatus.Stopped
                If MessageBox.Show("Are you sure you want to start MailDaemon?", "Start MailDaemon", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    sc.Start()
                End If
            Case Is = ServiceProcess.ServiceControllerStatus.Running
                If MessageBox.Show("Are you sure you want to stop MailDaemon?", "Stop MailDaemon", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.Yes Then
                    sc.Stop()
                End If
        End Select
        sc.Dispose()
        RefreshStatus()

    End Sub

    Private Sub tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        On Error Resume Next

        StatusMainLabel.Text = "Refreshing....."
        ' Refreshing the status strip paints "Refreshing....." before the work below holds up the
        ' UI thread.
        StatusMain.Refresh()
        RefreshStatus()

        If cmbLogfiles.Text = "Current" Then
            ' A different name means the date has moved on since gLogfile was set, so the list is
            ' rebuilt to include the new file and the viewer switches to it.
            If gLogfile <> gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0") & "-" & Date.Now.Day.ToString.PadLeft(2, "0") & ".log" Then  'Check if Current Logfile is still Todays Log
                LoadLogfiles()
                gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0") & "-" & Date.Now.Day.ToString.PadLeft(2, "0") & ".log"
                gTodayLogfile = gLogfile
                LogInit()
            Else
                ' If the list holds only "Current", LogDir had no files at the last listing, so it
                ' is reloaded to pick up a log created since then.
                If cmbLogfiles.Items.Count = 1 Then
                    LoadLogfiles()
                    gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0") & "-" & Date.Now.Day.ToString.PadLeft(2, "0") & ".log"
                    gTodayLogfile = gLogfile
                    LogInit()
                End If
            End If
        End If

        ' Statistics and the log database are refreshed only while gRunning is set and their page
        ' is visible: tabMain page 0 with the inner page 1 or 2.
        If gRunning Then
            If tabMain.SelectedIndex = 0 And tabMainOptions.SelectedIndex = 1 Then
                If chkRefreshStats.Checked Then UpdateStatGrid()
            End If
            If tabMain.SelectedIndex = 0 And tabMainOptions.SelectedIndex = 2 And chkEnableLog2DB.Checked Then
                If chkRefreshLogdb.Checked Then DataLogRefresh()
            End If
        End If

        StatusMainLabel.Text = ""

    End Sub

    ''' <summary>
    ''' The log watcher stays active only on the log viewer page; changing to the statistics or
    ''' log-database page turns it off. The log-database case checks the outer tab again, so a
    ''' refresh only happens while tabMain is on page 0.
    ''' </summary>
    Private Sub tabMainOptions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMainOptions.SelectedIndexChanged
        Select Case tabMainOptions.SelectedIndex
            Case Is = 0 'Log Viewer
                txtLogviewer.SelectionStart = txtLogviewer.TextLength
                txtLogviewer.ScrollToCaret()
                If IO.File.Exists(gLogfile) Then
                    fWatchLogfile.EnableRaisingEvents = chkAutoTail.Checked
                    LogInit()
                End If
            Case Is = 1 'Statistics
                CreateStatGrid()
                fWatchLogfile.EnableRaisingEvents = False
            Case Is = 2 'Log DB
                If tabMain.SelectedIndex = 0 And tabMainOptions.SelectedIndex = 2 And chkEnableLog2DB.Checked Then
                    If chkRefreshLogdb.Checked Then DataLogRefresh()
                End If
                fWatchLogfile.EnableRaisingEvents = False
        End Select

    End Sub

    ''' <summary>
    ''' Leaving the options tab, or arriving on it away from the log viewer, stops the watcher.
    ''' Arriving on the log viewer re-runs LogInit so tailing resumes.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        'Refresh LogOptions
        Select Case tabMain.SelectedIndex
            Case Is = 0 'Options LogTab
                If tabMainOptions.SelectedIndex = 0 Then  'Log Viewer
                    If txtLogviewer.Text.Length > 0 Then
                        txtLogviewer.SelectionStart = txtLogviewer.TextLength
                        txtLogviewer.ScrollToCaret()
                    End If
                    LogInit()
                Else
                    fWatchLogfile.EnableRaisingEvents = False
                End If
            Case Else
                fWatchLogfile.EnableRaisingEvents = False
        End Select
    End Sub

    ''' <summary>
    ''' Builds one row per subkey under the product's Stats\Tasks key in HKEY_LOCAL_MACHINE, then
    ''' sizes the columns and calls UpdateStatGrid. Any error is skipped because of On Error Resume
    ''' Next.
    ''' </summary>
    Public Sub CreateStatGrid()
        On Error Resume Next

        Dim strKeySplitted() As String
        Dim tmpItem As New ListViewItem
        lvStats.Items.Clear()

        'Create Grid with Current Tasks (If they exist)
        Dim rkTasks As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks")
        If rkTasks IsNot Nothing Then
            Dim ColumnNames As Array
            Dim tmpColumn As String
            With rkTasks
                ColumnNames = .GetSubKeyNames
                For Each tmpColumn In ColumnNames
                    ' Each subkey name holds two parts joined by ":": "TaskA:Default" gives the
                    ' row text "TaskA" and the sub-item "Default", followed by three "0"
                    ' placeholders for the remaining columns.
                    strKeySplitted = Split(tmpColumn, ":")
                    tmpItem = New ListViewItem
                    tmpItem.Text = strKeySplitted(0)
                    tmpItem.SubItems.Add(strKeySplitted(1))
                    tmpItem.SubItems.Add("0")
                    tmpItem.SubItems.Add("0")
                    tmpItem.SubItems.Add("0")
                    lvStats.Items.Add(tmpItem)
                Next
            End With
            rkTasks.Close()
        End If
        My.Computer.Registry.CurrentUser.Close()

        'Stats Sizing
        With lvStats
            ' A width of -2 fits the column to its header text; reading Width back then gives real
            ' pixels, so the next line adds 15 pixels of padding.
            .Columns.Item(0).Width = -2 'ColumHeadername
            .Columns.Item(0).Width += 15 'ColumHeadername
            .Columns.Item(1).Width = -2 'Profilename
            .Columns.Item(4).Width = -2 'Last Refresh
            ' Called after the rows exist, so the update has rows to work on.
            UpdateStatGrid()
        End With

    End Sub

End Class
End Namespace
