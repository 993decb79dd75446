' Event handlers for the configuration form: nearly every edit to a setting control sets the
' shared gChanged flag, and the other handlers run log-viewer, statistics, task-list and database
' actions. A nested ODBC helper opens a connection from the DSN fields and fills the dgLog grid.
' Navigation handlers turn the fWatchLogfile watcher on or off depending on which page is shown.
' Log selection works through the shared gLogfile and gTodayLogfile paths followed by LogInit.
' Task edits change the 1-based gTasks collection and then rebuild the list through SetMailbox.
Imports System.Data.Odbc
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Database handler "
    ''' <summary>
    ''' Small ODBC helper that holds one connection. Open must succeed before FillGrid or
    ''' TableExists is called, because both use dbCon directly and neither checks it for Nothing.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Private NotInheritable Class DSNdb
        ''' <summary>
        ''' Connection created by Open and reused by the other members; it is Nothing until Open has
        ''' been called.
        ''' </summary>
        Dim dbCon As OdbcConnection
        ''' <summary>
        ''' Schema table from the most recent TableExists call, replaced on each call.
        ''' </summary>
        Dim dbSchema As DataTable

        ''' <summary>
        ''' Builds the connection string by joining the DSN, user, password and database values
        ''' between fixed PathHelper.AddQueue fragments, inserting the values unchanged. Any open
        ''' failure is shown as a warning and returns False, so callers test the result rather than
        ''' catching exceptions. On failure dbCon still holds the connection object that failed to
        ''' open.
        ''' </summary>
        Friend Function Open(strDSN As String, strUID As String, strPWD As String, strDB As String) As Boolean
            Try
                dbCon = New OdbcConnection(PathHelper.AddQueue(9685) & strDSN & PathHelper.AddQueue(27430) & strUID & PathHelper.AddQueue(27441) & strPWD & PathHelper.AddQueue(27452) & strDB)
                dbCon.Open()
            Catch expEx As Exception
                MessageBox.Show(PathHelper.AddQueue(27473) & expEx.Message & PathHelper.AddQueue(23903), PathHelper.AddQueue(27546), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Runs sqlQuery through a data adapter and binds the result to dgLog. The grid's
        ''' DataMember uses the same AddQueue string as the table name passed to Fill, because the
        ''' grid finds the table in the DataSet by that name.
        ''' </summary>
        Friend Sub FillGrid(sqlQuery As String)
            Dim sqlCmd As New OdbcCommand
            Dim sqlAdapter As OdbcDataAdapter
            Dim sqlDataSet As New DataSet
            Dim RowCount As Integer

            sqlCmd.Connection = dbCon
            sqlCmd.CommandText = sqlQuery
            sqlAdapter = New OdbcDataAdapter(sqlCmd)
            ' Fill opens dbCon if it is closed and returns the number of rows loaded into the
            ' named table.
            RowCount = sqlAdapter.Fill(sqlDataSet, PathHelper.AddQueue(27616))

            frmMain.dgLog.DataSource = sqlDataSet
            frmMain.dgLog.DataMember = PathHelper.AddQueue(27616)
        End Sub

        ''' <summary>
        ''' Looks up the connection's schema collection and reports whether any row's column at
        ''' index 2 equals strTable, using VB string equality. Errors, such as a closed connection,
        ''' go to ErrHandler. There the message is shown and False is returned, so a caller cannot
        ''' tell a missing table from a failed lookup.
        ''' </summary>
        Friend Function TableExists(strTable As String) As Boolean
            Dim nRow As DataRow
            On Error GoTo ErrHandler

            dbSchema = dbCon.GetSchema(PathHelper.AddQueue(27623))

            For Each nRow In dbSchema.Rows
                If nRow.Item(2).ToString() = strTable Then
                    Return True
                End If
            Next

            ' Returning here prevents the code from running on into ErrHandler when no row
            ' matched.
            Return False

