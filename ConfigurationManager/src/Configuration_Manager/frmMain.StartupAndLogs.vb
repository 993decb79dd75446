' Runs the main form's startup sequence and keeps its status, log and statistics views current.
' Startup checks for a second running instance and drops to read-only if the user keeps it. It
' then sets the title, works out today's log file name, loads DSNs, configuration and mailboxes,
' and arms the log directory watcher and the refresh timer. Each timer tick re-reads status, moves
' the log view to a new day's file, and refreshes the statistics or log-database grid only when
' that page is shown. The global gLogfile links LogInit, LogUpdate and the tick handler, and
' statistics come from per-mailbox subkeys under the local machine hive.
Imports System.IO
Imports System.ServiceProcess
Imports Microsoft.Win32


Namespace Configuration_Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub Startup()
        ' Any failure below jumps to the message box at the end, so the steps after the failing
        ' one, including enabling the timer, are skipped.
        On Error GoTo Error_Renamed
        Dim fp() As System.Diagnostics.Process
        Dim pname As String

        pname = "Seltetec.Configuration" 'do not translate
        fp = Process.GetProcessesByName(pname)
        ' GetProcessesByName also returns this process, so a count above one means another copy is
        ' already running.
        If fp.Count > 1 Then
            ' Yes keeps this window but disables both save commands and marks it read-only; No
            ' disposes the form and ends startup.
            If MessageBox.Show("There is already a Configuration Manager window open.  Would you like to switch windows" & Chr(13) & Chr(13) & "Click No to close this new window.", "Already running", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.mnuFileSave.Enabled = False
                Me.tbSave.Enabled = False
                Me.StatusRW.Text = "Read-only"
            Else
                Me.Dispose()
                Exit Sub
            End If
        End If
        Me.Text = gInfo.Company & " Configuration Manager V" & Application.ProductVersion
        If gInfo.isBeta Then
            Me.Text = Me.Text & " (Beta)"
        End If
        If gInfo.isTrial Then
            Me.Text = Me.Text & " (Trial)"
        End If

        ' Both indices start at -1, before any list selection exists.
        gActiveTask = -1
        gActiveMailboxIndex = -1

        'setup logfiles watcher
        gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & DateTime.Now.Year.ToString & "-" & DateTime.Now.Month.ToString.PadLeft(2, "0") & "-" & DateTime.Now.Day.ToString.PadLeft(2, "0") & ".log" 'do not translate
        ' The daily name joins LogDir, a backslash, ProductNameShort and the date with zero-padded
        ' month and day, so month 3 and day 5 become 03 and 05. gTodayLogfile keeps this name even
        ' when gLogfile is later pointed elsewhere.
        gTodayLogfile = gLogfile

        'load dsns for log2db
        LoadDSN()
        ' Selecting index 0 only when a DSN exists avoids setting SelectedIndex on an empty list,
        ' which throws.
        If Me.cmbDSN.Items.Count > 0 Then
            Me.cmbDSN.SelectedIndex = 0
        End If

        'load mailboxes from registry
        ConfigurationLoad()
        SetConfiguration()
        LoadMailboxes()

        ' The watcher is armed only when the log directory exists, since a missing path cannot be
        ' assigned.
        If System.IO.Directory.Exists(gInfo.LogDir) Then
            LogdirWatcher.Path = gInfo.LogDir
            LogdirWatcher.EnableRaisingEvents = True
        End If

        Me.cmbViewLog.SelectedIndex = 0

        'load logfiles
        LoadLogfiles()

        ' The timer starts only after the first status refresh, and gChanged is reset after all
        ' loading is done.
        RefreshStatus()
        Me.tmrRefresh.Enabled = True
        gChanged = False

        Exit Sub
Error_Renamed:
        MessageBox.Show("Unable to startup with error: " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Returns the profile subkey names for the given version string, or an empty collection when
    ''' the version is not one of the listed values or the key is absent. Errors are shown in a
    ''' message box, and whatever was collected is still returned.
    ''' </summary>
    Private Function LoadOutlookProfiles(ByVal oVersion As String) As Collection
        Dim mySection As String
        Dim sectionList As Collection
        Dim myValue As Array

        sectionList = New Collection
        Try
            Select Case oVersion
                Case "2003" 'do not translate
                    ' Opening the key once as a test lets a missing key leave the list empty
                    ' instead of failing on GetSubKeyNames.
                    If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\11.0\Outlook\Profiles") Is Nothing Then Exit Select 'do not translate
                    Using myKey2 As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\11.0\Outlook\Profiles") 'do not translate
                        myValue = myKey2.GetSubKeyNames()
                        For Each mySection In myValue
                            sectionList.Add(mySection, Nothing, Nothing, Nothing)
                        Next
                    End Using
                Case "2007", "2010" 'do not translate
                    Dim verStr As String
                    verStr = "14.0" 'default to 2007 'do not translate
                    ' Any value in this branch other than 2010 uses the 14.0 path.
                    If oVersion = "2010" Then verStr = "15.0" 'do not translate
                    If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\" & verStr & "\Outlook\Profiles") Is Nothing Then Exit Select 'do not translate
                    Using myKey2 As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\" & verStr & "\Outlook\Profiles") 'do not translate
                        myValue = myKey2.GetSubKeyNames()
                        For Each mySection In myValue
                            sectionList.Add(mySection, Nothing, Nothing, Nothing)
                        Next
                    End Using
            End Select
        Catch ex As Exception
            Dim result = MessageBox.Show("Unable to list profiles with messsage: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            My.Computer.Registry.CurrentUser.Close()
        End Try
        Return sectionList
    End Function

    ''' <summary>
    ''' Fires on each change to the watched file and reloads its tail into the viewer.
    ''' </summary>
    Private Sub fWatchLogfile_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fWatchLogfile.Changed
        LogUpdate()
    End Sub

    ''' <summary>
    ''' Shows only the last gReadLogsize bytes of gLogfile, opening it with ReadWrite sharing so
    ''' another process can keep writing to it.
    ''' </summary>
    Private Sub LogUpdate()
        On Error Resume Next

        Dim removeLine As Boolean
        If File.Exists(gLogfile) Then
            Dim fFile As New FileStream(gLogfile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim readSize As Long
            Dim fRead As New StreamReader(fFile)
            ' A file shorter than the limit is read from its start; otherwise the seek lands
            ' mid-file and the first partial line is dropped. With a limit of 1000 on a 5000-byte
            ' file, reading starts at byte 4000 and the text up to the next line break is
            ' discarded.
            If fRead.BaseStream.Length < gReadLogsize Then
                readSize = 0 - fRead.BaseStream.Length
            Else
                readSize = 0 - gReadLogsize
                removeLine = True
            End If
            fRead.BaseStream.Seek(readSize, SeekOrigin.End)
            If removeLine Then
                fRead.ReadLine()
            End If
            Me.txtLogviewer.Text = fRead.ReadToEnd
            ' Moving the caret to the end and scrolling keeps the newest lines in view.
            Me.txtLogviewer.SelectionStart = txtLogviewer.TextLength
            Me.txtLogviewer.ScrollToCaret()


            fRead.Close()
            fFile.Close()
        Else
            ' When the file is gone the title is cleared, and the watcher stays off until LogInit
            ' runs again.
            Me.navLogviewerPage.TextTitle = ""
            fWatchLogfile.EnableRaisingEvents = False
        End If
    End Sub

    ''' <summary>
    ''' Points the watcher at gLogfile's name inside LogDir, enables it only if auto-tail is
    ''' checked, and loads the current tail once. It does nothing when the file does not exist.
    ''' </summary>
    Private Sub LogInit()
        On Error Resume Next
        If File.Exists(gLogfile) Then
            Me.navLogviewerPage.TextTitle = gLogfile
            fWatchLogfile.Filter = System.IO.Path.GetFileName(gLogfile)
            fWatchLogfile.Path = gInfo.LogDir
            fWatchLogfile.EnableRaisingEvents = Me.chkAutoTail.Checked
            LogUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Lists the log directory into the combo with a &lt;Today&gt; entry first; reversing the
    ''' listing shows date-stamped names newest first when GetFiles returns them in ascending order.
    ''' </summary>
    Private Sub LoadLogfiles()
        On Error GoTo Error_Renamed
        If System.IO.Directory.Exists(gInfo.LogDir) Then
            Dim files As String()
            files = System.IO.Directory.GetFiles(gInfo.LogDir)
            Array.Reverse(files)

            Me.cmbLogfiles.Items.Clear()
            ' <Today> always sits at index 0, so index 0 is always the one selected, and the tick
            ' handler compares against this exact text.
            Me.cmbLogfiles.Items.Add("<Today>") 'do not translate
            Dim fileName As String
            For Each fileName In files
                Me.cmbLogfiles.Items.Add(System.IO.Path.GetFileName(fileName))
            Next
            If Me.cmbLogfiles.Items.Count > 0 Then
                Me.cmbLogfiles.SelectedIndex = 0
            End If
        End If
        Exit Sub
Error_Renamed:
        MessageBox.Show("Unable to list logfiles with error: " & Err.Description, "Unable to Get logfiles", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' With Resume Next a failing step is skipped and the rest of the tick still runs.
    ''' </summary>
    Private Sub tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        On Error Resume Next
        Me.StatusMainLabel.Text = "Refreshing"
        Me.StatusMain.Refresh()
        RefreshStatus()
        'check to see if logview to today changed to a new day
        If Me.cmbLogfiles.Text = "<Today>" Then
            ' A mismatch between gLogfile and the name computed for the current date means the day
            ' has changed, so the list is rebuilt and the watcher is moved to the new day's file.
            If gLogfile <> gInfo.LogDir & "\" & gInfo.ProductNameShort & DateTime.Now.Year.ToString & "-" & DateTime.Now.Month.ToString.PadLeft(2, "0") & "-" & DateTime.Now.Day.ToString.PadLeft(2, "0") & ".log" Then 'do not translate
                'today is not here anymore, reload logs break
                Call LoadLogfiles()
                'setup logfiles watcher
                gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & DateTime.Now.Year.ToString & "-" & DateTime.Now.Month.ToString.PadLeft(2, "0") & "-" & DateTime.Now.Day.ToString.PadLeft(2, "0") & ".log" 'do not translate
                gTodayLogfile = gLogfile
                Call LogInit()
            ElseIf Me.cmbLogfiles.Items.Count = 1 Then
                'Today was deleted or more likely only a dummy log file was created
                Call LoadLogfiles()
                'setup logfiles watcher
                gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & DateTime.Now.Year.ToString & "-" & DateTime.Now.Month.ToString.PadLeft(2, "0") & "-" & DateTime.Now.Day.ToString.PadLeft(2, "0") & ".log" 'do not translate
                gTodayLogfile = gLogfile
                ' In this branch the list held only <Today>, so LoadLogfiles and LogInit run again
                ' on every tick until a log file appears.
                Call LogInit()
            End If
        End If

        'check the current sections
        If gRunning Then
            'update stat grid
            If Me.navMain.SelectedPage.Text = "Managed Mailboxes" And Me.navStatusMain.SelectedPage.Text = "Statistics" Then 'do not translate
                ' Grids refresh only while gRunning is set, the matching pages are selected and
                ' the refresh box is checked; the log database also needs logging to database
                ' enabled.
                If Me.chkRefreshStats.Checked Then
                    UpdateStatGrid()
                End If
            End If

            'update log database grid
            If Me.navMain.SelectedPage.Text = "Managed Mailboxes" And Me.navStatusMain.SelectedPage.Text = "Log Database" Then 'do not translate
                If Me.chkEnableLog2DB.Checked Then
                    If Me.chkRefreshLogdb.Checked Then
                        DataLogRefresh()
                    End If
                End If
            End If
        End If


        Me.StatusMainLabel.Text = ""
    End Sub


    ''' <summary>
    ''' Rebuilds the statistics list from the subkey names under the Statistics key, each split on "
    ''' / " into the first two columns, with N/A placeholders that UpdateStatGrid then fills.
    ''' </summary>
    Public Sub CreateStatGrid()
        On Error Resume Next
        Dim mySection As String
        Dim myValue As Array
        Dim mySplit() As String
        Dim td As ListViewItem
        td = New ListViewItem
        With Me.lvStats
            .Items.Clear()

            'add mailboxes
            Dim myKey As RegistryKey = My.Computer.Registry.LocalMachine
            If myKey.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") Is Nothing Then 'do not translate
                'no statistics
                GoTo countskip
            End If
            Using mySubKey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") 'do not translate
                myValue = mySubKey.GetSubKeyNames()
                For Each mySection In myValue
                    ' For example, a subkey named "a / b" puts "a" in the first column and "b" in
                    ' the second.
                    mySplit = Split(mySection, " / ", -1, CompareMethod.Text) 'do not translate
                    td = New ListViewItem
                    td.Text = mySplit(0)
                    td.SubItems.Add(mySplit(1))
                    td.SubItems.Add("N/A") 'do not translate
                    td.SubItems.Add("N/A") 'do not translate
                    td.SubItems.Add("N/A") 'do not translate
                    Me.lvStats.Items.Add(td)
                Next
            End Using
countskip:
            My.Computer.Registry.CurrentUser.Close()
            ' A width of -2 sizes a column to fit its contents and header; the first column then
            ' gets 15 extra pixels.
            .Columns(0).Width = -2
            .Columns(0).Width = .Columns(0).Width + 15
            .Columns(1).Width = -2
            .Columns(4).Width = -2
        End With
        ' Values are filled straight away so a new grid does not stay at N/A.
        UpdateStatGrid()
    End Sub

    ''' <summary>
    ''' Matches each subkey name against the rejoined "first / second" text of every list item. It
    ''' copies Sent and Errors from the subkey, and LastReset plus the name from the parent
    ''' Statistics key, showing N/A when a value is missing.
    ''' </summary>
    Private Sub UpdateStatGrid()
        On Error Resume Next
        Dim mySection As String

        Dim myValue As Array
        With Me.lvStats
            Dim myKey As RegistryKey = My.Computer.Registry.LocalMachine
            Dim statKey As RegistryKey = myKey.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") 'do not translate
            ' The test handle is closed at once because only its Nothing check is used; the key is
            ' reopened below in a Using block.
            If statKey IsNot Nothing Then statKey.Close()
            If statKey Is Nothing Then
                'no statistics
                GoTo countskip
            End If
            Using mySubKey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") 'do not translate
                myValue = mySubKey.GetSubKeyNames()
                For Each mySection In myValue
                    ' Every subkey is compared with every item, so the work grows with subkeys
                    ' times items.
                    For Each item As ListViewItem In .Items
                        If item.Text & " / " & item.SubItems(1).Text = mySection Then 'do not translate
                            item.SubItems(2).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics\" & mySection, "Sent", "N/A") 'do not translate
                            item.SubItems(3).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics\" & mySection, "Errors", "N/A") 'do not translate
                            item.SubItems(4).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics", "LastReset" & mySection, "N/A") 'do not translate
                        End If
                    Next
                Next
            End Using
countskip:
            My.Computer.Registry.CurrentUser.Close()
        End With
    End Sub


    ''' <summary>
    ''' Overwrites Sent, Errors and the per-mailbox LastReset value with N/A for every statistics
    ''' subkey, then rebuilds the grid so the cleared values show.
    ''' </summary>
    Private Sub ClearStatistics()
        On Error Resume Next
        Dim myStat As Array
        Dim mySection As String

        Dim myKey As RegistryKey = My.Computer.Registry.LocalMachine
        If myKey.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") Is Nothing Then 'do not translate
            'no statistics
            GoTo countskip
        End If
        Using mySubKey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics") 'do not translate
            myStat = mySubKey.GetSubKeyNames()
            For Each mySection In myStat
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics\" & mySection, "Sent", "N/A") 'do not translate
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics\" & mySection, "Errors", "N/A") 'do not translate
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Statistics", "LastReset" & mySection, "N/A") 'do not translate
            Next
        End Using
countskip:
        My.Computer.Registry.CurrentUser.Close()

        CreateStatGrid()
    End Sub



    ''' <summary>
    ''' Fills the log grid through logDB, newest LogDate first, when the connection opens and the
    ''' table exists. A missing table just empties the grid, while a failed open also unchecks
    ''' auto-refresh so the timer stops retrying.
    ''' </summary>
    Private Sub DataLogRefresh()
        On Error Resume Next

        ' Read in the rows

        If logDB.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then

            If logDB.TableExists(gInfo.LogTable) Then
                logDB.FillGrid("SELECT * FROM " & gInfo.LogTable & " ORDER BY LogDate Desc") 'do not translate
            Else
                Me.dgLog.DataSource = Nothing
            End If
            logDB.Close()
        Else
            Me.dgLog.DataSource = Nothing
            Me.chkRefreshLogdb.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Acts on the menu caption: "S&amp;top" stops and "S&amp;tart" starts the named service on the
    ''' local machine (".") after a Yes confirmation, and any other caption does nothing.
    ''' </summary>
    Private Sub mnuOptionsService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsService.Click
        On Error Resume Next
        Dim srvList As New ServiceController()
        With srvList
            .MachineName = "."
            .ServiceName = "MailDaemon" 'do not translate
        End With
        Select Case Me.mnuOptionsService.Text
            Case "S&top" 'do not translate
                If MessageBox.Show("Stopping the Maildaemon windows service will prevent further processing of the mailboxes queues.  Processing will not restart until you restart the Maildaemon windows service." & vbCrLf & _
                                   "Do you want to stop the Maildaemon windows service?", _
                                   "Stop Windows Service", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Stop and Start return without waiting for the service to finish changing
                    ' state, so RefreshStatus below may still show the old state.
                    srvList.Stop()
                End If
            Case "S&tart" 'do not translate
                If MessageBox.Show("Starting the Maildaemon windows service will resume processing of the mailboxes queues." & vbCrLf & _
                                  "Do you want to start the Maildaemon windows service?", _
                                  "Start Windows Service", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    srvList.Start()
                End If
        End Select
        srvList.Dispose()

        RefreshStatus()


    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim rtn As DialogResult
        rtn = frmAbout.ShowDialog()
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click
        ' The help PDF is looked for in the executable's own folder and opened at its table of
        ' contents.
        Help.ShowHelp(Me, System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\MailDaemonManager_Help.pdf", HelpNavigator.TableOfContents) 'do not translate
    End Sub


End Class

End Namespace
