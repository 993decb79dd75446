' Shows task statistics kept in the registry, shows and empties a log table in an ODBC database,
' starts or stops the MailDaemon Windows service, and reorders or renames the tasks held in
' gTasks. DSNdb holds one ODBC connection per action: DataLogRefresh and the clear-log handler
' call Open, then TableExists, then FillGrid or ClearData, then Close. Statistics live under HKLM
' Software\<Company>\<ProductName>\Stats, with one subkey per task under Tasks and a
' "Total:<task>" value on the Stats key. DSNlist gathers data source names from ODBCTool's Dsn
' class into a 1-based Collection.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.ServiceProcess
Imports System.Data.Odbc
Imports ODBCTool


Namespace Configuration_Manager_TRIAL
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
#End Region

#Region "Private Classes"
    ''' <summary>
    ''' Wraps one connection that stays in dbCon between calls, so Open must succeed before
    ''' ClearData, FillGrid or TableExists can use it; each action opens it again and closes it
    ''' afterwards.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> Private Class DSNdb
        Dim dbCon As OdbcConnection
        Dim dbSchema As DataTable

        Friend Function Open(ByVal strDSN As String, ByVal strUID As String, ByVal strPWD As String, ByVal strDB As String) As Boolean
            Try
                dbCon = New OdbcConnection("DSN=" & strDSN & ";UID=" & strUID & ";PWD=" & strPWD & ";DATABASE=" & strDB)
                dbCon.Open()
            Catch ex As Exception
                ' On failure the user sees the reason and False is returned, so callers skip the
                ' query and clear the grid instead.
                MessageBox.Show("ERROR: Could not open Log Database [" & ex.Message & "]", "Error Opening Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try

            Return True
        End Function

        Friend Sub Close()
            ' Errors are suppressed, so Close does nothing harmful when Open failed or never ran
            ' and dbCon is Nothing. The clear-log handler depends on this because it calls Close
            ' whatever Open returned.
            On Error Resume Next
            dbCon.Close()
            dbCon.Dispose()
        End Sub

        Friend Sub ClearData()
            On Error Resume Next
            Dim dbCmd As New OdbcCommand

            dbCmd.Connection = dbCon
            ' Every row of the configured log table is deleted. With On Error Resume Next a failed
            ' delete goes unreported.
            dbCmd.CommandText = "DELETE FROM " & gInfo.LogTable
            dbCmd.ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' Runs the query into a new DataSet table named "log" and binds the main form's grid to
        ''' it. DataMember must match the name passed to Fill.
        ''' </summary>
        Friend Sub FillGrid(ByVal sqlQuery As String)
            Dim dbCmd As New OdbcCommand
            Dim dbSet As DataSet = New DataSet
            Dim dbAdapter As OdbcDataAdapter

            dbCmd.Connection = dbCon
            dbCmd.CommandText = sqlQuery
            dbAdapter = New OdbcDataAdapter(dbCmd)
            dbAdapter.Fill(dbSet, "log")
            ' The grid is read-only, which on Windows hides the new-record row. Mono's grid (columns
            ' sized to all cells) fails to replace a DataSource while that row is on or while rows of
            ' the old one are shown, so the row is turned off and the old DataSource let go first.
            frmMain.dgLog.AllowUserToAddRows = False
            frmMain.dgLog.DataSource = Nothing
            frmMain.dgLog.DataSource = dbSet
            frmMain.dgLog.DataMember = "log"
        End Sub

        ''' <summary>
        ''' Lists the tables of the connection's current database, keeps the result in dbSchema, and
        ''' reports whether one has exactly the given name. Any error shows a message and counts as
        ''' not found.
        ''' </summary>
        Friend Function TableExists(ByVal strTable As String) As Boolean
            On Error GoTo ErrOccured

            ' Mono's ODBC provider lacks GetSchema, so the tables of the current database come from
            ' INFORMATION_SCHEMA.
            Dim dbCmd As New OdbcCommand("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = ?", dbCon)
            ' ODBC binds "?" markers by position, so the parameter's name is left empty.
            dbCmd.Parameters.AddWithValue("", dbCon.Database)
            dbSchema = New DataTable
            Call New OdbcDataAdapter(dbCmd).Fill(dbSchema)

            Dim dbRows As DataRow
            For Each dbRows In dbSchema.Rows
                ' Column 2 of INFORMATION_SCHEMA.TABLES is TABLE_NAME. The match is an exact string
                ' comparison.
                If dbRows(2).ToString = strTable Then
                    Return True
                End If
            Next

            ' Returns before the label so that the normal path never runs the error handler.
            Return False

ErrOccured:
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Function
    End Class
#End Region

#Region "Statistics"
    ''' <summary>
    ''' Updates only rows already in lvStats. A row matches a task subkey when its text, a colon and
    ''' its second column equal the subkey name; for example, text "Inbox" with "Archive" matches
    ''' subkey "Inbox:Archive". Columns 2 to 4 get Processed, Errors and the Total value, and a
    ''' missing value shows as "0". Errors are suppressed, so a failing row is skipped silently.
    ''' </summary>
    Private Sub UpdateStatGrid()
        On Error Resume Next

        Dim lvItem As ListViewItem
        Dim lv As ListView = lvStats
        Dim colTasks As Array
        Dim currentTask As String
        Dim tasksList As Microsoft.Win32.RegistryKey

        tasksList = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks")
        ' With no Stats\Tasks key there is nothing to show, and the rows keep their current
        ' values.
        If tasksList Is Nothing Then Exit Sub

        Using tasksList
            colTasks = tasksList.GetSubKeyNames

            For Each currentTask In colTasks
                ' Each subkey is compared against every list row, so the work grows with tasks
                ' times rows.
                For Each lvItem In lv.Items
                    If lvItem.Text & ":" & lvItem.SubItems(1).Text = currentTask Then
                        lvItem.SubItems(2).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks\" & currentTask, "Processed", "0")          'Processed
                        lvItem.SubItems(3).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks\" & currentTask, "Errors", "0")              'Errors
                        lvItem.SubItems(4).Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats", "Total:" & currentTask, "0")
                    End If
                Next
            Next
        End Using

        ' Closes the HKEY_CURRENT_USER root; the LocalMachine subkey opened above is released by
        ' the Using block.
        My.Computer.Registry.CurrentUser.Close()
        lv = Nothing
    End Sub

    ''' <summary>
    ''' Writes "0" as a string to Processed, Errors and Total for every task subkey, creating any
    ''' value that is missing, then rebuilds the grid so the zeroes appear.
    ''' </summary>
    Private Sub ClearStatistics()
        On Error Resume Next

        Dim tasksList As Microsoft.Win32.RegistryKey
        Dim colTasks As Array
        Dim currentTask As String

        tasksList = My.Computer.Registry.LocalMachine.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks")
        If tasksList Is Nothing Then Exit Sub

        Using tasksList

            colTasks = tasksList.GetSubKeyNames
            For Each currentTask In colTasks
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks\" & currentTask, "Processed", "0")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats\Tasks\" & currentTask, "Errors", "0")
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats", "Total:" & currentTask, "0")
            Next
        End Using

        My.Computer.Registry.CurrentUser.Close()
        CreateStatGrid()
    End Sub

    Private Sub cmdRefreshStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshStats.Click
        CreateStatGrid()
    End Sub

    Private Sub cmdClearStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearStats.Click
        If MessageBox.Show("Are you sure you want to clear the statistics?", "Clear Statistics", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ClearStatistics()
        End If
    End Sub

#End Region

#Region "Logging"
    ''' <summary>
    ''' Opens the log database fresh each time and shows its rows newest first by fldDate. A missing
    ''' table only empties the grid; a failed open also unticks chkRefreshLogdb.
    ''' </summary>
    Private Sub DataLogRefresh()
        On Error Resume Next

        Dim sqlQuery As String

        If logDB.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then
            If logDB.TableExists(gInfo.LogTable) Then
                sqlQuery = "SELECT * FROM " & gInfo.LogTable & " ORDER BY fldDate DESC"
                logDB.FillGrid(sqlQuery)
            Else
                dgLog.DataSource = Nothing
            End If
            logDB.Close()
        Else
            dgLog.DataSource = Nothing
            chkRefreshLogdb.Checked = False
        End If
    End Sub

    Private Sub cmdRefreshLogdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefreshLogdb.Click
        DataLogRefresh()
    End Sub

    ''' <summary>
    ''' After confirmation, empties the log table if it exists, then reloads the grid, which reopens
    ''' the database. Close runs even if Open failed, and its own error suppression absorbs that
    ''' case.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        If MessageBox.Show("Are you sure you want to clear the logtable?", "Clear Logtable", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If logDB.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then
                If logDB.TableExists(gInfo.LogTable) Then logDB.ClearData()
            End If
            logDB.Close()
            DataLogRefresh()
        End If
    End Sub
#End Region

#Region "MailDaemon Service"
    ''' <summary>
    ''' The action depends on the menu item's current caption. Any other caption does nothing except
    ''' refresh the status. Stop and Start only send the request and do not wait for the service to
    ''' change state. Errors, such as a missing service, are swallowed.
    ''' </summary>
    Private Sub mnuOptionsService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsService.Click
        On Error Resume Next

        Dim controlService As ServiceController = New ServiceController
        controlService.MachineName = "."
        controlService.ServiceName = "MailDaemon"

        Select Case mnuOptionsService.Text
            Case "Stop Service"
                If MessageBox.Show("Are you sure you want to stop MailDaemon?", "Stop MailDaemon", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    controlService.Stop()
                End If

            Case "Start Service"
                If MessageBox.Show("Are you sure you want to start MailDaemon?", "Start MailDaemon", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    controlService.Start()
                End If
        End Select

        controlService.Dispose()

        RefreshStatus()
    End Sub
#End Region

#Region "LogFileManagment"
    Private Sub chkAutoTail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoTail.CheckedChanged
        ' The checkbox turns change events on the log-file watcher on or off.
        fWatchLogfile.EnableRaisingEvents = chkAutoTail.Checked
    End Sub
#End Region

#Region "Help"
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpHelp.Click
        ' The help file is expected in the same folder as the executable.
        Help.ShowHelp(Me, System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\MailDaemon.chm", HelpNavigator.TableOfContents)
    End Sub
#End Region

#Region "Mailboxes"
    ''' <summary>
    ''' Moves the selected task after the next task of the same mailbox in the 1-based gTasks
    ''' collection. If there is no later task in that mailbox, nothing changes.
    ''' </summary>
    Private Sub cmdTaskDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskDown.Click
        If lvTasklist.SelectedItems.Count = 0 Then Exit Sub

        Dim i As Short
        Dim ii As Short
        Dim iii As Short
        Dim T As Task = New Task

        For i = 1 To gTasks.Count
            If gTasks(i).strMailbox = gActiveMailbox AndAlso gTasks(i).strName = lvTasklist.SelectedItems(0).Text Then
                For ii = i + 1 To gTasks.Count

                    If gTasks(ii).strMailbox = gActiveMailbox Then

                        T = gTasks.Item(i)
                        gTasks.Remove(i)
                        ' Add's fourth argument is "After". With the selected task at 2 and the
                        ' next one at 5, removing 2 shifts that task to 4 (ii-1), so T is
                        ' reinserted at 5, just after it. Tasks of other mailboxes in between stay
                        ' ahead of it.
                        gTasks.Add(T, , , ii - 1)

                        ' Rebuilding the mailbox view recreates the list items, so the moved task
                        ' is found again by name and reselected.
                        SetMailbox(tabMailboxes.SelectedIndex + 1)

                        For iii = 0 To lvTasklist.Items.Count - 1
                            If lvTasklist.Items(iii).Text = T.strName Then
                                lvTasklist.Items(iii).Selected = True
                                lvTasklist.Focus()
                                SetMailboxButtons()
                                Exit Sub
                            End If
                        Next

                        Exit Sub

                    End If

                Next
            End If
        Next

    End Sub

    Private Sub cmdRenameTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRenameTask.Click
        TaskRename()
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string on Cancel, so Cancel and an empty name both leave the task
    ''' unchanged. The duplicate check covers tasks in all mailboxes with an exact match, so typing
    ''' the task's current name is also rejected.
    ''' </summary>
    Private Sub TaskRename()
        Dim i As Short
        Dim strName As String
        strName = InputBox("New Task Name :", "Rename Task", gTasks(gActiveTask).strName)

        If strName = "" Then Exit Sub

        For i = 1 To gTasks.Count
            If gTasks(i).strName = strName Then
                MessageBox.Show("A task with name [" & strName & "] already exists!", "Task Name Exits", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        gTasks(gActiveTask).strName = strName
        lvTasklist.SelectedItems(0).Text = strName
        ' Marks the configuration as changed.
        gChanged = True
    End Sub
#End Region

    ''' <summary>
    ''' When a file appears in the log folder, the list of log files is reloaded and today's log
    ''' path is rebuilt as &lt;short name&gt;_&lt;year&gt;-&lt;month&gt;-&lt;day&gt;.log, with month
    ''' and day padded to two digits, so month 3 becomes "03".
    ''' </summary>
    Private Sub LogdirWatcher_Created(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles LogdirWatcher.Created
        LoadLogfiles()
        gLogfile = gInfo.LogDir & "\" & gInfo.ProductNameShort & "_" & CInt(Date.Now.Year).ToString & "-" & CInt(Date.Now.Month).ToString.PadLeft(2, "0") & "-" & CInt(Date.Now.Day).ToString.PadLeft(2, "0") & ".log"
        gTodayLogfile = gLogfile
        LogInit()
    End Sub

    Private Sub mnuOptionsTaskRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskRename.Click
        TaskRename()
    End Sub

    Private Sub mnuHelpCheckNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpCheckNow.Click
        CheckWebUpdate(True)
    End Sub

    ''' <summary>
    ''' Flips the menu tick and saves it as "1" or "0" under WebUpdate in the Config section of the
    ''' application's settings.
    ''' </summary>
    Private Sub mnuHelpAutoCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAutoCheck.Click
        mnuHelpAutoCheck.Checked = Not mnuHelpAutoCheck.Checked
        If mnuHelpAutoCheck.Checked Then
            SaveSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "WebUpdate", "1")
        Else
            SaveSetting(gInfo.Company & "_" & gInfo.ProductName, "Config", "WebUpdate", "0")
        End If
    End Sub
End Class
#Region "DSNlist"
''' <summary>
''' GetDSNlist must run before Count, the indexer or Clear, because only GetDSNlist creates
''' dsnCollection. Each call replaces the previous list.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Class DSNlist
    Dim dsnCollection As Collection

    ReadOnly Property Count() As Short
        Get
            Return dsnCollection.Count
        End Get
    End Property

    Default ReadOnly Property DSNname(ByVal Index As Short) As Object
        Get
            ' Index is 1-based, as for any VB Collection.
            Return dsnCollection.Item(Index).ToString
        End Get
    End Property

    Friend Sub GetDSNlist()

        Dim strDSN() As String
        Dim i As Integer

        dsnCollection = New Collection

        ReDim strDSN(0)

        Dim oDSN As Dsn = New Dsn()
        oDSN.GetDataSourceList(strDSN)

        ' Starts at 1, so element 0 of the returned array is never added. If only element 0
        ' exists, the list stays empty.
        For i = 1 To UBound(strDSN)
            dsnCollection.Add(strDSN(i))
        Next

    End Sub

    Friend Sub Clear()
        dsnCollection.Clear()
    End Sub
End Class
#End Region

End Namespace