ErrHandler:
            MessageBox.Show(Err.Description, PathHelper.AddQueue(26212), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Function
    End Class
#End Region

#Region " Tasks "
    ''' <summary>
    ''' Asks for a new name for the active task, with the current name filled in. The name must be
    ''' unique across every entry in gTasks, in all mailboxes. Because the check also compares
    ''' against the active task itself, confirming the unchanged name shows the duplicate warning.
    ''' </summary>
    Private Sub TaskRename()

        Dim iCount As Int16
        Dim sTaskNew As String

        sTaskNew = InputBox(PathHelper.AddQueue(26647), PathHelper.AddQueue(12375), gTasks(gActiveTask).strName)
        ' InputBox returns an empty string both on Cancel and on an empty entry, so either leaves
        ' the task unchanged.
        If sTaskNew = "" Then Return

        ' gTasks is indexed from 1 up to Count.
        For iCount = 1 To gTasks.Count
            If gTasks(iCount).strName = sTaskNew Then
                MessageBox.Show(PathHelper.AddQueue(25212) & sTaskNew & PathHelper.AddQueue(24616), PathHelper.AddQueue(26678), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        Next

        gTasks(gActiveTask).strName = sTaskNew
        ' Only the first selected list row is relabelled, so the active task is expected to be the
        ' selected row.
        lvTasklist.SelectedItems(0).Text = sTaskNew

    End Sub
#End Region

#Region " Modul frmMain Event handlers "

    ''' <summary>
    ''' Runs when a file appears in the log directory. It reloads the log file list, then resets
    ''' gLogfile to today's file name, with month and day padded to two digits (a month of 3 becomes
    ''' 03). gTodayLogfile is updated before LogInit, so the viewer switches back to today's file
    ''' even if another file had been chosen.
    ''' </summary>
    Private Sub LogdirWatcher_Created(sender As Object, e As System.IO.FileSystemEventArgs) Handles LogdirWatcher.Created
        LoadLogfiles()
        gLogfile = gInfo.LogDir & PathHelper.AddQueue(22294) & gInfo.ProductNameShort & PathHelper.AddQueue(9288) & Date.Now.Year.ToString & PathHelper.AddQueue(25768) & Date.Now.Month.ToString.PadLeft(2, "0"c) & PathHelper.AddQueue(25768) & Date.Now.Day.ToString.PadLeft(2, "0"c) & PathHelper.AddQueue(25771)
        gTodayLogfile = gLogfile
        LogInit()
    End Sub

    Private Sub mnuOptionsTaskRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptionsTaskRename.Click
        TaskRename()
    End Sub

    Private Sub mnuHelpCheckNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpCheckNow.Click
        CheckWebUpdate(True)
    End Sub

    ''' <summary>
    ''' Flips the menu check first and then saves one of two fixed values under a registry section
    ''' named from company and product. The stored setting therefore always matches the new checked
    ''' state.
    ''' </summary>
    Private Sub mnuHelpAutoCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAutoCheck.Click
        mnuHelpAutoCheck.Checked = Not (mnuHelpAutoCheck.Checked)

        If mnuHelpAutoCheck.Checked Then
            SaveSetting(gInfo.Company & PathHelper.AddQueue(9288) & gInfo.ProductName, PathHelper.AddQueue(22025), PathHelper.AddQueue(22038), PathHelper.AddQueue(22057))
        Else
            SaveSetting(gInfo.Company & PathHelper.AddQueue(9288) & gInfo.ProductName, PathHelper.AddQueue(22025), PathHelper.AddQueue(22038), PathHelper.AddQueue(16075))
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, opens the log database, clears its data only if the configured table
    ''' exists, closes it and refreshes the grid. On Error Resume Next makes any failing step fall
    ''' through to the next one, so the close and the refresh run even when the open or the clearing
    ''' fails.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If MessageBox.Show(PathHelper.AddQueue(26709), PathHelper.AddQueue(26798), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If logDB.Open(gInfo.DSNname, gInfo.DSNuid, gInfo.DSNpwd, gInfo.DSNdb) Then
                If logDB.TableExists(gInfo.LogTable) Then logDB.ClearData()
            End If
            logDB.Close()
            DataLogRefresh()
        End If
    End Sub

    Private Sub cmdRefreshLogdb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefreshLogdb.Click
        DataLogRefresh()
    End Sub

    ''' <summary>
    ''' Statistics are cleared only if the user answers Yes in the confirmation box.
    ''' </summary>
    Private Sub cmdClearStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearStats.Click
        If MessageBox.Show(PathHelper.AddQueue(26827), PathHelper.AddQueue(15613), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then ClearStatistics()
    End Sub

    ''' <summary>
    ''' One fixed entry in the combo box stands for today's log and maps to gTodayLogfile. Any other
    ''' entry is taken as a file name inside gInfo.LogDir. LogInit then reloads the viewer from the
    ''' new gLogfile.
    ''' </summary>
    Private Sub cmbLogfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLogfiles.SelectedIndexChanged
        If cmbLogfiles.Text = PathHelper.AddQueue(26156) Then
            gLogfile = gTodayLogfile
        Else
            gLogfile = gInfo.LogDir & PathHelper.AddQueue(22294) & cmbLogfiles.Text
        End If
        LogInit()
    End Sub

    Private Sub cmdRefreshStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefreshStats.Click

        CreateStatGrid()

    End Sub

    ''' <summary>
    ''' Sets how much of the log is read. One fixed entry selects gMAXLOG, and any other entry is
    ''' read as kilobytes: "2.5" gives CDbl 2.5 times 1024, which is 2560. Text that does not parse
    ''' as a number makes CDbl throw.
    ''' </summary>
    Private Sub cmbViewLog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbViewLog.SelectedIndexChanged
        If cmbViewLog.Text = PathHelper.AddQueue(14756) Then
            gReadLogsize = gMAXLOG
        Else
            gReadLogsize = CLng(CDbl(cmbViewLog.Text) * 1024)
        End If
        LogUpdate()
    End Sub

#End Region

#Region " Tab General "

    ''' <summary>
    ''' Like the other setting handlers below, this only sets the shared gChanged flag to mark
    ''' unsaved edits; nothing in this file clears it.
    ''' </summary>
    Private Sub KryptonCheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableLogging.CheckedChanged
        gChanged = True
    End Sub

    Private Sub KryptonCheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVerboseLogging.CheckedChanged
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPollingInterval.TextChanged
        gChanged = True
    End Sub

#End Region

#Region " Tab Logging "

    ''' <summary>
    ''' Starts the shared folder dialog at the current log directory, or at the folder of the
    ''' running assembly when the box is empty. Setting the local variable to Nothing only drops
    ''' this reference, not the form's dialog component.
    ''' </summary>
    Private Sub kbBrowseBackupDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseLogdir.Click
        Dim objFolderBrowserDialog As FolderBrowserDialog = Me.FolderBrowserDialog

        If Not txtLogDirectory.Text = "" Then
            objFolderBrowserDialog.SelectedPath = txtLogDirectory.Text
        Else
            objFolderBrowserDialog.SelectedPath = Path.GetDirectoryName(myAssembly.Location.ToString)
        End If
        objFolderBrowserDialog.Description = PathHelper.AddQueue(26920)

        If objFolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLogDirectory.Text = objFolderBrowserDialog.SelectedPath
        End If

        objFolderBrowserDialog = Nothing
    End Sub

    Private Sub KryptonTextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogDirectory.TextChanged
        gChanged = True
    End Sub

    ''' <summary>
    ''' Enables or disables the database logging page to match the checkbox, in addition to marking
    ''' the settings as changed.
    ''' </summary>
    Private Sub KryptonCheckBox1_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableLog2DB.CheckedChanged
        navLog2DB.Enabled = chkEnableLog2DB.Checked
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNusername.TextChanged
        gChanged = True
    End Sub

    Private Sub KryptonComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDSN.SelectedIndexChanged
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNpassword.TextChanged
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNdatabase.TextChanged
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged_5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNtablename.TextChanged
        gChanged = True
    End Sub

    Private Sub KryptonTextBox1_TextChanged_6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPurgeDays.TextChanged
        gChanged = True
    End Sub

    ''' <summary>
    ''' The purge-days box and its label are usable only while purging is enabled.
    ''' </summary>
    Private Sub KryptonCheckBox1_CheckedChanged_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurgeDB.CheckedChanged
        txtPurgeDays.Enabled = chkPurgeDB.Checked
        lblPurgeDays.Enabled = chkPurgeDB.Checked
        gChanged = True
    End Sub

#End Region

#Region " Tab Validrunhours "

    Private Sub chkMonday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkTuesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTuesday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkWednesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWednesday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkThursday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThursday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkFriday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFriday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkSaturday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaturday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkSunday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSunday.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub chkVR10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR10.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR11.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR12.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR13.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR14.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR15.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR16.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR17.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR18.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR19.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR20.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR21.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR22.CheckedChanged
        gChanged = True
    End Sub

    Private Sub chkVR23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR23.CheckedChanged
        gChanged = True
    End Sub

    ''' <summary>
    ''' Stores the chosen profile name on the active mailbox. The early exit avoids indexing
    ''' gMailboxes when it holds no mailboxes.
    ''' </summary>
    Private Sub KryptonComboBox1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)
        If gMailboxes.Count = 0 Then Exit Sub
        gMailboxes(gActiveMailboxIndex).strProfile = cmbProfile.Items(cmbProfile.SelectedIndex).ToString
        gChanged = True
    End Sub

    ''' <summary>
    ''' Disposing the default form instance before ShowDialog makes VB create a fresh instance, so
    ''' no state from an earlier showing carries over.
    ''' </summary>
    Private Sub KryptonButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmTaskProperties.Dispose()
        Dim dlgResult As DialogResult = frmTaskProperties.ShowDialog()
    End Sub

    Private Sub KryptonButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TaskAdd()
    End Sub

    Private Sub KryptonButton1_Click_2(ByVal sender As Object, ByVal e As System.EventArgs)
        TaskRemove()
    End Sub

    Private Sub KryptonButton1_Click_3(ByVal sender As Object, ByVal e As System.EventArgs)
        TaskRename()
    End Sub

    Private Sub KryptonButton1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TaskClear()
    End Sub

    ''' <summary>
    ''' Moves the selected task above the previous task of the same mailbox. Example: gTasks 1 to 5
    ''' with the active mailbox's tasks at 2 and 4, and task 4 selected. The loop finds y=2, removes
    ''' item 4 and inserts it before 2, which gives the order 1,4,2,3,5. Tasks of other mailboxes
    ''' keep their relative order. If no earlier task of the mailbox exists, nothing changes.
    ''' </summary>
    Private Sub KryptonButton1_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lvTasklist.SelectedItems.Count = 0 Then Exit Sub

        Dim i, y, z As Int16
        Dim job As New Task

        For i = 1 To gTasks.Count
            If gTasks(i).strMailbox = gActiveMailbox Then
                If gTasks(i).strName = lvTasklist.SelectedItems(0).Text Then
                    For y = (i - 1) To 1 Step -1
                        If gTasks(y).strMailbox = gActiveMailbox Then
                            job = gTasks(i)
                            gTasks.Remove(i)
                            gTasks.Add(job, , y)
                            ' SetMailbox takes a 1-based mailbox number, hence SelectedIndex + 1.
                            ' The list is then searched by name to select the moved task again and
                            ' update the buttons.
                            SetMailbox(navMailboxesMain.SelectedIndex + 1)

                            For z = 0 To lvTasklist.Items.Count - 1
                                If lvTasklist.Items(z).Text = job.strName Then
                                    lvTasklist.Items(z).Selected = True
                                    lvTasklist.Focus()
                                    SetMailboxButtons()
                                    Exit Sub
                                End If
                            Next

                            Exit Sub
                        End If
                    Next

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves the selected task below the next task of the same mailbox. Example: tasks 1 to 5,
    ''' mailbox tasks at 2 and 4, task 2 selected, so y=4. Removing item 2 shifts the old item 4 to
    ''' position 3, which is why the insert goes after y - 1. The result is 1,3,4,2,5. Nothing moves
    ''' when the task is already last for its mailbox.
    ''' </summary>
    Private Sub KryptonButton1_Click_6(ByVal sender As Object, ByVal e As System.EventArgs)
        If lvTasklist.SelectedItems.Count = 0 Then Exit Sub

        Dim i, y, z As Int16
        Dim job As New Task

        For i = 1 To gTasks.Count
            If gTasks(i).strMailbox = gActiveMailbox Then
                If gTasks(i).strName = lvTasklist.SelectedItems(0).Text Then
                    For y = (i + 1) To gTasks.Count
                        If gTasks(y).strMailbox = gActiveMailbox Then
                            job = gTasks(i)
                            gTasks.Remove(i)
                            gTasks.Add(job, , , y - 1)
                            SetMailbox(navMailboxesMain.SelectedIndex + 1)

                            For z = 0 To lvTasklist.Items.Count - 1
                                If lvTasklist.Items(z).Text = job.strName Then
                                    lvTasklist.Items(z).Selected = True
                                    lvTasklist.Focus()
                                    SetMailboxButtons()
                                    Exit Sub
                                End If
                            Next

                            Exit Sub
                        End If
                    Next

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Ignores double-clicks with no selection and updates the task buttons before opening a fresh
    ''' properties dialog, as in the handler above.
    ''' </summary>
    Private Sub lvTasklist_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lvTasklist.SelectedItems.Count = 0 Then Exit Sub
        SetTaskButtons()
        frmTaskProperties.Dispose()
        Dim dlgResult As DialogResult = frmTaskProperties.ShowDialog()
    End Sub

    Private Sub lvTasklist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SetMailboxButtons()
    End Sub

#End Region


#Region " Main navigation event "

    ''' <summary>
    ''' The log viewer is active only when the main page and the status sub-page both match fixed
    ''' texts. In that case the viewer scrolls to the end, the watcher follows chkAutoTail and
    ''' LogInit reloads the log. Every other page combination stops fWatchLogfile so the log is not
    ''' tailed while hidden.
    ''' </summary>
    Private Sub navMain_SelectedPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles navMain.SelectedPageChanged
        Select Case navMain.SelectedPage.Text
            Case PathHelper.AddQueue(14247)
                Select Case navStatusMain.SelectedPage.Text
                    Case PathHelper.AddQueue(14473)
                        ' Skips scrolling while the viewer is empty.
                        If txtLogviewer.Text.Length > 0 Then
                            txtLogviewer.SelectionStart = txtLogviewer.TextLength
                            txtLogviewer.ScrollToCaret()
                        End If
                        fWatchLogfile.EnableRaisingEvents = chkAutoTail.Checked
                        LogInit()
                    Case Else
                        fWatchLogfile.EnableRaisingEvents = False
                End Select
            Case Else
                fWatchLogfile.EnableRaisingEvents = False
        End Select
    End Sub

    ''' <summary>
    ''' On the log page the watcher is enabled and the log reloaded only if gLogfile exists;
    ''' otherwise the watcher keeps its previous state. The statistics page rebuilds the grid. The
    ''' database page refreshes only when its main page is shown and both database logging and
    ''' auto-refresh are checked. Pages matching none of the three texts leave the watcher
    ''' unchanged.
    ''' </summary>
    Private Sub navStatusMain_SelectedPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles navStatusMain.SelectedPageChanged
        Select Case navStatusMain.SelectedPage.Text
            Case PathHelper.AddQueue(14473)
                txtLogviewer.SelectionStart = txtLogviewer.TextLength
                txtLogviewer.ScrollToCaret()
                If System.IO.File.Exists(gLogfile) Then
                    fWatchLogfile.EnableRaisingEvents = chkAutoTail.Checked
                    LogInit()
                End If
            Case PathHelper.AddQueue(15073)
                CreateStatGrid()
                fWatchLogfile.EnableRaisingEvents = False
            Case PathHelper.AddQueue(15738)
                If navMain.SelectedPage.Text = PathHelper.AddQueue(14247) And chkEnableLog2DB.Checked Then
                    If chkRefreshLogdb.Checked Then DataLogRefresh()
                End If
                fWatchLogfile.EnableRaisingEvents = False
        End Select
    End Sub
#End Region

#Region " Mainform Style "
    ''' <summary>
    ''' The style numbers do not follow the menu suffixes: mnuStyle6 to mnuStyle8 pass 9 to 11,
    ''' while the _Click_1 and _Click1 handlers further down pass 6 to 8.
    ''' </summary>
    Private Sub mnuStyle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(1)
    End Sub

    Private Sub mnuStyle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(2)
    End Sub

    Private Sub mnuStyle3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(3)
    End Sub

    Private Sub mnuStyle4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(4)
    End Sub

    Private Sub mnuStyle5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(5)
    End Sub

    Private Sub mnuStyle6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(9)
    End Sub

    Private Sub mnuStyle7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(10)
    End Sub

    Private Sub mnuStyle8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(11)
    End Sub

#End Region

#Region " Contextmenu validrunhours "
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetValidRunHours(True)
    End Sub

    ''' <summary>
    ''' Sets all 24 hour checkboxes to one state. Each assignment that changes a box raises its
    ''' CheckedChanged event. Because chkVR10 to chkVR23 are wired with Handles, changing any of
    ''' those sets gChanged.
    ''' </summary>
    Private Sub SetValidRunHours(ByVal bState As Boolean)
        chkVR00.Checked = bState
        chkVR01.Checked = bState
        chkVR02.Checked = bState
        chkVR03.Checked = bState
        chkVR04.Checked = bState
        chkVR05.Checked = bState
        chkVR06.Checked = bState
        chkVR07.Checked = bState
        chkVR08.Checked = bState
        chkVR09.Checked = bState
        chkVR10.Checked = bState
        chkVR11.Checked = bState
        chkVR12.Checked = bState
        chkVR13.Checked = bState
        chkVR14.Checked = bState
        chkVR15.Checked = bState
        chkVR16.Checked = bState
        chkVR17.Checked = bState
        chkVR18.Checked = bState
        chkVR19.Checked = bState
        chkVR20.Checked = bState
        chkVR21.Checked = bState
        chkVR22.Checked = bState
        chkVR23.Checked = bState
    End Sub

    Private Sub UnselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetValidRunHours(False)
    End Sub
#End Region

#Region " Mailboxes "
    ''' <summary>
    ''' Switches to the mailbox of the selected page, converting the 0-based page index to the
    ''' 1-based number SetMailbox uses.
    ''' </summary>
    Private Sub navMailboxesMain_SelectedPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMailbox(navMailboxesMain.SelectedIndex + 1)
    End Sub
#End Region

#Region " MS Word "

    Private Sub mnuStyle6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(6)
    End Sub

    Private Sub mnuStyle7_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(7)
    End Sub

    Private Sub mnuStyle8_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetMainStyle(8)
    End Sub

    ''' <summary>
    ''' When a path is already entered, the dialog opens in that folder with the file name filled
    ''' in. The chosen file replaces the path only on OK.
    ''' </summary>
    Private Sub cmdBrowseWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With OpenFileDialog1

            .Filter = PathHelper.AddQueue(26961)

            If txtWordPath.Text <> "" Then
                .FileName = Path.GetFileName(txtWordPath.Text)
                .InitialDirectory = Path.GetDirectoryName(txtWordPath.Text)
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWordPath.Text = .FileName
            End If

        End With

    End Sub

    Private Sub txtWordPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Starts whatever the AddQueue string names through Process.Start; the returned process is
        ' not used.
        Dim proc As Process = Process.Start(PathHelper.AddQueue(27022))
    End Sub

    Private Sub KryptonLinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim proc As Process = Process.Start(PathHelper.AddQueue(27230))
    End Sub


    Private Sub txtSMTP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMTP1.TextChanged
        gChanged = True
    End Sub

    Private Sub txtUsername1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername1.TextChanged
        gChanged = True
    End Sub

    Private Sub txtPassword1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword1.TextChanged
        gChanged = True
    End Sub

    Private Sub txtPort1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort1.TextChanged
        gChanged = True
    End Sub

    Private Sub txtSMTP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub txtUsername2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub txtPassword2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChanged = True
    End Sub

    Private Sub txtPort2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPort2.TextChanged
        gChanged = True
    End Sub


    ''' <summary>
    ''' Unlike the log-directory browser, this sets no fallback path. With an empty box the shared
    ''' dialog opens at whatever path it last held, for example the log directory chosen earlier.
    ''' </summary>
    Private Sub cmdBrowseTempDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTempDir.Click
        With FolderBrowserDialog
            If Not txtTempDir.Text = "" Then
                .SelectedPath = txtTempDir.Text
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtTempDir.Text = .SelectedPath
            End If
        End With

    End Sub

    Private Sub txtTempDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTempDir.TextChanged
        gChanged = True
    End Sub

#End Region

End Class

End Namespace
