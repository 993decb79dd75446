' Code-behind for the main configuration form: it tracks unsaved edits, shows the service and
' Outlook status, and edits mailboxes and their task lists. Every edit handler sets gChanged, and
' saving runs SaveConfiguration and then lConfig.Save. RefreshStatus reads the service controller,
' the registry Stats key and the process list, and fills the status labels. Mailboxes and tasks
' live in the 1-based collections gMailboxes and gTasks, and a task belongs to a mailbox when its
' strMailbox equals the mailbox's strName. The tabs in tabMailboxes stay in the same order as
' gMailboxes, and gActiveMailbox, gActiveMailboxIndex and gActiveTask track the current selection
' for the other handlers.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Outlook = Microsoft.Office.Interop.Outlook

#End Region

Namespace Configuration_Manager_TRIAL
    Partial Public Class frmMain
        Inherits Form

#Region " Save settings "

        ''' <summary>
        ''' Each change handler from here through chkVR23 only sets gChanged, marking that the form
        ''' holds edits not yet saved.
        ''' </summary>
        Private Sub cmbDSN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDSN.SelectedIndexChanged
            gChanged = True
        End Sub

        Private Sub txtDSNusername_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSNusername.TextChanged
            gChanged = True
        End Sub

        Private Sub txtDSNpassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSNpassword.TextChanged
            gChanged = True
        End Sub

        Private Sub txtDSNdatabase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNdatabase.TextChanged
            gChanged = True
        End Sub

        Private Sub txtDSNtablename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDSNtablename.TextChanged
            gChanged = True
        End Sub

        Private Sub txtPurgeDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPurgeDays.TextChanged
            gChanged = True
        End Sub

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

        Private Sub chkVR00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR00.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR01.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR02.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR03.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR04.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR05.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR06.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR07.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR08.CheckedChanged
            gChanged = True
        End Sub

        Private Sub chkVR09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR09.CheckedChanged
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
        ''' Runs SaveConfiguration before lConfig.Save; the File menu and the toolbar button both
        ''' reach this one path.
        ''' </summary>
        Public Sub SaveSettings()
            SaveConfiguration()
            lConfig.Save()
        End Sub

        Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
            SaveSettings()
        End Sub

        ''' <summary>
        ''' The toolbar button reuses the menu handler, so both save in the same way.
        ''' </summary>
        Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
            mnuFileSave_Click(sender, e)
        End Sub

#End Region

#Region " Status and Uptime monitoring "

        ''' <summary>
        ''' Updates the service status, uptime, processed counts and Outlook status each time it is
        ''' called; gRunning is True afterwards only if the service reported Running.
        ''' </summary>
        Private Sub RefreshStatus()
            Dim svc As New ServiceProcess.ServiceController
            Dim i As Short

            ' "." is the local machine, so only a local service named MailDaemon is checked.
            svc.MachineName = "."
            svc.ServiceName = "MailDaemon"

            ' Cleared first so that every outcome except Running, including the Not Installed
            ' path, leaves gRunning False.
            gRunning = False
            Try
                ' Paused, PausePending and ContinuePending match no case here, so the labels and
                ' buttons keep whatever they showed before.
                Select Case svc.Status
                    Case ServiceProcess.ServiceControllerStatus.Stopped
                        lblService.Text = "Stopped"
                        lblService.BackColor = Color.DarkRed
                        ' The ilStatus images are used this way: 0 for not installed, 1 beside a
                        ' Start action and 2 beside a Stop action; the pending states disable the
                        ' button but keep the matching image.
                        cmdStartStopService.Image = ilStatus.Images(1)
                        cmdStartStopService.Enabled = True
                        DisplayStats(False)
                        mnuOptionsService.Text = "Start Service"
                        mnuOptionsService.Enabled = True
                    Case ServiceProcess.ServiceControllerStatus.Running
                        lblService.Text = "Running"
                        lblService.BackColor = Color.Green
                        cmdStartStopService.Image = ilStatus.Images(2)
                        cmdStartStopService.Enabled = True
                        DisplayStats(True)
                        mnuOptionsService.Text = "Stop Service"
                        mnuOptionsService.Enabled = True
                        gRunning = True
                    Case ServiceProcess.ServiceControllerStatus.StopPending
                        lblService.Text = "Stop pending..."
                        lblService.BackColor = Color.DarkKhaki
                        cmdStartStopService.Image = ilStatus.Images(2)
                        cmdStartStopService.Enabled = False
                        DisplayStats(False)
                        mnuOptionsService.Text = "Stop Service"
                        mnuOptionsService.Enabled = False
                    Case ServiceProcess.ServiceControllerStatus.StartPending
                        lblService.Text = "Start pending..."
                        lblService.BackColor = Color.DarkKhaki
                        cmdStartStopService.Image = ilStatus.Images(1)
                        cmdStartStopService.Enabled = False
                        DisplayStats(False)
                        mnuOptionsService.Text = "Start Service"
                        mnuOptionsService.Enabled = False
                End Select

            Catch ex As Exception
                ' Reading Status for a service that is not registered throws, so any exception
                ' here is shown as Not Installed with the button and menu disabled.
                lblService.Text = "Not Installed"
                lblService.BackColor = Color.DarkGoldenrod
                cmdStartStopService.Image = ilStatus.Images(0)
                cmdStartStopService.Enabled = False
                DisplayStats(False)
                mnuOptionsService.Text = "Start Service"
                mnuOptionsService.Enabled = False
            End Try

            ' The value is read as text and converted to Integer; if the Stats key itself is
            ' missing GetValue returns Nothing, which converts to 0. The thresholds below treat it
            ' as minutes.
            Dim iUptime As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats", "Uptime", "0")

            ' Days are shown only above 2880 minutes (48 hours), so for example 3000 gives
            ' Int(3000 / 1440) = 2, "2 days", while 2880 falls to the hours branch and shows "48
            ' hours".
            If iUptime > 2880 Then
                If Int(iUptime / 1440) = 1 Then
                    lblUptime.Text = Int(iUptime / 1440) & " day"
                Else
                    lblUptime.Text = Int(iUptime / 1440) & " days"
                End If
            ElseIf iUptime > 60 Then
                If Int(iUptime / 60) = 1 Then
                    lblUptime.Text = Int(iUptime / 60) & " hour"
                Else
                    lblUptime.Text = Int(iUptime / 60) & " hours"
                End If
            Else
                If iUptime = 1 Then
                    lblUptime.Text = iUptime & " minute"
                Else
                    lblUptime.Text = iUptime & " minutes"
                End If
            End If

            ' Processed and TotalProcessed come from the same Stats key as Uptime and fall back to
            ' "0" when the value name is absent.
            lblProcessed.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats", "Processed", "0")
            lblTotal.Text = "(" & My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.ProductName & "\Stats", "TotalProcessed", "0") & " total)"
            ' lblTotal is placed 10 pixels to the right of lblProcessed, so it follows the width
            ' of the processed count.
            lblTotal.Left = lblProcessed.Left + lblProcessed.Width + 10

            ' Outlook counts as running if any process is named exactly "OUTLOOK"; ProcessName has
            ' no ".exe" suffix, and the comparison is a plain equality test.
            Dim p() As Process
            p = Process.GetProcesses()

            Dim blnFound As Boolean

            ' With no processes, UBound is -1 and the loop does not run, so blnFound stays False
            ' and Outlook shows as Not Running.
            For i = 0 To UBound(p)
                If p(i).ProcessName = "OUTLOOK" Then
                    lblOutlook.Text = "Running"
                    lblOutlook.BackColor = Color.Green
                    blnFound = True
                    Exit For
                End If
            Next

            If blnFound = False Then
                lblOutlook.Text = "Not Running"
                lblOutlook.BackColor = Color.DarkRed
            End If

            svc.Dispose()
        End Sub

        ''' <summary>
        ''' Shows or hides the statistics labels together; RefreshStatus passes True only while the
        ''' service is running.
        ''' </summary>
        Private Sub DisplayStats(ByVal bVisible As Boolean)
            Label3.Visible = bVisible
            Label4.Visible = bVisible
            lblProcessed.Visible = bVisible
            lblTotal.Visible = bVisible
            lblUptime.Visible = bVisible
        End Sub

#End Region

#Region " Mailbox Configuration "

        ''' <summary>
        ''' Rebuilds every mailbox tab from gMailboxes and then makes the first mailbox active, or
        ''' resets the active selection when there are none. Errors are ignored, so a bad entry does
        ''' not stop the loop.
        ''' </summary>
        Private Sub LoadMailboxes()
            On Error Resume Next
            Dim i As Short
            Dim tp As TabPage

            With tabMailboxes
                .TabPages.Clear()
                ' Tab i - 1 is created for mailbox i, which keeps the 0-based tab order aligned
                ' with the 1-based collection that tabMailboxes_SelectedIndexChanged and
                ' MailboxAdd depend on.
                For i = 1 To gMailboxes.Count
                    tp = New TabPage

                    tp.Text = gMailboxes.Item(i).strName
                    tp.UseVisualStyleBackColor = False
                    tp.BackColor = System.Drawing.SystemColors.Control
                    ' Image 9 is also used for tabs created in MailboxAdd, so all mailbox tabs
                    ' look the same.
                    tp.ImageIndex = 9

                    .TabPages.Add(tp)
                Next
            End With

            ' With no mailboxes, -1 and an empty name mark "nothing active", and SetMailboxButtons
            ' then disables the mailbox and task commands.
            If gMailboxes.Count = 0 Then
                panelMailboxes.Visible = False
                gActiveMailbox = ""
                gActiveMailboxIndex = -1
                gActiveTask = -1
                SetMailboxButtons()
            Else
                panelMailboxes.Visible = True
                tabMailboxes.SelectedIndex = 0
                ' SetMailbox is called directly, so mailbox 1 is loaded even if selecting tab 0
                ' raises no change event.
                SetMailbox(1)
            End If
        End Sub

        Private Sub tabMailboxes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMailboxes.SelectedIndexChanged
            ' Tab indexes are 0-based and gMailboxes is 1-based, so tab 0 is mailbox 1. Emptying the
            ' tabs raises this with no tab selected (-1), which selects no mailbox.
            If tabMailboxes.SelectedIndex = -1 Then Exit Sub
            SetMailbox(tabMailboxes.SelectedIndex + 1)
        End Sub

        ''' <summary>
        ''' Index is 1-based into gMailboxes. The method makes that mailbox active, shows its
        ''' Outlook profile and lists only the tasks whose strMailbox matches its name.
        ''' </summary>
        Private Sub SetMailbox(ByVal Index As Short)
            On Error GoTo ErrorHandler

            Dim i As Short
            Dim lItem As ListViewItem

            If gMailboxes.Count > 0 Then
                gActiveMailbox = gMailboxes.Item(Index).strName
                ' gActiveMailboxIndex is set before cmbProfile.Text. If that assignment changes
                ' the combo's selection, cmbProfile_SelectedIndexChanged writes the profile back
                ' into gMailboxes(gActiveMailboxIndex), which must already point at this mailbox.
                gActiveMailboxIndex = Index

                ' A profile not in gProfiles only triggers a warning: cmbProfile keeps its
                ' previous text and the stored profile name is not changed.
                If ProfileExists(gMailboxes.Item(Index).strOutlookProfile) Then
                    cmbProfile.Text = gMailboxes.Item(Index).strOutlookProfile
                Else
                    MessageBox.Show("Unknown profile [" & gMailboxes.Item(Index).strOutlookProfile & "]", "Profile Not Found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                lvTasklist.Items.Clear()

                ' Tasks are matched by mailbox name, so the list shows them in their order in
                ' gTasks, which cmdTaskUp_Click relies on when it reorders.
                For i = 1 To gTasks.Count
                    If gTasks.Item(i).strMailbox = gMailboxes.Item(Index).strName Then
                        lItem = New ListViewItem
                        lItem.Text = gTasks.Item(i).strName
                        ' intEnabled is converted to Boolean, so any nonzero value shows as
                        ' checked.
                        lItem.Checked = gTasks.Item(i).intEnabled
                        lvTasklist.Items.Add(lItem)
                    End If
                Next
            Else
                ' gActiveMailboxIndex is left unchanged on this path; only the name and task
                ' selection are cleared.
                gActiveMailbox = ""
                gActiveTask = -1
            End If

            SetMailboxButtons()

            Exit Sub

ErrorHandler:
            MessageBox.Show("ERROR in SetMailbox: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' Linear search of the 1-based gProfiles; returns False when no entry is equal, including
        ''' when gProfiles is empty.
        ''' </summary>
        Private Function ProfileExists(ByVal strProfile As String) As Boolean
            On Error Resume Next

            Dim i As Short

            For i = 1 To gProfiles.Count
                If gProfiles.Item(i) = strProfile Then
                    ProfileExists = True
                    Exit Function
                End If
            Next
        End Function

        ''' <summary>
        ''' Opens the task properties dialog modally; the button is enabled only while a task is
        ''' selected (see SetTaskButtons).
        ''' </summary>
        Private Sub cmdTaskEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskEdit.Click
            frmTaskProperties.ShowDialog()
        End Sub

        ''' <summary>
        ''' Mailbox commands need an active mailbox; Clear also needs at least one listed task. It
        ''' always finishes with SetTaskButtons, so one call refreshes both groups.
        ''' </summary>
        Private Sub SetMailboxButtons()
            On Error Resume Next

            Dim bEnabled As Boolean = False

            If gActiveMailbox <> "" Then bEnabled = True

            mnuOptionsMailboxRemove.Enabled = bEnabled
            mnuOptionsMailboxRename.Enabled = bEnabled
            tbMailboxRemove.Enabled = bEnabled

            If lvTasklist.Items.Count > 0 Then
                cmdTaskClear.Enabled = bEnabled
            Else
                cmdTaskClear.Enabled = False
            End If

            SetTaskButtons()
        End Sub

        ''' <summary>
        ''' Add Task needs only an active mailbox, but the per-task commands depend only on whether
        ''' a list item is selected. It also resolves gActiveTask from the selection.
        ''' </summary>
        Private Sub SetTaskButtons()
            On Error Resume Next

            Dim bEnabled As Boolean = False

            If gActiveMailbox <> "" Then bEnabled = True

            mnuOptionsTaskAdd.Enabled = bEnabled
            tbTaskAdd.Enabled = bEnabled

            If lvTasklist.SelectedItems.Count > 0 Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            mnuOptionsTaskRemove.Enabled = bEnabled
            mnuOptionsTaskRename.Enabled = bEnabled
            tbTaskRemove.Enabled = bEnabled
            cmdTaskEdit.Enabled = bEnabled
            cmdTaskRemove.Enabled = bEnabled
            cmdTaskUp.Enabled = bEnabled
            cmdTaskDown.Enabled = bEnabled
            cmdRenameTask.Enabled = bEnabled

            ' The selected item's text is matched against tasks of the active mailbox; the first
            ' match wins, so duplicate names in one mailbox resolve to the earliest. With no
            ' selection gActiveTask keeps its previous value.
            If lvTasklist.SelectedItems.Count > 0 Then
                For i As Short = 1 To gTasks.Count
                    If gTasks.Item(i).strMailbox = gActiveMailbox Then
                        If gTasks.Item(i).strName = lvTasklist.SelectedItems(0).Text Then
                            gActiveTask = i
                            Exit For
                        End If
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' SetTaskButtons runs first so gActiveTask matches the double-clicked item before the
        ''' dialog opens.
        ''' </summary>
        Private Sub lvTasklist_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTasklist.DoubleClick
            If lvTasklist.SelectedItems.Count > 0 Then
                SetTaskButtons()
                frmTaskProperties.ShowDialog()
            End If
        End Sub

        ''' <summary>
        ''' Copies the new checked state back into the matching task of the active mailbox and marks
        ''' the settings changed; it also makes that task the active one.
        ''' </summary>
        Private Sub lvTasklist_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvTasklist.ItemChecked
            On Error Resume Next

            For i As Short = 1 To gTasks.Count
                If gTasks.Item(i).strMailbox = gActiveMailbox Then
                    If gTasks.Item(i).strName = _
                    e.Item.Text Then
                        gActiveTask = i
                        gTasks.Item(i).intEnabled = e.Item.Checked
                        gChanged = True
                        Exit For
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' SetMailboxButtons also calls SetTaskButtons, so a selection change updates both button
        ''' groups and gActiveTask.
        ''' </summary>
        Private Sub lvTasklist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTasklist.SelectedIndexChanged
            SetMailboxButtons()
        End Sub

        ''' <summary>
        ''' Moves the selected task above the previous task of the same mailbox in gTasks, skipping
        ''' tasks of other mailboxes. For example, with [A(m1), B(m2), C(m1)] and C selected, i = 3,
        ''' j = 2 is skipped and j = 1 matches: removing C gives [A, B], and adding C before
        ''' position 1 gives [C, A, B]. A task that is already first in its mailbox finds no j and
        ''' nothing changes.
        ''' </summary>
        Private Sub cmdTaskUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTaskUp.Click
            If lvTasklist.SelectedItems.Count = 0 Then Exit Sub

            Dim i, j, k As Short
            Dim tmpItem As New Task

            For i = 1 To gTasks.Count
                If gTasks.Item(i).strMailbox = gActiveMailbox Then
                    If gTasks.Item(i).strName = lvTasklist.SelectedItems(0).Text Then
                        For j = i - 1 To 1 Step -1
                            If gTasks.Item(j).strMailbox = gActiveMailbox Then
                                tmpItem = gTasks.Item(i)

                                ' Removing i first does not shift position j, because j is always
                                ' less than i, so inserting before j lands where intended.
                                gTasks.Remove(i)
                                gTasks.Add(tmpItem, , j)

                                ' The list is rebuilt from gTasks to show the new order, which
                                ' clears the selection, so the moved task is found again by name
                                ' and reselected.
                                SetMailbox(tabMailboxes.SelectedIndex + 1)

                                For k = 0 To lvTasklist.Items.Count - 1
                                    If lvTasklist.Items.Item(k).Text = tmpItem.strName Then
                                        lvTasklist.Items.Item(k).Selected = True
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
        ''' Asks for confirmation, then deletes the active mailbox, every task that names it and its
        ''' tab.
        ''' </summary>
        Private Sub MailboxRemove()
            If MessageBox.Show("Are you sure you want to remove Mailbox [" & gActiveMailbox & "]?", _
            "Remove Mailbox", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            On Error Resume Next

            Dim j As Integer

            ' Counting down keeps the remaining indexes valid, because removing from the
            ' collection shifts later items down and a forward loop would skip the item after each
            ' removal.
            For j = gTasks.Count To 1 Step -1
                If gTasks.Item(j).strMailbox = gActiveMailbox Then
                    gTasks.Remove(j)
                End If
            Next

            For j = gMailboxes.Count To 1 Step -1
                If gMailboxes.Item(j).strName = gActiveMailbox Then
                    gMailboxes.Remove(j)
                End If
            Next

            ' The selected tab is removed on the assumption that it is the active mailbox, as kept
            ' by tabMailboxes_SelectedIndexChanged and SetMailbox.
            tabMailboxes.TabPages.Remove(tabMailboxes.SelectedTab)

            If gMailboxes.Count = 0 Then
                panelMailboxes.Visible = False
                lvTasklist.Items.Clear()
            End If

            gChanged = True
        End Sub

        Private Sub tbMailboxRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMailboxRemove.Click
            MailboxRemove()
        End Sub

        ''' <summary>
        ''' Asks for a new mailbox name, checks it, then adds the mailbox to gMailboxes and a
        ''' matching tab, and makes it active. It stops without changes when there are no Outlook
        ''' profiles, when the trial limit is reached, on Cancel or on an invalid or duplicate name.
        ''' </summary>
        Private Sub MailboxAdd()
            Dim strName As String
            Dim i As Integer
            Dim newMailbox As Mailbox
            Dim newTabPage As TabPage
            On Error GoTo ErrorHandler

            If gProfiles.Count = 0 Then
                MessageBox.Show("No Outlook Profiles found, can't add a new Mailbox!" & vbCrLf & vbCrLf & "Is Microsoft Outlook installed?", "Can't Add Mailbox", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' A trial install is limited to one mailbox, so a second add is refused.
            If gInfo.isTrial Then
                If gMailboxes.Count >= 1 Then
                    MessageBox.Show("Trial-version can only have one Mailbox!", "Trial Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' & binds more loosely than +, so the default is "Mailbox" followed by Count + 1, e.g.
            ' "Mailbox3" when two mailboxes exist. InputBox returns an empty string on Cancel, so
            ' an empty name ends the add.
            strName = InputBox("Mailbox name :", "Add Mailbox", "Mailbox" & gMailboxes.Count + 1)
            If strName = "" Then Exit Sub

            If IsValidName(strName) = False Then
                MessageBox.Show(strName & " is not a valid name!", "Invalid Mailbox Name", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Names must be unique because tasks refer to their mailbox by name.
            For i = 1 To gMailboxes.Count
                If gMailboxes.Item(i).strName = strName Then
                    MessageBox.Show("A mailbox with name [" & strName & "] already exists!", "Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next

            ' Switches the main tab control to its third page (index 2), where the mailbox tabs
            ' are shown.
            tabMain.SelectTab(2)

            newMailbox = New Mailbox
            newTabPage = New TabPage

            newMailbox.strName = strName
            ' A new mailbox starts with the first known Outlook profile.
            If gProfiles.Count > 0 Then newMailbox.strOutlookProfile = gProfiles(1)

            gMailboxes.Add(newMailbox)

            newTabPage.Text = strName
            newTabPage.ImageIndex = 9
            newTabPage.UseVisualStyleBackColor = False
            newTabPage.BackColor = System.Drawing.SystemColors.Control
            tabMailboxes.TabPages.Add(newTabPage)
            ' The new tab is last, matching the new last item in gMailboxes. Selecting it can
            ' raise tabMailboxes_SelectedIndexChanged, which loads it through SetMailbox; the
            ' assignments below set the active mailbox either way.
            tabMailboxes.SelectTab(tabMailboxes.TabPages.Count - 1)

            panelMailboxes.Visible = True

            gActiveMailboxIndex = gMailboxes.Count
            gActiveMailbox = strName

            gChanged = True

            Exit Sub

ErrorHandler:
            MessageBox.Show("ERROR in MailboxAdd: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' Accepts only letters, digits, hyphen, underscore and space; LCase and CompareMethod.Text
        ''' make the letter check case-insensitive. For example "Sales#1" fails at "#", and the user
        ''' is told which character is illegal. An empty name passes, since the loop does not run.
        ''' </summary>
        Private Function IsValidName(ByVal strName As String) As Boolean
            On Error Resume Next

            Dim strValid As String = "abcdefghijklmnopqrstuvwxyz0123456789-_ "
            Dim strIllegalChar As String

            Dim i As Integer
            For i = 1 To Len(strName)
                If InStr(1, strValid, LCase(Mid(strName, i, 1)), CompareMethod.Text) = 0 Then
                    strIllegalChar = Mid(strName, i, 1)
                    MsgBox("[" & strName & "] contains illegal characters!" & vbCrLf & vbCrLf & _
                    "illegal character: " & strIllegalChar & vbCrLf & vbCrLf & _
                    "allowed characters: " & strValid, MsgBoxStyle.Exclamation, "Check Name")
                    Return False
                End If
            Next

            Return True
        End Function

        Private Sub tbMailboxAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMailboxAdd.Click
            MailboxAdd()
        End Sub

        Private Sub mnuOptionsMailboxAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsMailboxAdd.Click
            MailboxAdd()
        End Sub

        ''' <summary>
        ''' Stores the chosen profile on the active mailbox and marks the settings changed; it
        ''' relies on gActiveMailboxIndex being a valid 1-based index whenever any mailbox exists.
        ''' </summary>
        Private Sub cmbProfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfile.SelectedIndexChanged
            If gMailboxes.Count = 0 Then Exit Sub
            gMailboxes.Item(gActiveMailboxIndex).strOutlookProfile = cmbProfile.Items(cmbProfile.SelectedIndex).ToString
            gChanged = True
        End Sub

#End Region

    End Class
End Namespace
